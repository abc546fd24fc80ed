''' <summary>
''' Connects to a DX cluster and turns its text stream into a table of spots. An address containing
''' "localhost" selects a serial TNC; any other address opens a socket. Received chunks are shown
''' raw and also appended to ShowDXBuffer as CR-separated lines. Timer1 takes one complete line per
''' tick, parses it by fixed columns and adds a list row. Selecting a row raises OnFrequency.
''' Commands, macros and SendDX go to whichever link Load opened, so Load must run before any of
''' them. Closing saves the macros and the form layout, then shuts the link.
''' </summary>
Public Class DXCluster
  Dim Macro(9) As Button
  Private WithEvents Cluster As SocketClient
  Dim isTNC As Boolean = False
  Dim tnc As New VbSerialComm
  Dim rtext As String = "" 'Recieve buffer for cluster data
  Dim ShowDX As Boolean = False  'If true Then show SH/DX data in the data text area
  Dim ShowDXString As String  'the received string to populate the listview box
  ''' <summary>
  ''' Holds lines split on CR. The last element may be an unfinished line that the next received
  ''' chunk completes.
  ''' </summary>
  Dim ShowDXBuffer() As String = {} 'An array of lines of SH/DX data

  Public Sub New()
    ClsGlobal.SetDefaultCulture(New System.Globalization.CultureInfo("en-US"))
    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' Raised with the selected spot's frequency divided by 1000, as a string.
  ''' </summary>
  Public Event OnFrequency(freq As String)

  Private Sub DXCluster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim url As String, port As Integer
    ' Lets the receive handlers write to rxBuffer and other controls without a cross-thread
    ' exception, even if they run off the UI thread.
    Control.CheckForIllegalCrossThreadCalls = False
    If ClsGlobal.mySettings.DXClusterProps IsNot Nothing Then
      ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.DXClusterProps, Me)
    End If

    Me.Icon = Form1.Icon
    Me.Font = ClsGlobal.mySettings.FormFont
    Me.BackColor = ClsGlobal.mySettings.FormBackground
    Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor

    ListView1.Columns.Add("Call", 72, HorizontalAlignment.Left)
    ListView1.Columns.Add("Frequency", 72, HorizontalAlignment.Left)
    ListView1.Columns.Add("Date", 80, HorizontalAlignment.Left)
    ListView1.Columns.Add("Time", 66, HorizontalAlignment.Left)
    ListView1.Columns.Add("Comments", 260, HorizontalAlignment.Left)
    ListView1.Columns.Add("Spotter", 80, HorizontalAlignment.Left)

    Dim caddr As String = ClsGlobal.mySettings.ClusterAddress
    ' On the TNC path no SocketClient is created, so Cluster stays Nothing and every send checks
    ' isTNC first.
    If caddr.Contains("localhost") Then
      isTNC = True
      Opentnc()
    Else
      ' Address "host:7300" gives port 7300. With no colon the port defaults to 23. A non-numeric
      ' port makes Val return 0.
      If caddr.Contains(":") Then

        url = caddr.Split(":")(0)
        port = Val(caddr.Split(":")(1))
      Else
        url = caddr
        port = 23
      End If
      isTNC = False
      Me.Text = "DX Cluster - " & url & ":" & port.ToString
      Cluster = New SocketClient
      Cluster.Connect(url, port)
    End If

    Macro(0) = btnMacro1
    Macro(1) = btnMacro2
    Macro(2) = btnMacro3
    Macro(3) = btnMacro4
    Macro(4) = btnMacro5
    Macro(5) = btnMacro6
    Macro(6) = btnMacro7
    Macro(7) = btnMacro8
    Macro(8) = btnMacro9
    Macro(9) = btnMacro10
    ' Each macro is stored as "caption|command". The button shows the text before the first "|".
    For i As Integer = 0 To 9
      Macro(i).Text = ClsGlobal.ClusterMacros(i).Split("|")(0)
    Next
    Me.Timer1.Enabled = True

  End Sub

  Private Sub Cluster_Receive(sdata As String, ibytes As Integer, snow As String) Handles Cluster.OnDataArrival

    rxBuffer.AppendText(sdata)

    ' Login prompts are matched per chunk, so a prompt split across two chunks gets no reply.
    If sdata.Contains("enter your call") Then
      Cluster.SendData(ClsGlobal.mySettings.ClusterUserID & vbCrLf)
    End If

    If sdata.Contains("password") Then
      Cluster.SendData(ClsGlobal.mySettings.ClusterPassword & vbCrLf)
    End If

    ' The buffer is rejoined, the new chunk is appended, and the result is split on CR, so an
    ' unfinished last line is continued. Example: {"a","b"} plus "c" & vbCr & "d" gives {"a", vbLf
    ' & "bc", "d"}. The leading LF left on later elements is trimmed by Timer1_Tick.
    ShowDXString = String.Join(vbCrLf, ShowDXBuffer)

    ShowDXString &= sdata

    ShowDXBuffer = ShowDXString.Split(vbCr)
    rxBuffer.SelectionStart = rxBuffer.TextLength
    rxBuffer.ScrollToCaret()
    ' Focus stays in the command box while a command is being typed.
    If Not txbuffer.Focused Then rxBuffer.Focus()

  End Sub

  Private Sub Txbuffer_KeyUp(sender As Object, e As KeyEventArgs) Handles txbuffer.KeyUp
    Dim sent As String
    'Define key entry events, handle carriage return for SENDING text

    If e.KeyData = Keys.Enter Then
      ' On KeyUp the Enter has already added a new empty line, so the typed command is the
      ' second-to-last line. For example, Lines {"sh/dx",""} gives index 0.
      sent = txbuffer.Lines(txbuffer.Lines.Length - 2)
      If isTNC = True Then
        tnc.WriteData(sent + vbCrLf)
      Else

        Cluster.SendData(sent & vbCrLf)
      End If

    End If

  End Sub

  Private Sub Button1_MouseUp(sender As Object, e As MouseEventArgs) Handles btnMacro10.MouseUp, btnMacro9.MouseUp, btnMacro8.MouseUp, btnMacro7.MouseUp, btnMacro6.MouseUp, btnMacro5.MouseUp, btnMacro4.MouseUp, btnMacro3.MouseUp, btnMacro2.MouseUp, btnMacro1.MouseUp
    Dim ibutton As Integer
    Dim btn As Button = sender


    If e.Button = MouseButtons.Left Then
      ' Tag is used as the index into ClusterMacros. The split limit of 2 keeps any later "|"
      ' inside the command.
      ibutton = btn.Tag
      Dim msg() As String = ClsGlobal.ClusterMacros(ibutton).Split(New Char() {"|"c}, 2)
      If isTNC Then tnc.WriteData(msg(1) & vbCrLf) Else Cluster.SendData(msg(1) & vbCrLf)
    Else
      ' Any button other than left opens the editor for this macro. The captions are refreshed
      ' only when the editor returns OK.
      ClusterMacroEditorvb.MacroId = btn.Tag
      If ClusterMacroEditorvb.ShowDialog = DialogResult.OK Then

        For i As Integer = 0 To 9
          Macro(i).Text = ClsGlobal.ClusterMacros(i).Split("|")(0)
        Next
      End If
    End If
  End Sub

  Private Sub Opentnc()
    Dim msg As String
    ' A port name of "none" in any letter case shows the error and disposes the form without
    ' opening a port.
    If ClsGlobal.mySettings.TNCPortName.ToLower = "none" Then
      msg = "Improperly configured TNC port settings.  Open the DX Cluster configuraiton " +
      "and specify a usable COM port with the appropaite serial settings"
      MessageBox.Show(Me, msg, "TNC Configuration Error", MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
      Me.Dispose()
      Exit Sub
    End If
    'spit out inputs from serial device on an open port (TNC)
    tnc.DisplayWindow = rxBuffer


    tnc.BaudRate = ClsGlobal.mySettings.TNCBaud.ToString 'TNCBaudPortConfig
    tnc.PortName = ClsGlobal.mySettings.TNCPortName 'Set port name from user input
    tnc.DataBits = ClsGlobal.mySettings.TNCBits.ToString 'data bits - normally 8.
    tnc.Parity = ClsGlobal.mySettings.TNCParity 'TNCParityPortConfig
    tnc.StopBits = ClsGlobal.mySettings.TNCStop.ToString 'stop bits - normally 1.
    tnc.CurrentTransmissionType = VbSerialComm.TransmissionType.Text
    tnc.OpenPort() 'Open the port






    tnc.WriteData("restart" & vbCrLf) 'Tell the TNC to send the Cluster data stream

  End Sub

  ''' <summary>
  ''' A row is added only when the call text is non-empty, since "" equals Nothing in VB. dir 0
  ''' appends at the bottom; any other value inserts at the top.
  ''' </summary>
  Private Sub FillListView(lv() As String, dir As Integer)

    If lv(0) <> Nothing Then
      Dim test As String = lv(0)
      Dim item As New ListViewItem With {.Text = lv(0)}
      item.SubItems.Add(lv(1))
      item.SubItems.Add(lv(2))
      item.SubItems.Add(lv(3))
      item.SubItems.Add(lv(4))
      item.SubItems.Add(lv(5))
      If dir = 0 Then
        Me.ListView1.Items.Add(item)
      Else
        Me.ListView1.Items.Insert(0, item)
      End If

    End If


  End Sub


  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    Dim buf As String = ""
    Dim listviewitems() As String = {"", "", "", "", "", ""}
    Try
      ' Only the head line is parsed per tick. It is removed below, so a burst of lines drains at
      ' one line per tick. The last element is left for the next chunk to complete.
      If ShowDXBuffer.Length > 1 Then
        buf = ShowDXBuffer(0).Trim(vbCr).Trim(vbLf).Trim(vbCr)
        ' Live spots use fixed columns: spotter at 6–15 with the colon removed, frequency at
        ' 17–24, call at 26–38, comment at 40–63, time at 70–74. The line has no date, so today's
        ' UTC date is used. New spots go at the top. Lines containing "->" are skipped in both
        ' branches.
        If buf.Contains("DX de") And buf.Trim(" ").Length > 0 And Not buf.Contains("->") Then
          'We got some spot data so process it
          'DX de <spotter>:     <freq>  <call>       <comment>                      <time>Z <locator>
          listviewitems(2) = Date.UtcNow.ToString("dd-MMM-yyyy")
          listviewitems(3) = buf.Substring(70, 5).Trim(" ")
          listviewitems(5) = buf.Substring(6, 10).Replace(":", "").Trim(" ")
          listviewitems(1) = buf.Substring(17, 8).Trim(" ")
          listviewitems(0) = buf.Substring(26, 13).Trim(" ")
          listviewitems(4) = buf.Substring(40, 24).Trim(" ")

          FillListView(listviewitems, 1)

        ElseIf buf.Contains("<") And buf.Contains(">") And buf.Trim(" ").Length > 0 And Not buf.Contains("->") Then
          '<freq>  <call>         <date> <time>Z <comment>                  <locator>     <spotter><<node>
          listviewitems(0) = buf.Substring(10, 11).Trim(" ")
          listviewitems(1) = buf.Substring(0, 9).Trim(" ")
          listviewitems(2) = buf.Substring(22, 11).Trim(" ")
          listviewitems(3) = buf.Substring(34, 5).Trim(" ")
          listviewitems(4) = buf.Substring(41, 24).Trim(" ")
          listviewitems(5) = buf.Substring(buf.IndexOf("<") + 1).Trim(">").Trim(" ")
          FillListView(listviewitems, 0)

        End If
        ' The head line is removed only after parsing succeeds.
        Dim newset As New ArrayList
        newset.AddRange(ShowDXBuffer)
        newset.RemoveAt(0)

        ShowDXBuffer = newset.ToArray(GetType(String))
      End If
    Catch ex As Exception
      Dim msg As String = "An exception has occured in the  Timer1 subroutine with the following message: " & ex.Message & vbCrLf
      msg &= "The buffer data was: " & buf & vbCrLf
      msg &= "Please report this to the developer, developer@mail.example"
      MessageBox.Show(Me, msg)
    End Try

  End Sub

  Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
    If e.IsSelected = True Then
      ' The frequency column is parsed with "." as the decimal point and divided by 1000. For
      ' example, "14074.0" becomes 14.074.
      Dim freq As Double = CDbl(Double.Parse(e.Item.SubItems(1).Text, System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))) / 1000
      RaiseEvent OnFrequency(freq.ToString)

    End If
  End Sub

  ''' <summary>
  ''' Sends a spot announcement over the link chosen at load.
  ''' </summary>
  Public Sub SendDX(callsign As String, freq As String, comment As String)
    Dim msg As String
    'Format example:   dx <freq> <call> <comment>
    msg = "DX " & freq & " " & callsign & " " & comment

    If isTNC = True Then
      tnc.WriteData(msg + vbCrLf)
    Else
      Cluster.SendData(msg & vbCrLf)
    End If


  End Sub

  Public Sub ChangeColors()
    Me.BackColor = ClsGlobal.mySettings.FormBackground

  End Sub

  Private Sub Cluster_onError(sDescription As String, iNumber As Integer, sNow As String) Handles Cluster.OnError

    MessageBox.Show(sDescription)
  End Sub

  Private Sub DXCluster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    ' Timer1 is stopped first so no parsing runs during shutdown. On the socket path, "bye" is
    ' sent and the socket disconnected only while it is still connected.
    Timer1.Enabled = False
    IO.File.WriteAllLines(ClsGlobal.UserDataFolder & "clustermacros.txt", ClsGlobal.ClusterMacros)
    If isTNC = True Then

      tnc.ClosePort()
    Else
      If Cluster.Connected Then
        Cluster.SendData("bye" & vbCrLf)
        Cluster.Disconnect()
      End If
    End If
    Form1.mnuOptionSendDXSpot.Enabled = False

    ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.DXClusterProps, Me)
  End Sub
End Class
