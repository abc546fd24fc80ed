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
            If inputfile.Length = 0 Then Return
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

        ' Remove the rows created for a previously selected file
        If cboInputFields IsNot Nothing Then
            For i = 0 To cboInputFields.Length - 1
                tl1.Controls.Remove(cboInputFields(i))
                tl1.Controls.Remove(cboOuputFields(i))
                cboInputFields(i).Dispose()
                cboOuputFields(i).Dispose()
                tl1.RowStyles.RemoveAt(tl1.RowStyles.Count - 1)
            Next i
            Me.Height = Me.Height - 10
        End If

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

    ''' <summary>
    ''' Adds each line of the file to the open log: every source field that has a destination
    ''' field goes into that column of the QSO, and the QSOs are written in one batch. A line that
    ''' lacks a mapped field refuses the whole file.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If filename = "" Then Exit Sub
        Dim sources As New List(Of Integer)
        Dim columns As New List(Of Reflection.FieldInfo)
        For i As Integer = 0 To numInputFields - 1
            Dim source As Integer = Array.IndexOf(SourceFieldNames, cboInputFields(i).Text)
            If source >= 0 AndAlso DestinationFieldNames.Contains(cboOuputFields(i).Text) Then
                ' The record's fields are the log's column names without "_"; the table numbers
                ' pkey itself, so it takes nothing.
                Dim column = GetType(DataAccess.TLogRec).GetField(cboOuputFields(i).Text.Replace("_", ""),
                                 Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If column IsNot Nothing Then
                    sources.Add(source)
                    columns.Add(column)
                End If
            End If
        Next
        If sources.Count = 0 Then
            MessageBox.Show("Choose a destination field for at least one source field", "CSV Import", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim entries As New List(Of String)
        For n As Integer = If(cbHeader.Checked, 1, 0) To inputfile.Length - 1
            If inputfile(n).Trim = "" Then Continue For
            Dim data As String() = ClsGlobal.SplitCsv(inputfile(n))
            ' A ValueType keeps one boxed record: Visual Basic copies one held as Object when it is passed.
            Dim rec As ValueType = New DataAccess.TLogRec
            For k As Integer = 0 To sources.Count - 1
                If sources(k) >= data.Length Then
                    MessageBox.Show("Line " & (n + 1).ToString & " has no field " & SourceFieldNames(sources(k)) & "; nothing was imported.",
                                    "CSV Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If columns(k).FieldType Is GetType(Integer) Then
                    columns(k).SetValue(rec, CInt(Val(data(sources(k)))))
                Else
                    columns(k).SetValue(rec, data(sources(k)))
                End If
            Next
            entries.Add(ClsGlobal.myData.FormatRecord(rec, ClsGlobal.mySettings.Logname))
        Next
        ClsGlobal.myData.ExecuteBatch(entries, ClsGlobal.mySettings.DataBaseName)
        MessageBox.Show("Import complete with " & entries.Count.ToString & " records", "Import Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
