<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPriceListMasterEdit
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
        Me.tbprodname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.PTOP = New System.Windows.Forms.Panel()
        Me.lbclose = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbno = New System.Windows.Forms.RadioButton()
        Me.rbyes = New System.Windows.Forms.RadioButton()
        Me.PTOP.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbprodname
        '
        Me.tbprodname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbprodname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbprodname.Location = New System.Drawing.Point(149, 81)
        Me.tbprodname.MaxLength = 45
        Me.tbprodname.Name = "tbprodname"
        Me.tbprodname.ReadOnly = True
        Me.tbprodname.Size = New System.Drawing.Size(212, 27)
        Me.tbprodname.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(74, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Pricelist"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(153, 195)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(212, 32)
        Me.BtnAdd.TabIndex = 9
        Me.BtnAdd.Text = "Edit"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'PTOP
        '
        Me.PTOP.BackColor = System.Drawing.Color.DodgerBlue
        Me.PTOP.Controls.Add(Me.lbclose)
        Me.PTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PTOP.Location = New System.Drawing.Point(0, 0)
        Me.PTOP.Name = "PTOP"
        Me.PTOP.Size = New System.Drawing.Size(425, 29)
        Me.PTOP.TabIndex = 0
        '
        'lbclose
        '
        Me.lbclose.AutoSize = True
        Me.lbclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbclose.ForeColor = System.Drawing.Color.White
        Me.lbclose.Location = New System.Drawing.Point(319, 5)
        Me.lbclose.Name = "lbclose"
        Me.lbclose.Size = New System.Drawing.Size(110, 24)
        Me.lbclose.TabIndex = 0
        Me.lbclose.Text = "X | CLOSE"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbno)
        Me.GroupBox1.Controls.Add(Me.rbyes)
        Me.GroupBox1.Location = New System.Drawing.Point(78, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 62)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ubah Diskon Pada Orderan"
        '
        'rbno
        '
        Me.rbno.AutoSize = True
        Me.rbno.Checked = True
        Me.rbno.Location = New System.Drawing.Point(139, 26)
        Me.rbno.Name = "rbno"
        Me.rbno.Size = New System.Drawing.Size(66, 24)
        Me.rbno.TabIndex = 5
        Me.rbno.TabStop = True
        Me.rbno.Text = "Tidak"
        Me.rbno.UseVisualStyleBackColor = True
        '
        'rbyes
        '
        Me.rbyes.AutoSize = True
        Me.rbyes.Location = New System.Drawing.Point(71, 26)
        Me.rbyes.Name = "rbyes"
        Me.rbyes.Size = New System.Drawing.Size(45, 24)
        Me.rbyes.TabIndex = 4
        Me.rbyes.Text = "Ya"
        Me.rbyes.UseVisualStyleBackColor = True
        '
        'FPriceListMasterEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(425, 299)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PTOP)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.tbprodname)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FPriceListMasterEdit"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tambah Karyawan"
        Me.PTOP.ResumeLayout(False)
        Me.PTOP.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbprodname As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PTOP As System.Windows.Forms.Panel
    Friend WithEvents lbclose As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbno As System.Windows.Forms.RadioButton
    Friend WithEvents rbyes As System.Windows.Forms.RadioButton
End Class
