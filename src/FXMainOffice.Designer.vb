<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FXMainoffice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PTop As System.Windows.Forms.Panel
    Friend WithEvents PVMain As Telerik.WinControls.UI.RadPageView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PBottom As System.Windows.Forms.Panel
    Friend WithEvents MSLogOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTV1 As Telerik.WinControls.UI.RadTreeView
    Friend WithEvents PBLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbuser As System.Windows.Forms.Label
    Friend WithEvents MSChangePwd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadTitleBar1 As Telerik.WinControls.UI.RadTitleBar
    Friend WithEvents BW1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbkoneksi As System.Windows.Forms.Label
    Friend WithEvents PBKoneksi As System.Windows.Forms.PictureBox
    Friend WithEvents lbserver As Label
    Friend WithEvents PBServer As PictureBox
    Friend WithEvents RWB1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents WaitingBarIndicatorElement1 As Telerik.WinControls.UI.WaitingBarIndicatorElement
    Friend WithEvents WaitingBarIndicatorElement2 As Telerik.WinControls.UI.WaitingBarIndicatorElement
    Friend WithEvents BWGetData As System.ComponentModel.BackgroundWorker
End Class
