Imports System.IO

Public Class csvImport
    Dim filename As String
    Dim numInputFields As Integer
    Dim inputfile() As String
    Dim inputfields() As String
    Dim SourceFieldNames() As String
    Dim DestinationFieldNames() As String
    Dim cboInputFields() As ComboBox
    Dim cboOuputFields() As ComboBox

    Public Sub New()
        'Set the culture to en-US to avoid problems with list seperators etc
        Dim sEnUs As New Globalization.CultureInfo("en-US")
        ' Set the number format for the current thread.
        ClsGlobal.SetDefaultCulture(New Globalization.CultureInfo("en-US"))
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ' Find a file to upload
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim OpenFileDialog As New OpenFileDialog()
        Dim Result As DialogResult = OpenFileDialog.ShowDialog(Me)

        If Result = DialogResult.OK Then
            ' This is the filename the user selected
            filename = OpenFileDialog.FileName
            txtCSVFile.Text = filename
            inputfile = System.IO.File.ReadAllLines(filename)
            inputfields = inputfile(0).Split(",")
            txtFields.Text = inputfile(0)
            CreateFields()
        End If
    End Sub

    ' Create fields to import to
    Private Sub CreateFields()
        Dim i As Integer

        ' number of input fields is the number of fields to which
        ' we will map to a column in the database
        numInputFields = inputfields.Length

        ' cbo arrays match number of fields in the input file
        ReDim cboInputFields(0 To numInputFields - 1)
        ' Both arrays share the index i, so cboInputFields(i) and cboOuputFields(i) form one
        ' mapping pair.
        ReDim cboOuputFields(0 To numInputFields - 1)

        ' Set number of fields by adding rows to the tablelayoutpanel (a row per field)
        tl1.RowCount = numInputFields + 1
        For i = 0 To numInputFields - 1
            cboInputFields(i) = New ComboBox()
            cboOuputFields(i) = New ComboBox()
            ' Input field mapped to output field
            cboInputFields(i).Dock = DockStyle.Fill
            cboOuputFields(i).Dock = DockStyle.Fill
            ' Input field mapped to output field
            tl1.Controls.Add(cboInputFields(i), 0, i + 1)
            ' Rows start at 1 because row 0 holds the Source Field and Destination Field labels.
            tl1.Controls.Add(cboOuputFields(i), 1, i + 1)
            ' Add a new row to the table layout
            tl1.RowStyles.Add(New RowStyle(SizeType.AutoSize))

        Next i

        ' adjust the heigh of the dialog so that nov extraneous blank space
        ' and to simplify import without scrolling
        Me.Height = Me.Height + 10

        ' SOURCE FIELD NAMES
        ReDim SourceFieldNames(0 To numInputFields - 1)
        'Add input field names into the combo boxes
        For i = 0 To numInputFields - 1
            If cbHeader.Checked Then
                ' With Header checked the first line's text becomes the names; otherwise names are
                ' numbered from 1. For example, three columns give Field1, Field2, Field3.
                SourceFieldNames(i) = inputfields(i)
            Else
                SourceFieldNames(i) = "Field" + (i + 1).ToString
            End If
        Next i
        For i = 0 To numInputFields - 1
            cboInputFields(i).Items.AddRange(SourceFieldNames)
        Next i

        ' DESTINATION FIELD NAMES
        ' For importing Spot Summarys
        DestinationFieldNames = ClsGlobal.myData.GetColumnNames(ClsGlobal.mySettings.Logname, ClsGlobal.mySettings.DataBaseName)

        'Add output field names into the combo boxes
        For i = 0 To numInputFields - 1
            ' Every destination box lists all columns of the configured log, so any column can be
            ' picked in any row.
            cboOuputFields(i).Items.AddRange(DestinationFieldNames)
        Next i

    End Sub

    Private Sub CbHeader_CheckedChanged(sender As Object, e As EventArgs) Handles cbHeader.CheckedChanged
        ' Only change field names in source field input is not empty (meaning a file has been selected)
        If Not filename = "" Then
            Dim i As Integer

            ' Clear existing items from the combobox
            For i = 0 To numInputFields - 1
                ' Cleared first so the new names replace the old ones instead of being added after
                ' them.
                cboInputFields(i).Items.Clear()
            Next i

            ' Redefine the source field names
            ReDim SourceFieldNames(0 To numInputFields - 1)

            'Add the source filed names depending on Header attribute
            For i = 0 To numInputFields - 1
                If cbHeader.Checked Then
                    SourceFieldNames(i) = inputfields(i)
                Else
                    SourceFieldNames(i) = "Field" + (i + 1).ToString
                End If
            Next i

            ' Populate the combboxes
            For i = 0 To numInputFields - 1
                cboInputFields(i).Items.AddRange(SourceFieldNames)
            Next i
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closing raises FormClosing, which saves the window placement.
        Me.Close()
    End Sub

    Private Sub CsvImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without saved properties the dialog keeps its designer placement.
        If Not (ClsGlobal.mySettings.ImportCSVProps Is Nothing) Then
            ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.ImportCSVProps, Me)
        End If
        Icon = Form1.Icon
        Me.Font = ClsGlobal.mySettings.FormFont
        Me.BackColor = ClsGlobal.mySettings.FormBackground
        Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor
    End Sub


    Private Sub csvImport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.ImportCSVProps, Me)
    End Sub
End Class
