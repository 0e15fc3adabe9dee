<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FXMainAdmin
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadTitleBar1 = New Telerik.WinControls.UI.RadTitleBar()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MSLogOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MSChangePwd = New System.Windows.Forms.ToolStripMenuItem()
        Me.PTop = New System.Windows.Forms.Panel()
        Me.PBLogo = New System.Windows.Forms.PictureBox()
        Me.lbuser = New System.Windows.Forms.Label()
        Me.RTV1 = New Telerik.WinControls.UI.RadTreeView()
        Me.PVMain = New Telerik.WinControls.UI.RadPageView()
        Me.PBottom = New System.Windows.Forms.Panel()
        Me.PBKoneksi = New System.Windows.Forms.PictureBox()
        Me.lbkoneksi = New System.Windows.Forms.Label()
        Me.PBServer = New System.Windows.Forms.PictureBox()
        Me.lbserver = New System.Windows.Forms.Label()
        Me.RWB1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.WaitingBarIndicatorElement1 = New Telerik.WinControls.UI.WaitingBarIndicatorElement()
        Me.WaitingBarIndicatorElement2 = New Telerik.WinControls.UI.WaitingBarIndicatorElement()
        Me.BW1 = New System.ComponentModel.BackgroundWorker()
        Me.MenuStrip1.SuspendLayout()
        Me.PTop.SuspendLayout()
        CType(Me.PBLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PBottom.SuspendLayout()
        CType(Me.PBKoneksi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadTitleBar1
        '
        Me.RadTitleBar1.BackColor = System.Drawing.Color.Navy
        Me.RadTitleBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadTitleBar1.ForeColor = System.Drawing.Color.White
        Me.RadTitleBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadTitleBar1.Name = "RadTitleBar1"
        Me.RadTitleBar1.Size = New System.Drawing.Size(1280, 28)
        Me.RadTitleBar1.TabIndex = 0
        Me.RadTitleBar1.Text = "SYVILOR - WH (ADMIN)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.DodgerBlue
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MSChangePwd, Me.MSLogOut})
        Me.MenuStrip1.Location = New System.Drawing.Point(880, 12)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(400, 28)
        Me.MenuStrip1.TabIndex = 1
        '
        'MSChangePwd
        '
        Me.MSChangePwd.ForeColor = System.Drawing.Color.Black
        Me.MSChangePwd.Name = "MSChangePwd"
        Me.MSChangePwd.Size = New System.Drawing.Size(140, 24)
        Me.MSChangePwd.Text = "GANTI PASSWORD"
        '
        'MSLogOut
        '
        Me.MSLogOut.ForeColor = System.Drawing.Color.Black
        Me.MSLogOut.Name = "MSLogOut"
        Me.MSLogOut.Size = New System.Drawing.Size(80, 24)
        Me.MSLogOut.Text = "LOG OUT"
        '
        'PTop
        '
        Me.PTop.BackColor = System.Drawing.Color.DodgerBlue
        Me.PTop.Controls.Add(Me.MenuStrip1)
        Me.PTop.Controls.Add(Me.lbuser)
        Me.PTop.Controls.Add(Me.PBLogo)
        Me.PTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PTop.Location = New System.Drawing.Point(0, 28)
        Me.PTop.Name = "PTop"
        Me.PTop.Size = New System.Drawing.Size(1280, 50)
        Me.PTop.TabIndex = 1
        '
        'PBLogo
        '
        Me.PBLogo.BackColor = System.Drawing.Color.DodgerBlue
        Me.PBLogo.Dock = System.Windows.Forms.DockStyle.Left
        Me.PBLogo.Image = Global.SyviLor.My.Resources.Resources.Logo
        Me.PBLogo.Location = New System.Drawing.Point(0, 0)
        Me.PBLogo.Name = "PBLogo"
        Me.PBLogo.Size = New System.Drawing.Size(220, 50)
        Me.PBLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBLogo.TabIndex = 0
        Me.PBLogo.TabStop = False
        '
        'lbuser
        '
        Me.lbuser.BackColor = System.Drawing.Color.DodgerBlue
        Me.lbuser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbuser.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbuser.ForeColor = System.Drawing.Color.White
        Me.lbuser.Location = New System.Drawing.Point(220, 0)
        Me.lbuser.Name = "lbuser"
        Me.lbuser.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbuser.Size = New System.Drawing.Size(780, 50)
        Me.lbuser.TabIndex = 1
        Me.lbuser.Text = "-"
        Me.lbuser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RTV1
        '
        Me.RTV1.BackColor = System.Drawing.Color.White
        Me.RTV1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RTV1.Location = New System.Drawing.Point(0, 78)
        Me.RTV1.Name = "RTV1"
        Me.RTV1.Size = New System.Drawing.Size(220, 690)
        Me.RTV1.TabIndex = 2
        '
        'PVMain
        '
        Me.PVMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PVMain.Location = New System.Drawing.Point(220, 78)
        Me.PVMain.Name = "PVMain"
        Me.PVMain.Size = New System.Drawing.Size(1060, 690)
        Me.PVMain.TabIndex = 3
        '
        'PBottom
        '
        Me.PBottom.BackColor = System.Drawing.Color.White
        Me.PBottom.Controls.Add(Me.RWB1)
        Me.PBottom.Controls.Add(Me.lbserver)
        Me.PBottom.Controls.Add(Me.PBServer)
        Me.PBottom.Controls.Add(Me.lbkoneksi)
        Me.PBottom.Controls.Add(Me.PBKoneksi)
        Me.PBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBottom.Location = New System.Drawing.Point(0, 768)
        Me.PBottom.Name = "PBottom"
        Me.PBottom.Size = New System.Drawing.Size(1280, 32)
        Me.PBottom.TabIndex = 4
        '
        'PBKoneksi
        '
        Me.PBKoneksi.Image = Global.SyviLor.My.Resources.Resources.checkmark_white_16
        Me.PBKoneksi.Location = New System.Drawing.Point(8, 8)
        Me.PBKoneksi.Name = "PBKoneksi"
        Me.PBKoneksi.Size = New System.Drawing.Size(16, 16)
        Me.PBKoneksi.TabIndex = 0
        Me.PBKoneksi.TabStop = False
        '
        'lbkoneksi
        '
        Me.lbkoneksi.AutoSize = True
        Me.lbkoneksi.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbkoneksi.Location = New System.Drawing.Point(28, 8)
        Me.lbkoneksi.Name = "lbkoneksi"
        Me.lbkoneksi.Size = New System.Drawing.Size(100, 17)
        Me.lbkoneksi.TabIndex = 1
        Me.lbkoneksi.Text = "Internet Offline"
        '
        'PBServer
        '
        Me.PBServer.Image = Global.SyviLor.My.Resources.Resources.checkmark_white_16
        Me.PBServer.Location = New System.Drawing.Point(180, 8)
        Me.PBServer.Name = "PBServer"
        Me.PBServer.Size = New System.Drawing.Size(16, 16)
        Me.PBServer.TabIndex = 2
        Me.PBServer.TabStop = False
        '
        'lbserver
        '
        Me.lbserver.AutoSize = True
        Me.lbserver.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbserver.Location = New System.Drawing.Point(200, 8)
        Me.lbserver.Name = "lbserver"
        Me.lbserver.Size = New System.Drawing.Size(100, 17)
        Me.lbserver.TabIndex = 3
        Me.lbserver.Text = "Server Online"
        '
        'RWB1
        '
        Me.RWB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RWB1.Location = New System.Drawing.Point(1070, 8)
        Me.RWB1.Name = "RWB1"
        Me.RWB1.Size = New System.Drawing.Size(200, 16)
        Me.RWB1.TabIndex = 4
        Me.RWB1.WaitingIndicators.Add(Me.WaitingBarIndicatorElement2)
        Me.RWB1.WaitingIndicators.Add(Me.WaitingBarIndicatorElement1)
        '
        'WaitingBarIndicatorElement1
        '
        Me.WaitingBarIndicatorElement1.BackColor = System.Drawing.Color.DodgerBlue
        '
        'WaitingBarIndicatorElement2
        '
        Me.WaitingBarIndicatorElement2.BackColor = System.Drawing.Color.DodgerBlue
        '
        'BW1
        '
        '
        'FXMainAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 800)
        Me.Controls.Add(Me.PVMain)
        Me.Controls.Add(Me.RTV1)
        Me.Controls.Add(Me.PBottom)
        Me.Controls.Add(Me.PTop)
        Me.Controls.Add(Me.RadTitleBar1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FXMainAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SYVILOR - WH (ADMIN)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PTop.ResumeLayout(False)
        Me.PTop.PerformLayout()
        CType(Me.PBLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PBottom.ResumeLayout(False)
        Me.PBottom.PerformLayout()
        CType(Me.PBKoneksi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PTop As System.Windows.Forms.Panel
    Friend WithEvents PVMain As Telerik.WinControls.UI.RadPageView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PBottom As System.Windows.Forms.Panel
    Friend WithEvents MSLogOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTV1 As Telerik.WinControls.UI.RadTreeView
    Friend WithEvents lbuser As System.Windows.Forms.Label
    Friend WithEvents MSChangePwd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadTitleBar1 As Telerik.WinControls.UI.RadTitleBar
    Friend WithEvents BW1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbkoneksi As System.Windows.Forms.Label
    Friend WithEvents PBKoneksi As System.Windows.Forms.PictureBox
    Friend WithEvents lbserver As System.Windows.Forms.Label
    Friend WithEvents PBServer As System.Windows.Forms.PictureBox
    Friend WithEvents RWB1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents WaitingBarIndicatorElement1 As Telerik.WinControls.UI.WaitingBarIndicatorElement
    Friend WithEvents WaitingBarIndicatorElement2 As Telerik.WinControls.UI.WaitingBarIndicatorElement
    Friend WithEvents PBLogo As System.Windows.Forms.PictureBox
End Class
