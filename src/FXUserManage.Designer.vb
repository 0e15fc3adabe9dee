<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FXUserManage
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbfirstname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbpwd = New System.Windows.Forms.TextBox()
        Me.tbnama = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New Telerik.WinControls.UI.RadButton()
        Me.BtnAdd = New Telerik.WinControls.UI.RadButton()
        Me.lbedit = New System.Windows.Forms.Label()
        Me.tbedit = New System.Windows.Forms.TextBox()
        Me.BtnResetPWD = New Telerik.WinControls.UI.RadButton()
        Me.GBCustomer = New System.Windows.Forms.GroupBox()
        Me.cbcustomerlinktopos = New System.Windows.Forms.CheckBox()
        Me.cbcustomermaster = New System.Windows.Forms.CheckBox()
        Me.cbcustomertype = New System.Windows.Forms.CheckBox()
        Me.tbsearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.GBProduct = New System.Windows.Forms.GroupBox()
        Me.cbproductsetmaster = New System.Windows.Forms.CheckBox()
        Me.cbproductmaster = New System.Windows.Forms.CheckBox()
        Me.GBPricelist = New System.Windows.Forms.GroupBox()
        Me.cbpricelistsetprice = New System.Windows.Forms.CheckBox()
        Me.cbpricelistmaster = New System.Windows.Forms.CheckBox()
        Me.GBOrder = New System.Windows.Forms.GroupBox()
        Me.cbordertakeordercancel = New System.Windows.Forms.CheckBox()
        Me.cborderapproval = New System.Windows.Forms.CheckBox()
        Me.cbordersend = New System.Windows.Forms.CheckBox()
        Me.cbordertakeorder = New System.Windows.Forms.CheckBox()
        Me.cborderedit = New System.Windows.Forms.CheckBox()
        Me.cborderadd = New System.Windows.Forms.CheckBox()
        Me.GBTransaksi = New System.Windows.Forms.GroupBox()
        Me.cbtransaddmultiple = New System.Windows.Forms.CheckBox()
        Me.cbtransreprint = New System.Windows.Forms.CheckBox()
        Me.cbtransadd = New System.Windows.Forms.CheckBox()
        Me.GBPayment = New System.Windows.Forms.GroupBox()
        Me.cbpaymentcheck = New System.Windows.Forms.CheckBox()
        Me.GBStock = New System.Windows.Forms.GroupBox()
        Me.cbstockreprint = New System.Windows.Forms.CheckBox()
        Me.cbstockout = New System.Windows.Forms.CheckBox()
        Me.cbstockin = New System.Windows.Forms.CheckBox()
        Me.cbstockcheck = New System.Windows.Forms.CheckBox()
        Me.GBBP = New System.Windows.Forms.GroupBox()
        Me.cbbpadjust = New System.Windows.Forms.CheckBox()
        Me.cbbpclaim = New System.Windows.Forms.CheckBox()
        Me.GBReport = New System.Windows.Forms.GroupBox()
        Me.cbrepperformance = New System.Windows.Forms.CheckBox()
        Me.cbrepbp = New System.Windows.Forms.CheckBox()
        Me.cbrepstock = New System.Windows.Forms.CheckBox()
        Me.cbreppiutang = New System.Windows.Forms.CheckBox()
        Me.cbreptransaksi = New System.Windows.Forms.CheckBox()
        Me.cbreporder = New System.Windows.Forms.CheckBox()
        Me.cbreppricelist = New System.Windows.Forms.CheckBox()
        Me.cbrepcustomer = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbcusttype = New System.Windows.Forms.ComboBox()
        Me.cbcustomereditcode = New System.Windows.Forms.CheckBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnResetPWD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBCustomer.SuspendLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBProduct.SuspendLayout()
        Me.GBPricelist.SuspendLayout()
        Me.GBOrder.SuspendLayout()
        Me.GBTransaksi.SuspendLayout()
        Me.GBPayment.SuspendLayout()
        Me.GBStock.SuspendLayout()
        Me.GBBP.SuspendLayout()
        Me.GBReport.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(13, 58)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(384, 561)
        Me.DGV1.TabIndex = 2
        Me.DGV1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "USERNAME"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbfirstname)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tbpwd)
        Me.GroupBox2.Controls.Add(Me.tbnama)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(440, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(351, 118)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tambah Data"
        '
        'tbfirstname
        '
        Me.tbfirstname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbfirstname.Location = New System.Drawing.Point(127, 80)
        Me.tbfirstname.Margin = New System.Windows.Forms.Padding(4)
        Me.tbfirstname.MaxLength = 90
        Me.tbfirstname.Name = "tbfirstname"
        Me.tbfirstname.Size = New System.Drawing.Size(194, 27)
        Me.tbfirstname.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "NAMA"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "PASSWORD"
        '
        'tbpwd
        '
        Me.tbpwd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbpwd.Location = New System.Drawing.Point(127, 50)
        Me.tbpwd.Margin = New System.Windows.Forms.Padding(4)
        Me.tbpwd.MaxLength = 90
        Me.tbpwd.Name = "tbpwd"
        Me.tbpwd.Size = New System.Drawing.Size(194, 27)
        Me.tbpwd.TabIndex = 3
        '
        'tbnama
        '
        Me.tbnama.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbnama.Location = New System.Drawing.Point(127, 19)
        Me.tbnama.Margin = New System.Windows.Forms.Padding(4)
        Me.tbnama.MaxLength = 90
        Me.tbnama.Name = "tbnama"
        Me.tbnama.Size = New System.Drawing.Size(194, 27)
        Me.tbnama.TabIndex = 1
        '
        'BtnEdit
        '
        Me.BtnEdit.AllowShowFocusCues = False
        Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BtnEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnEdit.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.ForeColor = System.Drawing.Color.Navy
        Me.BtnEdit.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnEdit.Location = New System.Drawing.Point(568, 591)
        Me.BtnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(93, 28)
        Me.BtnEdit.TabIndex = 16
        Me.BtnEdit.TabStop = False
        Me.BtnEdit.Text = "UBAH"
        Me.BtnEdit.Visible = False
        '
        'BtnAdd
        '
        Me.BtnAdd.AllowShowFocusCues = False
        Me.BtnAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BtnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Navy
        Me.BtnAdd.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnAdd.Location = New System.Drawing.Point(669, 591)
        Me.BtnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(105, 28)
        Me.BtnAdd.TabIndex = 17
        Me.BtnAdd.Text = "TAMBAH"
        '
        'lbedit
        '
        Me.lbedit.AutoSize = True
        Me.lbedit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbedit.Location = New System.Drawing.Point(444, 154)
        Me.lbedit.Name = "lbedit"
        Me.lbedit.Size = New System.Drawing.Size(47, 23)
        Me.lbedit.TabIndex = 4
        Me.lbedit.Text = "EDIT"
        Me.lbedit.Visible = False
        '
        'tbedit
        '
        Me.tbedit.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbedit.Location = New System.Drawing.Point(565, 150)
        Me.tbedit.Margin = New System.Windows.Forms.Padding(4)
        Me.tbedit.MaxLength = 90
        Me.tbedit.Name = "tbedit"
        Me.tbedit.ReadOnly = True
        Me.tbedit.Size = New System.Drawing.Size(194, 27)
        Me.tbedit.TabIndex = 5
        Me.tbedit.Visible = False
        '
        'BtnResetPWD
        '
        Me.BtnResetPWD.AllowShowFocusCues = False
        Me.BtnResetPWD.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BtnResetPWD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnResetPWD.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnResetPWD.ForeColor = System.Drawing.Color.Navy
        Me.BtnResetPWD.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.BtnResetPWD.Location = New System.Drawing.Point(432, 591)
        Me.BtnResetPWD.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnResetPWD.Name = "BtnResetPWD"
        Me.BtnResetPWD.Size = New System.Drawing.Size(130, 28)
        Me.BtnResetPWD.TabIndex = 15
        Me.BtnResetPWD.TabStop = False
        Me.BtnResetPWD.Text = "RESET PWD"
        Me.BtnResetPWD.Visible = False
        '
        'GBCustomer
        '
        Me.GBCustomer.Controls.Add(Me.cbcustomereditcode)
        Me.GBCustomer.Controls.Add(Me.cbcustomerlinktopos)
        Me.GBCustomer.Controls.Add(Me.cbcustomermaster)
        Me.GBCustomer.Controls.Add(Me.cbcustomertype)
        Me.GBCustomer.Location = New System.Drawing.Point(450, 204)
        Me.GBCustomer.Name = "GBCustomer"
        Me.GBCustomer.Size = New System.Drawing.Size(159, 150)
        Me.GBCustomer.TabIndex = 6
        Me.GBCustomer.TabStop = False
        Me.GBCustomer.Text = "Customer"
        '
        'cbcustomerlinktopos
        '
        Me.cbcustomerlinktopos.AutoSize = True
        Me.cbcustomerlinktopos.Location = New System.Drawing.Point(7, 85)
        Me.cbcustomerlinktopos.Name = "cbcustomerlinktopos"
        Me.cbcustomerlinktopos.Size = New System.Drawing.Size(174, 24)
        Me.cbcustomerlinktopos.TabIndex = 2
        Me.cbcustomerlinktopos.TabStop = False
        Me.cbcustomerlinktopos.Text = "Link Customer ke POS"
        Me.cbcustomerlinktopos.UseVisualStyleBackColor = True
        '
        'cbcustomermaster
        '
        Me.cbcustomermaster.AutoSize = True
        Me.cbcustomermaster.Location = New System.Drawing.Point(7, 53)
        Me.cbcustomermaster.Name = "cbcustomermaster"
        Me.cbcustomermaster.Size = New System.Drawing.Size(130, 24)
        Me.cbcustomermaster.TabIndex = 1
        Me.cbcustomermaster.TabStop = False
        Me.cbcustomermaster.Text = "Data Customer"
        Me.cbcustomermaster.UseVisualStyleBackColor = True
        '
        'cbcustomertype
        '
        Me.cbcustomertype.AutoSize = True
        Me.cbcustomertype.Location = New System.Drawing.Point(7, 23)
        Me.cbcustomertype.Name = "cbcustomertype"
        Me.cbcustomertype.Size = New System.Drawing.Size(127, 24)
        Me.cbcustomertype.TabIndex = 0
        Me.cbcustomertype.TabStop = False
        Me.cbcustomertype.Text = "Tipe Customer"
        Me.cbcustomertype.UseVisualStyleBackColor = True
        '
        'tbsearch
        '
        Me.tbsearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearch.Location = New System.Drawing.Point(13, 30)
        Me.tbsearch.Margin = New System.Windows.Forms.Padding(4)
        Me.tbsearch.MaxLength = 90
        Me.tbsearch.Name = "tbsearch"
        Me.tbsearch.Size = New System.Drawing.Size(161, 27)
        Me.tbsearch.TabIndex = 0
        Me.tbsearch.TabStop = False
        '
        'btnSearch
        '
        Me.btnSearch.AllowShowFocusCues = False
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.btnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.Navy
        Me.btnSearch.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSearch.Location = New System.Drawing.Point(179, 31)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(71, 22)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.TabStop = False
        Me.btnSearch.Text = "SEARCH"
        '
        'GBProduct
        '
        Me.GBProduct.Controls.Add(Me.cbproductsetmaster)
        Me.GBProduct.Controls.Add(Me.cbproductmaster)
        Me.GBProduct.Location = New System.Drawing.Point(453, 360)
        Me.GBProduct.Name = "GBProduct"
        Me.GBProduct.Size = New System.Drawing.Size(159, 100)
        Me.GBProduct.TabIndex = 7
        Me.GBProduct.TabStop = False
        Me.GBProduct.Text = "Product"
        '
        'cbproductsetmaster
        '
        Me.cbproductsetmaster.AutoSize = True
        Me.cbproductsetmaster.Location = New System.Drawing.Point(7, 53)
        Me.cbproductsetmaster.Name = "cbproductsetmaster"
        Me.cbproductsetmaster.Size = New System.Drawing.Size(102, 24)
        Me.cbproductsetmaster.TabIndex = 1
        Me.cbproductsetmaster.TabStop = False
        Me.cbproductsetmaster.Text = "Data Paket"
        Me.cbproductsetmaster.UseVisualStyleBackColor = True
        '
        'cbproductmaster
        '
        Me.cbproductmaster.AutoSize = True
        Me.cbproductmaster.Location = New System.Drawing.Point(7, 23)
        Me.cbproductmaster.Name = "cbproductmaster"
        Me.cbproductmaster.Size = New System.Drawing.Size(118, 24)
        Me.cbproductmaster.TabIndex = 0
        Me.cbproductmaster.TabStop = False
        Me.cbproductmaster.Text = "Data Product"
        Me.cbproductmaster.UseVisualStyleBackColor = True
        '
        'GBPricelist
        '
        Me.GBPricelist.Controls.Add(Me.cbpricelistsetprice)
        Me.GBPricelist.Controls.Add(Me.cbpricelistmaster)
        Me.GBPricelist.Location = New System.Drawing.Point(453, 466)
        Me.GBPricelist.Name = "GBPricelist"
        Me.GBPricelist.Size = New System.Drawing.Size(159, 118)
        Me.GBPricelist.TabIndex = 8
        Me.GBPricelist.TabStop = False
        Me.GBPricelist.Text = "Pricelist"
        '
        'cbpricelistsetprice
        '
        Me.cbpricelistsetprice.AutoSize = True
        Me.cbpricelistsetprice.Location = New System.Drawing.Point(7, 53)
        Me.cbpricelistsetprice.Name = "cbpricelistsetprice"
        Me.cbpricelistsetprice.Size = New System.Drawing.Size(97, 24)
        Me.cbpricelistsetprice.TabIndex = 1
        Me.cbpricelistsetprice.TabStop = False
        Me.cbpricelistsetprice.Text = "Set Harga"
        Me.cbpricelistsetprice.UseVisualStyleBackColor = True
        '
        'cbpricelistmaster
        '
        Me.cbpricelistmaster.AutoSize = True
        Me.cbpricelistmaster.Location = New System.Drawing.Point(7, 23)
        Me.cbpricelistmaster.Name = "cbpricelistmaster"
        Me.cbpricelistmaster.Size = New System.Drawing.Size(118, 24)
        Me.cbpricelistmaster.TabIndex = 0
        Me.cbpricelistmaster.TabStop = False
        Me.cbpricelistmaster.Text = "Data Pricelist"
        Me.cbpricelistmaster.UseVisualStyleBackColor = True
        '
        'GBOrder
        '
        Me.GBOrder.Controls.Add(Me.cbordertakeordercancel)
        Me.GBOrder.Controls.Add(Me.cborderapproval)
        Me.GBOrder.Controls.Add(Me.cbordersend)
        Me.GBOrder.Controls.Add(Me.cbordertakeorder)
        Me.GBOrder.Controls.Add(Me.cborderedit)
        Me.GBOrder.Controls.Add(Me.cborderadd)
        Me.GBOrder.Location = New System.Drawing.Point(637, 204)
        Me.GBOrder.Name = "GBOrder"
        Me.GBOrder.Size = New System.Drawing.Size(159, 250)
        Me.GBOrder.TabIndex = 9
        Me.GBOrder.TabStop = False
        Me.GBOrder.Text = "Order"
        '
        'cbordertakeordercancel
        '
        Me.cbordertakeordercancel.AutoSize = True
        Me.cbordertakeordercancel.Location = New System.Drawing.Point(7, 115)
        Me.cbordertakeordercancel.Name = "cbordertakeordercancel"
        Me.cbordertakeordercancel.Size = New System.Drawing.Size(118, 44)
        Me.cbordertakeordercancel.TabIndex = 5
        Me.cbordertakeordercancel.TabStop = False
        Me.cbordertakeordercancel.Text = "Pembatalan" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terima Order"
        Me.cbordertakeordercancel.UseVisualStyleBackColor = True
        '
        'cborderapproval
        '
        Me.cborderapproval.AutoSize = True
        Me.cborderapproval.Location = New System.Drawing.Point(6, 195)
        Me.cborderapproval.Name = "cborderapproval"
        Me.cborderapproval.Size = New System.Drawing.Size(134, 24)
        Me.cborderapproval.TabIndex = 4
        Me.cborderapproval.TabStop = False
        Me.cborderapproval.Text = "Approval Order"
        Me.cborderapproval.UseVisualStyleBackColor = True
        '
        'cbordersend
        '
        Me.cbordersend.AutoSize = True
        Me.cbordersend.Location = New System.Drawing.Point(6, 165)
        Me.cbordersend.Name = "cbordersend"
        Me.cbordersend.Size = New System.Drawing.Size(108, 24)
        Me.cbordersend.TabIndex = 3
        Me.cbordersend.TabStop = False
        Me.cbordersend.Text = "Kirim Order"
        Me.cbordersend.UseVisualStyleBackColor = True
        '
        'cbordertakeorder
        '
        Me.cbordertakeorder.AutoSize = True
        Me.cbordertakeorder.Location = New System.Drawing.Point(7, 85)
        Me.cbordertakeorder.Name = "cbordertakeorder"
        Me.cbordertakeorder.Size = New System.Drawing.Size(118, 24)
        Me.cbordertakeorder.TabIndex = 2
        Me.cbordertakeorder.TabStop = False
        Me.cbordertakeorder.Text = "Terima Order"
        Me.cbordertakeorder.UseVisualStyleBackColor = True
        '
        'cborderedit
        '
        Me.cborderedit.AutoSize = True
        Me.cborderedit.Location = New System.Drawing.Point(7, 53)
        Me.cborderedit.Name = "cborderedit"
        Me.cborderedit.Size = New System.Drawing.Size(99, 24)
        Me.cborderedit.TabIndex = 1
        Me.cborderedit.TabStop = False
        Me.cborderedit.Text = "Edit Order"
        Me.cborderedit.UseVisualStyleBackColor = True
        '
        'cborderadd
        '
        Me.cborderadd.AutoSize = True
        Me.cborderadd.Location = New System.Drawing.Point(7, 23)
        Me.cborderadd.Name = "cborderadd"
        Me.cborderadd.Size = New System.Drawing.Size(125, 24)
        Me.cborderadd.TabIndex = 0
        Me.cborderadd.TabStop = False
        Me.cborderadd.Text = "Tambah Order"
        Me.cborderadd.UseVisualStyleBackColor = True
        '
        'GBTransaksi
        '
        Me.GBTransaksi.Controls.Add(Me.cbtransaddmultiple)
        Me.GBTransaksi.Controls.Add(Me.cbtransreprint)
        Me.GBTransaksi.Controls.Add(Me.cbtransadd)
        Me.GBTransaksi.Location = New System.Drawing.Point(637, 466)
        Me.GBTransaksi.Name = "GBTransaksi"
        Me.GBTransaksi.Size = New System.Drawing.Size(159, 118)
        Me.GBTransaksi.TabIndex = 10
        Me.GBTransaksi.TabStop = False
        Me.GBTransaksi.Text = "Transaksi"
        '
        'cbtransaddmultiple
        '
        Me.cbtransaddmultiple.AutoSize = True
        Me.cbtransaddmultiple.Location = New System.Drawing.Point(7, 76)
        Me.cbtransaddmultiple.Name = "cbtransaddmultiple"
        Me.cbtransaddmultiple.Size = New System.Drawing.Size(146, 44)
        Me.cbtransaddmultiple.TabIndex = 2
        Me.cbtransaddmultiple.TabStop = False
        Me.cbtransaddmultiple.Text = "Tambah Transaksi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Multiple)"
        Me.cbtransaddmultiple.UseVisualStyleBackColor = True
        '
        'cbtransreprint
        '
        Me.cbtransreprint.AutoSize = True
        Me.cbtransreprint.Location = New System.Drawing.Point(7, 50)
        Me.cbtransreprint.Name = "cbtransreprint"
        Me.cbtransreprint.Size = New System.Drawing.Size(130, 24)
        Me.cbtransreprint.TabIndex = 1
        Me.cbtransreprint.TabStop = False
        Me.cbtransreprint.Text = "Reprint Invoice"
        Me.cbtransreprint.UseVisualStyleBackColor = True
        '
        'cbtransadd
        '
        Me.cbtransadd.AutoSize = True
        Me.cbtransadd.Location = New System.Drawing.Point(7, 23)
        Me.cbtransadd.Name = "cbtransadd"
        Me.cbtransadd.Size = New System.Drawing.Size(146, 24)
        Me.cbtransadd.TabIndex = 0
        Me.cbtransadd.TabStop = False
        Me.cbtransadd.Text = "Tambah Transaksi"
        Me.cbtransadd.UseVisualStyleBackColor = True
        '
        'GBPayment
        '
        Me.GBPayment.Controls.Add(Me.cbpaymentcheck)
        Me.GBPayment.Location = New System.Drawing.Point(821, 206)
        Me.GBPayment.Name = "GBPayment"
        Me.GBPayment.Size = New System.Drawing.Size(159, 100)
        Me.GBPayment.TabIndex = 11
        Me.GBPayment.TabStop = False
        Me.GBPayment.Text = "Payment"
        '
        'cbpaymentcheck
        '
        Me.cbpaymentcheck.AutoSize = True
        Me.cbpaymentcheck.Location = New System.Drawing.Point(7, 23)
        Me.cbpaymentcheck.Name = "cbpaymentcheck"
        Me.cbpaymentcheck.Size = New System.Drawing.Size(115, 24)
        Me.cbpaymentcheck.TabIndex = 0
        Me.cbpaymentcheck.TabStop = False
        Me.cbpaymentcheck.Text = "Cek Payment"
        Me.cbpaymentcheck.UseVisualStyleBackColor = True
        '
        'GBStock
        '
        Me.GBStock.Controls.Add(Me.cbstockreprint)
        Me.GBStock.Controls.Add(Me.cbstockout)
        Me.GBStock.Controls.Add(Me.cbstockin)
        Me.GBStock.Controls.Add(Me.cbstockcheck)
        Me.GBStock.Location = New System.Drawing.Point(821, 312)
        Me.GBStock.Name = "GBStock"
        Me.GBStock.Size = New System.Drawing.Size(159, 150)
        Me.GBStock.TabIndex = 12
        Me.GBStock.TabStop = False
        Me.GBStock.Text = "Stock"
        '
        'cbstockreprint
        '
        Me.cbstockreprint.AutoSize = True
        Me.cbstockreprint.Location = New System.Drawing.Point(7, 103)
        Me.cbstockreprint.Name = "cbstockreprint"
        Me.cbstockreprint.Size = New System.Drawing.Size(79, 24)
        Me.cbstockreprint.TabIndex = 3
        Me.cbstockreprint.TabStop = False
        Me.cbstockreprint.Text = "Reprint"
        Me.cbstockreprint.UseVisualStyleBackColor = True
        '
        'cbstockout
        '
        Me.cbstockout.AutoSize = True
        Me.cbstockout.Location = New System.Drawing.Point(7, 77)
        Me.cbstockout.Name = "cbstockout"
        Me.cbstockout.Size = New System.Drawing.Size(100, 24)
        Me.cbstockout.TabIndex = 2
        Me.cbstockout.TabStop = False
        Me.cbstockout.Text = "Stock OUT"
        Me.cbstockout.UseVisualStyleBackColor = True
        '
        'cbstockin
        '
        Me.cbstockin.AutoSize = True
        Me.cbstockin.Location = New System.Drawing.Point(7, 51)
        Me.cbstockin.Name = "cbstockin"
        Me.cbstockin.Size = New System.Drawing.Size(86, 24)
        Me.cbstockin.TabIndex = 1
        Me.cbstockin.TabStop = False
        Me.cbstockin.Text = "Stock IN"
        Me.cbstockin.UseVisualStyleBackColor = True
        '
        'cbstockcheck
        '
        Me.cbstockcheck.AutoSize = True
        Me.cbstockcheck.Location = New System.Drawing.Point(7, 23)
        Me.cbstockcheck.Name = "cbstockcheck"
        Me.cbstockcheck.Size = New System.Drawing.Size(110, 24)
        Me.cbstockcheck.TabIndex = 0
        Me.cbstockcheck.TabStop = False
        Me.cbstockcheck.Text = "Check Stock"
        Me.cbstockcheck.UseVisualStyleBackColor = True
        '
        'GBBP
        '
        Me.GBBP.Controls.Add(Me.cbbpadjust)
        Me.GBBP.Controls.Add(Me.cbbpclaim)
        Me.GBBP.Location = New System.Drawing.Point(821, 466)
        Me.GBBP.Name = "GBBP"
        Me.GBBP.Size = New System.Drawing.Size(159, 100)
        Me.GBBP.TabIndex = 13
        Me.GBBP.TabStop = False
        Me.GBBP.Text = "Budget Promosi"
        '
        'cbbpadjust
        '
        Me.cbbpadjust.AutoSize = True
        Me.cbbpadjust.Location = New System.Drawing.Point(7, 51)
        Me.cbbpadjust.Name = "cbbpadjust"
        Me.cbbpadjust.Size = New System.Drawing.Size(94, 24)
        Me.cbbpadjust.TabIndex = 1
        Me.cbbpadjust.TabStop = False
        Me.cbbpadjust.Text = "BP Adjust"
        Me.cbbpadjust.UseVisualStyleBackColor = True
        '
        'cbbpclaim
        '
        Me.cbbpclaim.AutoSize = True
        Me.cbbpclaim.Location = New System.Drawing.Point(7, 23)
        Me.cbbpclaim.Name = "cbbpclaim"
        Me.cbbpclaim.Size = New System.Drawing.Size(90, 24)
        Me.cbbpclaim.TabIndex = 0
        Me.cbbpclaim.TabStop = False
        Me.cbbpclaim.Text = "BP Claim"
        Me.cbbpclaim.UseVisualStyleBackColor = True
        '
        'GBReport
        '
        Me.GBReport.Controls.Add(Me.cbrepperformance)
        Me.GBReport.Controls.Add(Me.cbrepbp)
        Me.GBReport.Controls.Add(Me.cbrepstock)
        Me.GBReport.Controls.Add(Me.cbreppiutang)
        Me.GBReport.Controls.Add(Me.cbreptransaksi)
        Me.GBReport.Controls.Add(Me.cbreporder)
        Me.GBReport.Controls.Add(Me.cbreppricelist)
        Me.GBReport.Controls.Add(Me.cbrepcustomer)
        Me.GBReport.Location = New System.Drawing.Point(1014, 206)
        Me.GBReport.Name = "GBReport"
        Me.GBReport.Size = New System.Drawing.Size(159, 360)
        Me.GBReport.TabIndex = 14
        Me.GBReport.TabStop = False
        Me.GBReport.Text = "Report"
        '
        'cbrepperformance
        '
        Me.cbrepperformance.AutoSize = True
        Me.cbrepperformance.Location = New System.Drawing.Point(6, 218)
        Me.cbrepperformance.Name = "cbrepperformance"
        Me.cbrepperformance.Size = New System.Drawing.Size(147, 24)
        Me.cbrepperformance.TabIndex = 7
        Me.cbrepperformance.TabStop = False
        Me.cbrepperformance.Text = "Rep. Performance"
        Me.cbrepperformance.UseVisualStyleBackColor = True
        '
        'cbrepbp
        '
        Me.cbrepbp.AutoSize = True
        Me.cbrepbp.Location = New System.Drawing.Point(7, 188)
        Me.cbrepbp.Name = "cbrepbp"
        Me.cbrepbp.Size = New System.Drawing.Size(84, 24)
        Me.cbrepbp.TabIndex = 6
        Me.cbrepbp.TabStop = False
        Me.cbrepbp.Text = "Rep. B.P"
        Me.cbrepbp.UseVisualStyleBackColor = True
        '
        'cbrepstock
        '
        Me.cbrepstock.AutoSize = True
        Me.cbrepstock.Location = New System.Drawing.Point(6, 159)
        Me.cbrepstock.Name = "cbrepstock"
        Me.cbrepstock.Size = New System.Drawing.Size(100, 24)
        Me.cbrepstock.TabIndex = 5
        Me.cbrepstock.TabStop = False
        Me.cbrepstock.Text = "Rep. Stock"
        Me.cbrepstock.UseVisualStyleBackColor = True
        '
        'cbreppiutang
        '
        Me.cbreppiutang.AutoSize = True
        Me.cbreppiutang.Location = New System.Drawing.Point(6, 131)
        Me.cbreppiutang.Name = "cbreppiutang"
        Me.cbreppiutang.Size = New System.Drawing.Size(114, 24)
        Me.cbreppiutang.TabIndex = 4
        Me.cbreppiutang.TabStop = False
        Me.cbreppiutang.Text = "Rep. Piutang"
        Me.cbreppiutang.UseVisualStyleBackColor = True
        '
        'cbreptransaksi
        '
        Me.cbreptransaksi.AutoSize = True
        Me.cbreptransaksi.Location = New System.Drawing.Point(6, 104)
        Me.cbreptransaksi.Name = "cbreptransaksi"
        Me.cbreptransaksi.Size = New System.Drawing.Size(123, 24)
        Me.cbreptransaksi.TabIndex = 3
        Me.cbreptransaksi.TabStop = False
        Me.cbreptransaksi.Text = "Rep. Transaksi"
        Me.cbreptransaksi.UseVisualStyleBackColor = True
        '
        'cbreporder
        '
        Me.cbreporder.AutoSize = True
        Me.cbreporder.Location = New System.Drawing.Point(7, 77)
        Me.cbreporder.Name = "cbreporder"
        Me.cbreporder.Size = New System.Drawing.Size(102, 24)
        Me.cbreporder.TabIndex = 2
        Me.cbreporder.TabStop = False
        Me.cbreporder.Text = "Rep. Order"
        Me.cbreporder.UseVisualStyleBackColor = True
        '
        'cbreppricelist
        '
        Me.cbreppricelist.AutoSize = True
        Me.cbreppricelist.Location = New System.Drawing.Point(7, 51)
        Me.cbreppricelist.Name = "cbreppricelist"
        Me.cbreppricelist.Size = New System.Drawing.Size(115, 24)
        Me.cbreppricelist.TabIndex = 1
        Me.cbreppricelist.TabStop = False
        Me.cbreppricelist.Text = "Rep. Pricelist"
        Me.cbreppricelist.UseVisualStyleBackColor = True
        '
        'cbrepcustomer
        '
        Me.cbrepcustomer.AutoSize = True
        Me.cbrepcustomer.Location = New System.Drawing.Point(7, 23)
        Me.cbrepcustomer.Name = "cbrepcustomer"
        Me.cbrepcustomer.Size = New System.Drawing.Size(127, 24)
        Me.cbrepcustomer.TabIndex = 0
        Me.cbrepcustomer.TabStop = False
        Me.cbrepcustomer.Text = "Rep. Customer"
        Me.cbrepcustomer.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbcusttype)
        Me.GroupBox1.Location = New System.Drawing.Point(1014, 466)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(159, 100)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipe Admin"
        '
        'cbcusttype
        '
        Me.cbcusttype.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcusttype.FormattingEnabled = True
        Me.cbcusttype.Location = New System.Drawing.Point(7, 26)
        Me.cbcusttype.Name = "cbcusttype"
        Me.cbcusttype.Size = New System.Drawing.Size(146, 28)
        Me.cbcusttype.TabIndex = 18
        '
        'cbcustomereditcode
        '
        Me.cbcustomereditcode.AutoSize = True
        Me.cbcustomereditcode.Location = New System.Drawing.Point(7, 115)
        Me.cbcustomereditcode.Name = "cbcustomereditcode"
        Me.cbcustomereditcode.Size = New System.Drawing.Size(163, 24)
        Me.cbcustomereditcode.TabIndex = 3
        Me.cbcustomereditcode.TabStop = False
        Me.cbcustomereditcode.Text = "Edit Kode Customer"
        Me.cbcustomereditcode.UseVisualStyleBackColor = True
        '
        'FXUserManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1413, 827)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GBReport)
        Me.Controls.Add(Me.GBStock)
        Me.Controls.Add(Me.GBBP)
        Me.Controls.Add(Me.GBProduct)
        Me.Controls.Add(Me.GBPayment)
        Me.Controls.Add(Me.GBTransaksi)
        Me.Controls.Add(Me.GBOrder)
        Me.Controls.Add(Me.GBPricelist)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.tbsearch)
        Me.Controls.Add(Me.GBCustomer)
        Me.Controls.Add(Me.BtnResetPWD)
        Me.Controls.Add(Me.tbedit)
        Me.Controls.Add(Me.lbedit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnAdd)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FXUserManage"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FXMasterRegion"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.BtnEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnResetPWD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBCustomer.ResumeLayout(False)
        Me.GBCustomer.PerformLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBProduct.ResumeLayout(False)
        Me.GBProduct.PerformLayout()
        Me.GBPricelist.ResumeLayout(False)
        Me.GBPricelist.PerformLayout()
        Me.GBOrder.ResumeLayout(False)
        Me.GBOrder.PerformLayout()
        Me.GBTransaksi.ResumeLayout(False)
        Me.GBTransaksi.PerformLayout()
        Me.GBPayment.ResumeLayout(False)
        Me.GBPayment.PerformLayout()
        Me.GBStock.ResumeLayout(False)
        Me.GBStock.PerformLayout()
        Me.GBBP.ResumeLayout(False)
        Me.GBBP.PerformLayout()
        Me.GBReport.ResumeLayout(False)
        Me.GBReport.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbnama As System.Windows.Forms.TextBox
    Friend WithEvents BtnEdit As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbpwd As System.Windows.Forms.TextBox
    Friend WithEvents lbedit As System.Windows.Forms.Label
    Friend WithEvents tbedit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbfirstname As System.Windows.Forms.TextBox
    Friend WithEvents BtnResetPWD As Telerik.WinControls.UI.RadButton
    Friend WithEvents GBCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents tbsearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents cbcustomerlinktopos As System.Windows.Forms.CheckBox
    Friend WithEvents cbcustomermaster As System.Windows.Forms.CheckBox
    Friend WithEvents cbcustomertype As System.Windows.Forms.CheckBox
    Friend WithEvents GBProduct As System.Windows.Forms.GroupBox
    Friend WithEvents cbproductsetmaster As System.Windows.Forms.CheckBox
    Friend WithEvents cbproductmaster As System.Windows.Forms.CheckBox
    Friend WithEvents GBPricelist As System.Windows.Forms.GroupBox
    Friend WithEvents cbpricelistsetprice As System.Windows.Forms.CheckBox
    Friend WithEvents cbpricelistmaster As System.Windows.Forms.CheckBox
    Friend WithEvents GBOrder As System.Windows.Forms.GroupBox
    Friend WithEvents cbordertakeorder As System.Windows.Forms.CheckBox
    Friend WithEvents cborderedit As System.Windows.Forms.CheckBox
    Friend WithEvents cborderadd As System.Windows.Forms.CheckBox
    Friend WithEvents cborderapproval As System.Windows.Forms.CheckBox
    Friend WithEvents cbordersend As System.Windows.Forms.CheckBox
    Friend WithEvents GBTransaksi As System.Windows.Forms.GroupBox
    Friend WithEvents cbtransreprint As System.Windows.Forms.CheckBox
    Friend WithEvents cbtransadd As System.Windows.Forms.CheckBox
    Friend WithEvents GBPayment As System.Windows.Forms.GroupBox
    Friend WithEvents cbpaymentcheck As System.Windows.Forms.CheckBox
    Friend WithEvents GBStock As System.Windows.Forms.GroupBox
    Friend WithEvents cbstockcheck As System.Windows.Forms.CheckBox
    Friend WithEvents cbstockout As System.Windows.Forms.CheckBox
    Friend WithEvents cbstockin As System.Windows.Forms.CheckBox
    Friend WithEvents GBBP As System.Windows.Forms.GroupBox
    Friend WithEvents cbbpclaim As System.Windows.Forms.CheckBox
    Friend WithEvents GBReport As System.Windows.Forms.GroupBox
    Friend WithEvents cbreporder As System.Windows.Forms.CheckBox
    Friend WithEvents cbreppricelist As System.Windows.Forms.CheckBox
    Friend WithEvents cbrepcustomer As System.Windows.Forms.CheckBox
    Friend WithEvents cbreptransaksi As System.Windows.Forms.CheckBox
    Friend WithEvents cbreppiutang As System.Windows.Forms.CheckBox
    Friend WithEvents cbrepbp As System.Windows.Forms.CheckBox
    Friend WithEvents cbrepstock As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbcusttype As System.Windows.Forms.ComboBox
    Friend WithEvents cbbpadjust As System.Windows.Forms.CheckBox
    Friend WithEvents cbordertakeordercancel As System.Windows.Forms.CheckBox
    Friend WithEvents cbrepperformance As System.Windows.Forms.CheckBox
    Friend WithEvents cbtransaddmultiple As System.Windows.Forms.CheckBox
    Friend WithEvents cbstockreprint As System.Windows.Forms.CheckBox
    Friend WithEvents cbcustomereditcode As System.Windows.Forms.CheckBox
End Class
