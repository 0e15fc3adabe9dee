<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCustomerMaster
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
        Me.tbsearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbcustname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbcusttype = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbpricelist = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbpaymenttype = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbplafon = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbcustcategory = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbcustemail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbcustphone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbaddrtoname = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbaddrtoaddress = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbinvtoname = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbinvtoaddress = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbinvtononpwp = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbinvtonoktp = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New Telerik.WinControls.UI.RadButton()
        Me.BtnAdd = New Telerik.WinControls.UI.RadButton()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbsearch
        '
        Me.tbsearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearch.Location = New System.Drawing.Point(13, 30)
        Me.tbsearch.Name = "tbsearch"
        Me.tbsearch.Size = New System.Drawing.Size(161, 27)
        Me.tbsearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.Navy
        Me.btnSearch.Location = New System.Drawing.Point(179, 31)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 22)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.Text = "SEARCH"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Location = New System.Drawing.Point(13, 58)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(380, 561)
        Me.DGV1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbcustname)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbcusttype)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cbpricelist)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbpaymenttype)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbplafon)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbcustcategory)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tbcustemail)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbcustphone)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tbaddrtoname)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbaddrtoaddress)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tbinvtoname)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.tbinvtoaddress)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.tbinvtononpwp)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.tbinvtonoktp)
        Me.GroupBox1.Location = New System.Drawing.Point(400, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 330)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.Text = "Data Customer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NAMA"
        '
        'tbcustname
        '
        Me.tbcustname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcustname.Location = New System.Drawing.Point(121, 28)
        Me.tbcustname.Name = "tbcustname"
        Me.tbcustname.Size = New System.Drawing.Size(135, 27)
        Me.tbcustname.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TIPE"
        '
        'cbcusttype
        '
        Me.cbcusttype.Location = New System.Drawing.Point(121, 63)
        Me.cbcusttype.Name = "cbcusttype"
        Me.cbcusttype.Size = New System.Drawing.Size(135, 28)
        Me.cbcusttype.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "PRICELIST"
        '
        'cbpricelist
        '
        Me.cbpricelist.Location = New System.Drawing.Point(121, 99)
        Me.cbpricelist.Name = "cbpricelist"
        Me.cbpricelist.Size = New System.Drawing.Size(135, 28)
        Me.cbpricelist.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "PEMBAYARAN"
        '
        'cbpaymenttype
        '
        Me.cbpaymenttype.Items.AddRange(New Object() {"CASH", "CREDIT"})
        Me.cbpaymenttype.Location = New System.Drawing.Point(121, 135)
        Me.cbpaymenttype.Name = "cbpaymenttype"
        Me.cbpaymenttype.Size = New System.Drawing.Size(135, 28)
        Me.cbpaymenttype.TabIndex = 7
        Me.cbpaymenttype.Text = "CASH"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 174)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 23)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "PLAFON"
        '
        'tbplafon
        '
        Me.tbplafon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbplafon.Location = New System.Drawing.Point(121, 171)
        Me.tbplafon.Name = "tbplafon"
        Me.tbplafon.Size = New System.Drawing.Size(135, 27)
        Me.tbplafon.TabIndex = 9
        Me.tbplafon.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 23)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "KATEGORI"
        '
        'cbcustcategory
        '
        Me.cbcustcategory.Location = New System.Drawing.Point(121, 206)
        Me.cbcustcategory.Name = "cbcustcategory"
        Me.cbcustcategory.Size = New System.Drawing.Size(135, 28)
        Me.cbcustcategory.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 23)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "EMAIL"
        '
        'tbcustemail
        '
        Me.tbcustemail.Location = New System.Drawing.Point(121, 242)
        Me.tbcustemail.Name = "tbcustemail"
        Me.tbcustemail.Size = New System.Drawing.Size(135, 27)
        Me.tbcustemail.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 23)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "TELEPON"
        '
        'tbcustphone
        '
        Me.tbcustphone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcustphone.Location = New System.Drawing.Point(121, 277)
        Me.tbcustphone.Name = "tbcustphone"
        Me.tbcustphone.Size = New System.Drawing.Size(135, 27)
        Me.tbcustphone.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(262, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "NAMA KIRIM"
        '
        'tbaddrtoname
        '
        Me.tbaddrtoname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbaddrtoname.Location = New System.Drawing.Point(392, 28)
        Me.tbaddrtoname.Name = "tbaddrtoname"
        Me.tbaddrtoname.Size = New System.Drawing.Size(122, 27)
        Me.tbaddrtoname.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(262, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "ALAMAT KIRIM"
        '
        'tbaddrtoaddress
        '
        Me.tbaddrtoaddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbaddrtoaddress.Location = New System.Drawing.Point(392, 63)
        Me.tbaddrtoaddress.MaxLength = 450
        Me.tbaddrtoaddress.Multiline = True
        Me.tbaddrtoaddress.Name = "tbaddrtoaddress"
        Me.tbaddrtoaddress.Size = New System.Drawing.Size(122, 62)
        Me.tbaddrtoaddress.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(262, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 23)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "NAMA INVOICE"
        '
        'tbinvtoname
        '
        Me.tbinvtoname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvtoname.Location = New System.Drawing.Point(392, 133)
        Me.tbinvtoname.Name = "tbinvtoname"
        Me.tbinvtoname.Size = New System.Drawing.Size(122, 27)
        Me.tbinvtoname.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(262, 171)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "ALAMAT INVOICE"
        '
        'tbinvtoaddress
        '
        Me.tbinvtoaddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvtoaddress.Location = New System.Drawing.Point(392, 168)
        Me.tbinvtoaddress.MaxLength = 450
        Me.tbinvtoaddress.Multiline = True
        Me.tbinvtoaddress.Name = "tbinvtoaddress"
        Me.tbinvtoaddress.Size = New System.Drawing.Size(122, 62)
        Me.tbinvtoaddress.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(262, 241)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 23)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "NPWP"
        '
        'tbinvtononpwp
        '
        Me.tbinvtononpwp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvtononpwp.Location = New System.Drawing.Point(392, 238)
        Me.tbinvtononpwp.Name = "tbinvtononpwp"
        Me.tbinvtononpwp.Size = New System.Drawing.Size(122, 27)
        Me.tbinvtononpwp.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(262, 276)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 23)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "KTP"
        '
        'tbinvtonoktp
        '
        Me.tbinvtonoktp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvtonoktp.Location = New System.Drawing.Point(392, 273)
        Me.tbinvtonoktp.Name = "tbinvtonoktp"
        Me.tbinvtonoktp.Size = New System.Drawing.Size(122, 27)
        Me.tbinvtonoktp.TabIndex = 27
        '
        'BtnEdit
        '
        Me.BtnEdit.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.ForeColor = System.Drawing.Color.Navy
        Me.BtnEdit.Location = New System.Drawing.Point(702, 366)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(105, 28)
        Me.BtnEdit.TabIndex = 4
        Me.BtnEdit.Text = "UBAH"
        Me.BtnEdit.Visible = False
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Navy
        Me.BtnAdd.Location = New System.Drawing.Point(815, 366)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(105, 28)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "TAMBAH"
        '
        'FCustomerMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1413, 827)
        Me.Controls.Add(Me.tbsearch)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnAdd)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FCustomerMaster"
        Me.Text = "CUSTOMER - MASTER"
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbsearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbcustname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbcusttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbpricelist As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbpaymenttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbplafon As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbcustcategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbcustemail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbcustphone As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbaddrtoname As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbaddrtoaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbinvtoname As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbinvtoaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbinvtononpwp As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbinvtonoktp As System.Windows.Forms.TextBox
    Friend WithEvents BtnEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents BtnAdd As Telerik.WinControls.UI.RadButton
End Class
