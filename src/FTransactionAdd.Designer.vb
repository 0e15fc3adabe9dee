<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTransactionAdd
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
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.cbNewOrder = New System.Windows.Forms.CheckBox()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbtotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbppn = New System.Windows.Forms.TextBox()
        Me.lbppn = New System.Windows.Forms.Label()
        Me.tbongkir = New System.Windows.Forms.TextBox()
        Me.tbsubtotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbcustname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbpaymenttype = New System.Windows.Forms.TextBox()
        Me.GBPriceList = New System.Windows.Forms.GroupBox()
        Me.tbcusttype = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbsearch = New System.Windows.Forms.TextBox()
        Me.cbcusttype = New System.Windows.Forms.ComboBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.cboxIsPacking = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbaddrtoaddress = New System.Windows.Forms.TextBox()
        Me.tbaddrtoname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbdelivname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tbremarks = New System.Windows.Forms.TextBox()
        Me.tbordercode = New System.Windows.Forms.TextBox()
        Me.lbstatuspacking = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbinvoicetoaddress = New System.Windows.Forms.TextBox()
        Me.tbinvoicetonpwp = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbinvoicetonoktp = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbinvoicetoname = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DTP1A = New System.Windows.Forms.DateTimePicker()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GBPriceList.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OFD1
        '
        Me.OFD1.FileName = "OpenFileDialog1"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(9, 33)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowTemplate.Height = 24
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(703, 163)
        Me.DGV1.TabIndex = 4
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.DGV1)
        Me.GB1.Controls.Add(Me.cbNewOrder)
        Me.GB1.Location = New System.Drawing.Point(442, 212)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(712, 203)
        Me.GB1.TabIndex = 5
        Me.GB1.TabStop = False
        Me.GB1.Text = "PRODUCT"
        '
        'cbNewOrder
        '
        Me.cbNewOrder.AutoSize = True
        Me.cbNewOrder.Location = New System.Drawing.Point(499, 15)
        Me.cbNewOrder.Name = "cbNewOrder"
        Me.cbNewOrder.Size = New System.Drawing.Size(213, 19)
        Me.cbNewOrder.TabIndex = 20
        Me.cbNewOrder.Text = "Check Jika Merupakan NEW ORDER"
        Me.cbNewOrder.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(442, 535)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(706, 32)
        Me.BtnAdd.TabIndex = 14
        Me.BtnAdd.Text = "TAMBAH"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.tbtotal)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.tbppn)
        Me.GroupBox3.Controls.Add(Me.lbppn)
        Me.GroupBox3.Controls.Add(Me.tbongkir)
        Me.GroupBox3.Controls.Add(Me.tbsubtotal)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(992, 415)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(162, 114)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 15)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Ongkir"
        '
        'tbtotal
        '
        Me.tbtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbtotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbtotal.Location = New System.Drawing.Point(51, 87)
        Me.tbtotal.MaxLength = 45
        Me.tbtotal.Name = "tbtotal"
        Me.tbtotal.ReadOnly = True
        Me.tbtotal.Size = New System.Drawing.Size(105, 23)
        Me.tbtotal.TabIndex = 9
        Me.tbtotal.Text = "0"
        Me.tbtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Total"
        '
        'tbppn
        '
        Me.tbppn.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbppn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbppn.Location = New System.Drawing.Point(68, 61)
        Me.tbppn.MaxLength = 45
        Me.tbppn.Name = "tbppn"
        Me.tbppn.ReadOnly = True
        Me.tbppn.Size = New System.Drawing.Size(88, 23)
        Me.tbppn.TabIndex = 7
        Me.tbppn.Text = "0"
        Me.tbppn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbppn
        '
        Me.lbppn.AutoSize = True
        Me.lbppn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbppn.Location = New System.Drawing.Point(7, 64)
        Me.lbppn.Name = "lbppn"
        Me.lbppn.Size = New System.Drawing.Size(55, 15)
        Me.lbppn.TabIndex = 6
        Me.lbppn.Text = "PPN 11%"
        '
        'tbongkir
        '
        Me.tbongkir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbongkir.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbongkir.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbongkir.Location = New System.Drawing.Point(51, 35)
        Me.tbongkir.MaxLength = 45
        Me.tbongkir.Name = "tbongkir"
        Me.tbongkir.Size = New System.Drawing.Size(105, 23)
        Me.tbongkir.TabIndex = 5
        Me.tbongkir.Text = "0"
        Me.tbongkir.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbsubtotal
        '
        Me.tbsubtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsubtotal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsubtotal.Location = New System.Drawing.Point(51, 11)
        Me.tbsubtotal.MaxLength = 45
        Me.tbsubtotal.Name = "tbsubtotal"
        Me.tbsubtotal.ReadOnly = True
        Me.tbsubtotal.Size = New System.Drawing.Size(105, 23)
        Me.tbsubtotal.TabIndex = 1
        Me.tbsubtotal.Text = "0"
        Me.tbsubtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Subtotal"
        '
        'tbcustname
        '
        Me.tbcustname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcustname.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcustname.Location = New System.Drawing.Point(61, 23)
        Me.tbcustname.MaxLength = 45
        Me.tbcustname.Name = "tbcustname"
        Me.tbcustname.ReadOnly = True
        Me.tbcustname.Size = New System.Drawing.Size(145, 21)
        Me.tbcustname.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Nama"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Metode Bayar"
        '
        'tbpaymenttype
        '
        Me.tbpaymenttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbpaymenttype.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbpaymenttype.Location = New System.Drawing.Point(121, 83)
        Me.tbpaymenttype.MaxLength = 45
        Me.tbpaymenttype.Name = "tbpaymenttype"
        Me.tbpaymenttype.ReadOnly = True
        Me.tbpaymenttype.Size = New System.Drawing.Size(85, 21)
        Me.tbpaymenttype.TabIndex = 12
        '
        'GBPriceList
        '
        Me.GBPriceList.Controls.Add(Me.tbpaymenttype)
        Me.GBPriceList.Controls.Add(Me.Label6)
        Me.GBPriceList.Controls.Add(Me.Label5)
        Me.GBPriceList.Controls.Add(Me.tbcusttype)
        Me.GBPriceList.Controls.Add(Me.Label2)
        Me.GBPriceList.Controls.Add(Me.tbcustname)
        Me.GBPriceList.Location = New System.Drawing.Point(442, 41)
        Me.GBPriceList.Name = "GBPriceList"
        Me.GBPriceList.Size = New System.Drawing.Size(213, 165)
        Me.GBPriceList.TabIndex = 0
        Me.GBPriceList.TabStop = False
        Me.GBPriceList.Text = "Customer"
        '
        'tbcusttype
        '
        Me.tbcusttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcusttype.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcusttype.Location = New System.Drawing.Point(61, 54)
        Me.tbcusttype.MaxLength = 45
        Me.tbcusttype.Name = "tbcusttype"
        Me.tbcusttype.ReadOnly = True
        Me.tbcusttype.Size = New System.Drawing.Size(145, 21)
        Me.tbcusttype.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tbsearch)
        Me.GroupBox1.Controls.Add(Me.cbcusttype)
        Me.GroupBox1.Controls.Add(Me.BtnSearch)
        Me.GroupBox1.Controls.Add(Me.DGV2)
        Me.GroupBox1.Controls.Add(Me.cboxIsPacking)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(424, 583)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Daftar Orderan"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 15)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "Customer"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 15)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Tipe"
        '
        'tbsearch
        '
        Me.tbsearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearch.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearch.Location = New System.Drawing.Point(70, 65)
        Me.tbsearch.MaxLength = 45
        Me.tbsearch.Name = "tbsearch"
        Me.tbsearch.Size = New System.Drawing.Size(167, 21)
        Me.tbsearch.TabIndex = 14
        '
        'cbcusttype
        '
        Me.cbcusttype.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcusttype.FormattingEnabled = True
        Me.cbcusttype.Location = New System.Drawing.Point(70, 25)
        Me.cbcusttype.Name = "cbcusttype"
        Me.cbcusttype.Size = New System.Drawing.Size(199, 20)
        Me.cbcusttype.TabIndex = 3
        '
        'BtnSearch
        '
        Me.BtnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.Image = My.Resources.Resources.search_white_16
        Me.BtnSearch.Location = New System.Drawing.Point(239, 63)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(30, 28)
        Me.BtnSearch.TabIndex = 6
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.Location = New System.Drawing.Point(15, 90)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowTemplate.Height = 24
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(398, 483)
        Me.DGV2.TabIndex = 4
        '
        'cboxIsPacking
        '
        Me.cboxIsPacking.AutoSize = True
        Me.cboxIsPacking.Checked = True
        Me.cboxIsPacking.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cboxIsPacking.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxIsPacking.Location = New System.Drawing.Point(70, 47)
        Me.cboxIsPacking.Name = "cboxIsPacking"
        Me.cboxIsPacking.Size = New System.Drawing.Size(149, 17)
        Me.cboxIsPacking.TabIndex = 16
        Me.cboxIsPacking.Text = "Sudah Dipacking / Cash"
        Me.cboxIsPacking.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.tbaddrtoaddress)
        Me.GroupBox2.Controls.Add(Me.tbaddrtoname)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbdelivname)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(888, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(231, 165)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pengiriman"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Alamat"
        '
        'tbaddrtoaddress
        '
        Me.tbaddrtoaddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbaddrtoaddress.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbaddrtoaddress.Location = New System.Drawing.Point(79, 89)
        Me.tbaddrtoaddress.MaxLength = 45
        Me.tbaddrtoaddress.Multiline = True
        Me.tbaddrtoaddress.Name = "tbaddrtoaddress"
        Me.tbaddrtoaddress.Size = New System.Drawing.Size(146, 48)
        Me.tbaddrtoaddress.TabIndex = 20
        '
        'tbaddrtoname
        '
        Me.tbaddrtoname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbaddrtoname.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbaddrtoname.Location = New System.Drawing.Point(79, 58)
        Me.tbaddrtoname.MaxLength = 45
        Me.tbaddrtoname.Name = "tbaddrtoname"
        Me.tbaddrtoname.Size = New System.Drawing.Size(146, 21)
        Me.tbaddrtoname.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Penerima"
        '
        'tbdelivname
        '
        Me.tbdelivname.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbdelivname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbdelivname.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbdelivname.Location = New System.Drawing.Point(79, 26)
        Me.tbdelivname.MaxLength = 45
        Me.tbdelivname.Name = "tbdelivname"
        Me.tbdelivname.Size = New System.Drawing.Size(146, 21)
        Me.tbdelivname.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Jasa Kirim"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(-1, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Alamat"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbremarks)
        Me.GroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(442, 434)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(527, 95)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Keterangan"
        '
        'tbremarks
        '
        Me.tbremarks.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tbremarks.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbremarks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbremarks.Location = New System.Drawing.Point(28, 24)
        Me.tbremarks.MaxLength = 45
        Me.tbremarks.Multiline = True
        Me.tbremarks.Name = "tbremarks"
        Me.tbremarks.Size = New System.Drawing.Size(499, 61)
        Me.tbremarks.TabIndex = 12
        '
        'tbordercode
        '
        Me.tbordercode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbordercode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbordercode.Location = New System.Drawing.Point(442, 12)
        Me.tbordercode.MaxLength = 45
        Me.tbordercode.Name = "tbordercode"
        Me.tbordercode.ReadOnly = True
        Me.tbordercode.Size = New System.Drawing.Size(475, 23)
        Me.tbordercode.TabIndex = 13
        '
        'lbstatuspacking
        '
        Me.lbstatuspacking.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbstatuspacking.Location = New System.Drawing.Point(448, 415)
        Me.lbstatuspacking.Name = "lbstatuspacking"
        Me.lbstatuspacking.Size = New System.Drawing.Size(521, 23)
        Me.lbstatuspacking.TabIndex = 19
        Me.lbstatuspacking.Text = "Status Packing :"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.tbinvoicetoaddress)
        Me.GroupBox5.Controls.Add(Me.tbinvoicetonpwp)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.tbinvoicetonoktp)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.tbinvoicetoname)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(661, 41)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(221, 165)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Invoice"
        '
        'tbinvoicetoaddress
        '
        Me.tbinvoicetoaddress.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvoicetoaddress.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbinvoicetoaddress.Location = New System.Drawing.Point(63, 115)
        Me.tbinvoicetoaddress.MaxLength = 45
        Me.tbinvoicetoaddress.Multiline = True
        Me.tbinvoicetoaddress.Name = "tbinvoicetoaddress"
        Me.tbinvoicetoaddress.Size = New System.Drawing.Size(149, 48)
        Me.tbinvoicetoaddress.TabIndex = 21
        '
        'tbinvoicetonpwp
        '
        Me.tbinvoicetonpwp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvoicetonpwp.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbinvoicetonpwp.Location = New System.Drawing.Point(63, 85)
        Me.tbinvoicetonpwp.MaxLength = 45
        Me.tbinvoicetonpwp.Name = "tbinvoicetonpwp"
        Me.tbinvoicetonpwp.Size = New System.Drawing.Size(149, 21)
        Me.tbinvoicetonpwp.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-1, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "No NPWP"
        '
        'tbinvoicetonoktp
        '
        Me.tbinvoicetonoktp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvoicetonoktp.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbinvoicetonoktp.Location = New System.Drawing.Point(63, 56)
        Me.tbinvoicetonoktp.MaxLength = 45
        Me.tbinvoicetonoktp.Name = "tbinvoicetonoktp"
        Me.tbinvoicetonoktp.Size = New System.Drawing.Size(149, 21)
        Me.tbinvoicetonoktp.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(-1, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 15)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "No KTP"
        '
        'tbinvoicetoname
        '
        Me.tbinvoicetoname.BackColor = System.Drawing.SystemColors.Control
        Me.tbinvoicetoname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbinvoicetoname.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbinvoicetoname.Location = New System.Drawing.Point(63, 28)
        Me.tbinvoicetoname.MaxLength = 45
        Me.tbinvoicetoname.Name = "tbinvoicetoname"
        Me.tbinvoicetoname.ReadOnly = True
        Me.tbinvoicetoname.Size = New System.Drawing.Size(145, 21)
        Me.tbinvoicetoname.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(-1, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 15)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Invoice Ke"
        '
        'DTP1A
        '
        Me.DTP1A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1A.CustomFormat = "dd / MM /yyyy"
        Me.DTP1A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1A.Location = New System.Drawing.Point(923, 12)
        Me.DTP1A.Name = "DTP1A"
        Me.DTP1A.Size = New System.Drawing.Size(178, 23)
        Me.DTP1A.TabIndex = 22
        Me.DTP1A.TabStop = False
        '
        'FTransactionAdd
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1325, 749)
        Me.Controls.Add(Me.DTP1A)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lbstatuspacking)
        Me.Controls.Add(Me.tbordercode)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GBPriceList)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FTransactionAdd"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GBPriceList.ResumeLayout(False)
        Me.GBPriceList.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OFD1 As OpenFileDialog
    Friend WithEvents DGV1 As DataGridView
    Friend WithEvents GB1 As GroupBox
    Friend WithEvents BtnAdd As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents tbsubtotal As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents lbppn As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tbppn As TextBox
    Friend WithEvents tbtotal As TextBox
    Friend WithEvents tbcustname As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tbpaymenttype As TextBox
    Friend WithEvents GBPriceList As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents DGV2 As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents tbdelivname As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents tbongkir As TextBox
    Friend WithEvents tbcusttype As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tbaddrtoaddress As TextBox
    Friend WithEvents tbaddrtoname As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents tbremarks As TextBox
    Friend WithEvents tbordercode As TextBox
    Friend WithEvents BtnSearch As Button
    Friend WithEvents lbstatuspacking As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cbNewOrder As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents tbinvoicetonoktp As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tbinvoicetoname As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents tbinvoicetoaddress As TextBox
    Friend WithEvents tbinvoicetonpwp As TextBox
    Friend WithEvents DTP1A As DateTimePicker
    Friend WithEvents cbcusttype As ComboBox
    Friend WithEvents tbsearch As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents cboxIsPacking As CheckBox
End Class
