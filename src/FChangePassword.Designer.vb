<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FChangePassword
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
        Me.PTop = New System.Windows.Forms.Panel()
        Me.lbtitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tboldpwd = New System.Windows.Forms.TextBox()
        Me.tbnewpwd = New System.Windows.Forms.TextBox()
        Me.tbconfirmpwd = New System.Windows.Forms.TextBox()
        Me.BtnSave = New Telerik.WinControls.UI.RadButton()
        Me.BtnCancel = New Telerik.WinControls.UI.RadButton()
        Me.PTop.SuspendLayout()
        CType(Me.BtnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PTop
        '
        Me.PTop.BackColor = System.Drawing.Color.Navy
        Me.PTop.Controls.Add(Me.lbtitle)
        Me.PTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PTop.Location = New System.Drawing.Point(0, 0)
        Me.PTop.Name = "PTop"
        Me.PTop.Size = New System.Drawing.Size(398, 40)
        Me.PTop.TabIndex = 0
        '
        'lbtitle
        '
        Me.lbtitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbtitle.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbtitle.ForeColor = System.Drawing.Color.White
        Me.lbtitle.Name = "lbtitle"
        Me.lbtitle.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbtitle.TabIndex = 0
        Me.lbtitle.Text = "GANTI PASSWORD"
        Me.lbtitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Password Lama"
        '
        'tboldpwd
        '
        Me.tboldpwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tboldpwd.Location = New System.Drawing.Point(150, 67)
        Me.tboldpwd.Name = "tboldpwd"
        Me.tboldpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tboldpwd.Size = New System.Drawing.Size(210, 22)
        Me.tboldpwd.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Password Baru"
        '
        'tbnewpwd
        '
        Me.tbnewpwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbnewpwd.Location = New System.Drawing.Point(150, 102)
        Me.tbnewpwd.Name = "tbnewpwd"
        Me.tbnewpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbnewpwd.Size = New System.Drawing.Size(210, 22)
        Me.tbnewpwd.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Ulangi Password Baru"
        '
        'tbconfirmpwd
        '
        Me.tbconfirmpwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbconfirmpwd.Location = New System.Drawing.Point(150, 137)
        Me.tbconfirmpwd.Name = "tbconfirmpwd"
        Me.tbconfirmpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbconfirmpwd.Size = New System.Drawing.Size(210, 22)
        Me.tbconfirmpwd.TabIndex = 6
        '
        'BtnSave
        '
        Me.BtnSave.AllowShowFocusCues = False
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnSave.Location = New System.Drawing.Point(150, 180)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 30)
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.Text = "SIMPAN"
        '
        'BtnCancel
        '
        Me.BtnCancel.AllowShowFocusCues = False
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnCancel.Location = New System.Drawing.Point(260, 180)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(110, 30)
        Me.BtnCancel.TabIndex = 8
        Me.BtnCancel.Text = "BATAL"
        '
        'FChangePassword
        '
        Me.AcceptButton = Me.BtnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(398, 230)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.tbconfirmpwd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbnewpwd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tboldpwd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FChangePassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GANTI PASSWORD"
        Me.PTop.ResumeLayout(False)
        CType(Me.BtnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PTop As System.Windows.Forms.Panel
    Friend WithEvents lbtitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tboldpwd As System.Windows.Forms.TextBox
    Friend WithEvents tbnewpwd As System.Windows.Forms.TextBox
    Friend WithEvents tbconfirmpwd As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents BtnCancel As Telerik.WinControls.UI.RadButton
End Class
