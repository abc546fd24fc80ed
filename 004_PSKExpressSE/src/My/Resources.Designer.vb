Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PSKExpressSE.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property AbortToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("AbortToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property AboutToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("AboutToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ArrlToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ArrlToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property AutoCQToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("AutoCQToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property BackupDatabaseToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("BackupDatabaseToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property CheckForUpdateToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("CheckForUpdateToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property CheckPropNETToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("CheckPropNETToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ClearAllToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ClearAllToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ClearCurrentLogToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ClearCurrentLogToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ClearRXDisplayToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ClearRXDisplayToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ClearTXDisplayToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ClearTXDisplayToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ContentsToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ContentsToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property DXClusterToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("DXClusterToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property EPCToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("EPCToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property EQSLToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("EQSLToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ExitToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ExitToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ExportToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ExportToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property FloatingLogToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("FloatingLogToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property GuestOperatorToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("GuestOperatorToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ImportToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ImportToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property LoogbookToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("LoogbookToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property LookupToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("LookupToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property NewLogToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("NewLogToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property OpenLogToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("OpenLogToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property PSkBrowserToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("PSkBrowserToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property PreviouslyWorkedToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("PreviouslyWorkedToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property QSLStatusToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("QSLStatusToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property QuickLookupToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("QuickLookupToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property RXDisplayPropertiesToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("RXDisplayPropertiesToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property RegisterToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("RegisterToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property RemoveLogToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("RemoveLogToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property ResyncWaterfallToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("ResyncWaterfallToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property TXDisplayPropertiesToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("TXDisplayPropertiesToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property TXToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("TXToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property TenTenToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("TenTenToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property UpdateDatafileToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("UpdateDatafileToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property UpdateSolarForcastToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("UpdateSolarForcastToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property VersionInfoToolStripMenuItem_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("VersionInfoToolStripMenuItem_Image")
            End Get
        End Property

        Friend ReadOnly Property WinKey() As Global.System.Drawing.Bitmap
            Get
                Return Image("WinKey")
            End Get
        End Property

        Friend ReadOnly Property access() As Global.System.Drawing.Bitmap
            Get
                Return Image("access")
            End Get
        End Property

        Friend ReadOnly Property btnFilterMedium_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("btnFilterMedium_Image")
            End Get
        End Property

        Friend ReadOnly Property btnFilterNarrow_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("btnFilterNarrow_Image")
            End Get
        End Property

        Friend ReadOnly Property btnFilterThin_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("btnFilterThin_Image")
            End Get
        End Property

        Friend ReadOnly Property btnFilterWide_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("btnFilterWide_Image")
            End Get
        End Property

        Friend ReadOnly Property desktop() As Global.System.Drawing.Bitmap
            Get
                Return Image("desktop")
            End Get
        End Property

        Friend ReadOnly Property joystick() As Global.System.Drawing.Bitmap
            Get
                Return Image("joystick")
            End Get
        End Property

        Friend ReadOnly Property mnuFileNew_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuFileNew_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuNotches1_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuNotches1_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuOpen_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuOpen_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuOptionsDXSpot_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuOptionsDXSpot_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuRCConfigure_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuRCConfigure_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuRCEnable_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuRCEnable_Image")
            End Get
        End Property

        Friend ReadOnly Property mnuShowRadioFreq_Image() As Global.System.Drawing.Bitmap
            Get
                Return Image("mnuShowRadioFreq_Image")
            End Get
        End Property

        Friend ReadOnly Property stock_3d_effects() As Global.System.Drawing.Bitmap
            Get
                Return Image("stock_3d_effects")
            End Get
        End Property
    End Module
End Namespace
