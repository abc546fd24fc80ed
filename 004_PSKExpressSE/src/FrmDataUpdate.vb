''' <summary>
''' Reloads the award data files (EPC, 070, 30MDG, DMC, 10-10 and VP) from the user data folder
''' into the reference database, checks for a country table update, and lists each step's result.
''' </summary>
Public Class FrmDataUpdate

    Private Sub FrmDataUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor
    End Sub

    Private Sub FrmDataUpdate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        btnClose.Enabled = False
        ClsGlobal.isDataFileError = False
        AddLine("Data files are read from " & ClsGlobal.UserDataFolder)
        RunStep("EPC (epc.txt)", AddressOf ClsGlobal.ReadEPCData)
        RunStep("070 (p070.txt)", AddressOf ClsGlobal.Read070Data)
        RunStep("30MDG (30DMG.txt)", AddressOf ClsGlobal.Read30DMGData)
        RunStep("DMC (DMC.txt)", AddressOf ClsGlobal.ReadDMCData)
        RunStep("10-10 and VP (1010.txt, vp.dat)", AddressOf ClsGlobal.ReadTenTenData)
        RunStep("Country table update check", AddressOf ClsGlobal.CheckCountryUpdate)
        ' The readers write each line they reject to the error log and set isDataFileError.
        If ClsGlobal.isDataFileError Then
            AddLine("Some lines were rejected; they are listed in " & ClsGlobal.DataErrorLogFileName)
        End If
        AddLine("Done.")
        btnClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs one update step and lists whether it worked. A failed step (a missing file, for
    ''' example) does not stop the ones after it.
    ''' </summary>
    Private Sub RunStep(ByVal title As String, ByVal work As Action)
        AddLine(title & " ...")
        Try
            work()
            AddLine("   done")
        Catch ex As Exception
            AddLine("   failed: " & ex.Message)
        End Try
    End Sub

    Private Sub AddLine(ByVal line As String)
        txtLog.AppendText(line & vbCrLf)
        txtLog.Refresh()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
