<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FViewDetailSet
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
        Me.tbprodsetname = New System.Windows.Forms.TextBox()
        Me.PTOP = New System.Windows.Forms.Panel()
        Me.lbclose = New System.Windows.Forms.Label()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.PTOP.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbprodsetname
        '
        Me.tbprodsetname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbprodsetname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbprodsetname.Location = New System.Drawing.Point(29, 86)
        Me.tbprodsetname.MaxLength = 45
        Me.tbprodsetname.Name = "tbprodsetname"
        Me.tbprodsetname.ReadOnly = True
        Me.tbprodsetname.Size = New System.Drawing.Size(387, 27)
        Me.tbprodsetname.TabIndex = 2
        '
        'PTOP
        '
        Me.PTOP.BackColor = System.Drawing.Color.DodgerBlue
        Me.PTOP.Controls.Add(Me.lbclose)
        Me.PTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PTOP.Location = New System.Drawing.Point(0, 0)
        Me.PTOP.Name = "PTOP"
        Me.PTOP.Size = New System.Drawing.Size(445, 29)
        Me.PTOP.TabIndex = 0
        '
        'lbclose
        '
        Me.lbclose.AutoSize = True
        Me.lbclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbclose.ForeColor = System.Drawing.Color.White
        Me.lbclose.Location = New System.Drawing.Point(332, 3)
        Me.lbclose.Name = "lbclose"
        Me.lbclose.Size = New System.Drawing.Size(110, 24)
        Me.lbclose.TabIndex = 0
        Me.lbclose.Text = "X | CLOSE"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(29, 119)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowHeadersVisible = False
        Me.DGV2.RowTemplate.Height = 24
        Me.DGV2.Size = New System.Drawing.Size(387, 336)
        Me.DGV2.TabIndex = 13
        '
        'FViewDetailSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(445, 495)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.PTOP)
        Me.Controls.Add(Me.tbprodsetname)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FViewDetailSet"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tambah Karyawan"
        Me.PTOP.ResumeLayout(False)
        Me.PTOP.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbprodsetname As System.Windows.Forms.TextBox
    Friend WithEvents PTOP As System.Windows.Forms.Panel
    Friend WithEvents lbclose As System.Windows.Forms.Label
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
End Class
