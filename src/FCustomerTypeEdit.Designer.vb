<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCustomerTypeEdit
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
        Me.tbcusttype = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.cbpricelist = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbpaymenttype = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbplafon = New System.Windows.Forms.TextBox()
        Me.PTOP = New System.Windows.Forms.Panel()
        Me.lbclose = New System.Windows.Forms.Label()
        Me.PTOP.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbcusttype
        '
        Me.tbcusttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcusttype.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcusttype.Location = New System.Drawing.Point(162, 86)
        Me.tbcusttype.MaxLength = 45
        Me.tbcusttype.Name = "tbcusttype"
        Me.tbcusttype.ReadOnly = True
        Me.tbcusttype.Size = New System.Drawing.Size(212, 27)
        Me.tbcusttype.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Customer Type"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(162, 290)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(212, 32)
        Me.BtnAdd.TabIndex = 9
        Me.BtnAdd.Text = "Edit"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'cbpricelist
        '
        Me.cbpricelist.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpricelist.FormattingEnabled = True
        Me.cbpricelist.Location = New System.Drawing.Point(162, 134)
        Me.cbpricelist.Name = "cbpricelist"
        Me.cbpricelist.Size = New System.Drawing.Size(212, 28)
        Me.cbpricelist.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Default Pricelist"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Default Pembayaran"
        '
        'cbpaymenttype
        '
        Me.cbpaymenttype.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpaymenttype.FormattingEnabled = True
        Me.cbpaymenttype.Items.AddRange(New Object() {"CASH", "CREDIT"})
        Me.cbpaymenttype.Location = New System.Drawing.Point(162, 185)
        Me.cbpaymenttype.Name = "cbpaymenttype"
        Me.cbpaymenttype.Size = New System.Drawing.Size(212, 28)
        Me.cbpaymenttype.TabIndex = 6
        Me.cbpaymenttype.Text = "CASH"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Default Plafon"
        '
        'tbplafon
        '
        Me.tbplafon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbplafon.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbplafon.Location = New System.Drawing.Point(162, 238)
        Me.tbplafon.MaxLength = 45
        Me.tbplafon.Name = "tbplafon"
        Me.tbplafon.Size = New System.Drawing.Size(212, 27)
        Me.tbplafon.TabIndex = 8
        Me.tbplafon.Text = "0"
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
        'FCustomerTypeEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(425, 419)
        Me.Controls.Add(Me.PTOP)
        Me.Controls.Add(Me.tbplafon)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbpaymenttype)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbpricelist)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.tbcusttype)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FCustomerTypeEdit"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tambah Karyawan"
        Me.PTOP.ResumeLayout(False)
        Me.PTOP.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbcusttype As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbpricelist As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbpaymenttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbplafon As System.Windows.Forms.TextBox
    Friend WithEvents PTOP As System.Windows.Forms.Panel
    Friend WithEvents lbclose As System.Windows.Forms.Label
End Class
