<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOrderAdd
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
        Me.GBPriceList = New System.Windows.Forms.GroupBox()
        Me.tbpaymenttype = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbcustpricelist = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbcusttype = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbcustname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.BtnLoad05 = New System.Windows.Forms.Button()
        Me.BtnSave05 = New System.Windows.Forms.Button()
        Me.BtnLoad04 = New System.Windows.Forms.Button()
        Me.BtnSave04 = New System.Windows.Forms.Button()
        Me.BtnLoad03 = New System.Windows.Forms.Button()
        Me.BtnSave03 = New System.Windows.Forms.Button()
        Me.BtnLoad02 = New System.Windows.Forms.Button()
        Me.BtnSave02 = New System.Windows.Forms.Button()
        Me.BtnLoad01 = New System.Windows.Forms.Button()
        Me.lbpricelist = New System.Windows.Forms.Label()
        Me.BtnSave01 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbtotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbppn = New System.Windows.Forms.TextBox()
        Me.lbppn = New System.Windows.Forms.Label()
        Me.tbsubtotal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbremarks = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTP1A = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBPriceList.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.DGV1.Location = New System.Drawing.Point(18, 49)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowTemplate.Height = 24
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(640, 355)
        Me.DGV1.TabIndex = 0
        '
        'GBPriceList
        '
        Me.GBPriceList.Controls.Add(Me.tbpaymenttype)
        Me.GBPriceList.Controls.Add(Me.Label6)
        Me.GBPriceList.Controls.Add(Me.tbcustpricelist)
        Me.GBPriceList.Controls.Add(Me.Label5)
        Me.GBPriceList.Controls.Add(Me.tbcusttype)
        Me.GBPriceList.Controls.Add(Me.Label2)
        Me.GBPriceList.Controls.Add(Me.tbcustname)
        Me.GBPriceList.Controls.Add(Me.Label1)
        Me.GBPriceList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBPriceList.Location = New System.Drawing.Point(37, 104)
        Me.GBPriceList.Name = "GBPriceList"
        Me.GBPriceList.Size = New System.Drawing.Size(306, 153)
        Me.GBPriceList.TabIndex = 3
        Me.GBPriceList.TabStop = False
        Me.GBPriceList.Text = "CUSTOMER"
        '
        'tbpaymenttype
        '
        Me.tbpaymenttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbpaymenttype.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbpaymenttype.Location = New System.Drawing.Point(144, 117)
        Me.tbpaymenttype.MaxLength = 45
        Me.tbpaymenttype.Name = "tbpaymenttype"
        Me.tbpaymenttype.ReadOnly = True
        Me.tbpaymenttype.Size = New System.Drawing.Size(146, 21)
        Me.tbpaymenttype.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(38, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Metode Bayar"
        '
        'tbcustpricelist
        '
        Me.tbcustpricelist.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcustpricelist.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcustpricelist.Location = New System.Drawing.Point(102, 86)
        Me.tbcustpricelist.MaxLength = 45
        Me.tbcustpricelist.Name = "tbcustpricelist"
        Me.tbcustpricelist.ReadOnly = True
        Me.tbcustpricelist.Size = New System.Drawing.Size(188, 21)
        Me.tbcustpricelist.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(38, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Type"
        '
        'tbcusttype
        '
        Me.tbcusttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcusttype.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcusttype.Location = New System.Drawing.Point(102, 55)
        Me.tbcusttype.MaxLength = 45
        Me.tbcusttype.Name = "tbcusttype"
        Me.tbcusttype.ReadOnly = True
        Me.tbcusttype.Size = New System.Drawing.Size(188, 21)
        Me.tbcusttype.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nama"
        '
        'tbcustname
        '
        Me.tbcustname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcustname.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcustname.Location = New System.Drawing.Point(102, 26)
        Me.tbcustname.MaxLength = 45
        Me.tbcustname.Name = "tbcustname"
        Me.tbcustname.ReadOnly = True
        Me.tbcustname.Size = New System.Drawing.Size(188, 21)
        Me.tbcustname.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(38, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Pricelist"
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.BtnLoad05)
        Me.GB1.Controls.Add(Me.BtnSave05)
        Me.GB1.Controls.Add(Me.BtnLoad04)
        Me.GB1.Controls.Add(Me.BtnSave04)
        Me.GB1.Controls.Add(Me.BtnLoad03)
        Me.GB1.Controls.Add(Me.BtnSave03)
        Me.GB1.Controls.Add(Me.BtnLoad02)
        Me.GB1.Controls.Add(Me.BtnSave02)
        Me.GB1.Controls.Add(Me.BtnLoad01)
        Me.GB1.Controls.Add(Me.lbpricelist)
        Me.GB1.Controls.Add(Me.BtnSave01)
        Me.GB1.Controls.Add(Me.DGV1)
        Me.GB1.Location = New System.Drawing.Point(358, 55)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(675, 476)
        Me.GB1.TabIndex = 9
        Me.GB1.TabStop = False
        Me.GB1.Text = "Product"
        '
        'BtnLoad05
        '
        Me.BtnLoad05.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLoad05.Location = New System.Drawing.Point(198, 443)
        Me.BtnLoad05.Name = "BtnLoad05"
        Me.BtnLoad05.Size = New System.Drawing.Size(43, 32)
        Me.BtnLoad05.TabIndex = 19
        Me.BtnLoad05.Text = "L5"
        Me.BtnLoad05.UseVisualStyleBackColor = True
        '
        'BtnSave05
        '
        Me.BtnSave05.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave05.Location = New System.Drawing.Point(198, 410)
        Me.BtnSave05.Name = "BtnSave05"
        Me.BtnSave05.Size = New System.Drawing.Size(43, 32)
        Me.BtnSave05.TabIndex = 18
        Me.BtnSave05.Text = "S5"
        Me.BtnSave05.UseVisualStyleBackColor = True
        '
        'BtnLoad04
        '
        Me.BtnLoad04.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLoad04.Location = New System.Drawing.Point(154, 443)
        Me.BtnLoad04.Name = "BtnLoad04"
        Me.BtnLoad04.Size = New System.Drawing.Size(43, 32)
        Me.BtnLoad04.TabIndex = 17
        Me.BtnLoad04.Text = "L4"
        Me.BtnLoad04.UseVisualStyleBackColor = True
        '
        'BtnSave04
        '
        Me.BtnSave04.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave04.Location = New System.Drawing.Point(154, 410)
        Me.BtnSave04.Name = "BtnSave04"
        Me.BtnSave04.Size = New System.Drawing.Size(43, 32)
        Me.BtnSave04.TabIndex = 16
        Me.BtnSave04.Text = "S4"
        Me.BtnSave04.UseVisualStyleBackColor = True
        '
        'BtnLoad03
        '
        Me.BtnLoad03.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLoad03.Location = New System.Drawing.Point(110, 443)
        Me.BtnLoad03.Name = "BtnLoad03"
        Me.BtnLoad03.Size = New System.Drawing.Size(41, 32)
        Me.BtnLoad03.TabIndex = 15
        Me.BtnLoad03.Text = "L3"
        Me.BtnLoad03.UseVisualStyleBackColor = True
        '
        'BtnSave03
        '
        Me.BtnSave03.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave03.Location = New System.Drawing.Point(109, 410)
        Me.BtnSave03.Name = "BtnSave03"
        Me.BtnSave03.Size = New System.Drawing.Size(43, 32)
        Me.BtnSave03.TabIndex = 14
        Me.BtnSave03.Text = "S3"
        Me.BtnSave03.UseVisualStyleBackColor = True
        '
        'BtnLoad02
        '
        Me.BtnLoad02.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLoad02.Location = New System.Drawing.Point(65, 443)
        Me.BtnLoad02.Name = "BtnLoad02"
        Me.BtnLoad02.Size = New System.Drawing.Size(41, 32)
        Me.BtnLoad02.TabIndex = 13
        Me.BtnLoad02.Text = "L2"
        Me.BtnLoad02.UseVisualStyleBackColor = True
        '
        'BtnSave02
        '
        Me.BtnSave02.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave02.Location = New System.Drawing.Point(64, 410)
        Me.BtnSave02.Name = "BtnSave02"
        Me.BtnSave02.Size = New System.Drawing.Size(43, 32)
        Me.BtnSave02.TabIndex = 12
        Me.BtnSave02.Text = "S2"
        Me.BtnSave02.UseVisualStyleBackColor = True
        '
        'BtnLoad01
        '
        Me.BtnLoad01.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLoad01.Location = New System.Drawing.Point(21, 443)
        Me.BtnLoad01.Name = "BtnLoad01"
        Me.BtnLoad01.Size = New System.Drawing.Size(41, 32)
        Me.BtnLoad01.TabIndex = 11
        Me.BtnLoad01.Text = "L1"
        Me.BtnLoad01.UseVisualStyleBackColor = True
        '
        'lbpricelist
        '
        Me.lbpricelist.AutoSize = True
        Me.lbpricelist.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbpricelist.Location = New System.Drawing.Point(17, 23)
        Me.lbpricelist.Name = "lbpricelist"
        Me.lbpricelist.Size = New System.Drawing.Size(15, 19)
        Me.lbpricelist.TabIndex = 10
        Me.lbpricelist.Text = "-"
        '
        'BtnSave01
        '
        Me.BtnSave01.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave01.Location = New System.Drawing.Point(19, 410)
        Me.BtnSave01.Name = "BtnSave01"
        Me.BtnSave01.Size = New System.Drawing.Size(43, 32)
        Me.BtnSave01.TabIndex = 10
        Me.BtnSave01.Text = "S1"
        Me.BtnSave01.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(37, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "CUSTOMER"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(37, 473)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(306, 32)
        Me.BtnAdd.TabIndex = 7
        Me.BtnAdd.Text = "TAMBAH"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbtotal)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.tbppn)
        Me.GroupBox3.Controls.Add(Me.lbppn)
        Me.GroupBox3.Controls.Add(Me.tbsubtotal)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(37, 263)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(306, 123)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SUMMARY"
        '
        'tbtotal
        '
        Me.tbtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbtotal.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbtotal.Location = New System.Drawing.Point(144, 86)
        Me.tbtotal.MaxLength = 45
        Me.tbtotal.Name = "tbtotal"
        Me.tbtotal.ReadOnly = True
        Me.tbtotal.Size = New System.Drawing.Size(146, 21)
        Me.tbtotal.TabIndex = 7
        Me.tbtotal.Text = "0"
        Me.tbtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(38, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Total"
        '
        'tbppn
        '
        Me.tbppn.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbppn.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbppn.Location = New System.Drawing.Point(144, 55)
        Me.tbppn.MaxLength = 45
        Me.tbppn.Name = "tbppn"
        Me.tbppn.ReadOnly = True
        Me.tbppn.Size = New System.Drawing.Size(146, 21)
        Me.tbppn.TabIndex = 5
        Me.tbppn.Text = "0"
        Me.tbppn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbppn
        '
        Me.lbppn.AutoSize = True
        Me.lbppn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbppn.Location = New System.Drawing.Point(38, 56)
        Me.lbppn.Name = "lbppn"
        Me.lbppn.Size = New System.Drawing.Size(55, 15)
        Me.lbppn.TabIndex = 4
        Me.lbppn.Text = "PPN 11%"
        '
        'tbsubtotal
        '
        Me.tbsubtotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsubtotal.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsubtotal.Location = New System.Drawing.Point(144, 24)
        Me.tbsubtotal.MaxLength = 45
        Me.tbsubtotal.Name = "tbsubtotal"
        Me.tbsubtotal.ReadOnly = True
        Me.tbsubtotal.Size = New System.Drawing.Size(146, 21)
        Me.tbsubtotal.TabIndex = 1
        Me.tbsubtotal.Text = "0"
        Me.tbsubtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(38, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Subtotal"
        '
        'tbremarks
        '
        Me.tbremarks.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbremarks.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbremarks.Location = New System.Drawing.Point(139, 392)
        Me.tbremarks.MaxLength = 45
        Me.tbremarks.Multiline = True
        Me.tbremarks.Name = "tbremarks"
        Me.tbremarks.Size = New System.Drawing.Size(188, 65)
        Me.tbremarks.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(43, 393)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "KETERANGAN"
        '
        'DTP1A
        '
        Me.DTP1A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1A.CustomFormat = "dd / MM /yyyy"
        Me.DTP1A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1A.Location = New System.Drawing.Point(139, 66)
        Me.DTP1A.Name = "DTP1A"
        Me.DTP1A.Size = New System.Drawing.Size(188, 23)
        Me.DTP1A.TabIndex = 2
        Me.DTP1A.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(43, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "TANGGAL"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(358, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(192, 32)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "+ PRODUCT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FOrderAdd
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1281, 656)
        Me.Controls.Add(Me.tbremarks)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DTP1A)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GBPriceList)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOrderAdd"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPriceList.ResumeLayout(False)
        Me.GBPriceList.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GBPriceList As System.Windows.Forms.GroupBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbcustname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbcusttype As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbcustpricelist As System.Windows.Forms.TextBox
    Friend WithEvents tbpaymenttype As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbsubtotal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbppn As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbppn As System.Windows.Forms.TextBox
    Friend WithEvents tbtotal As System.Windows.Forms.TextBox
    Friend WithEvents tbremarks As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTP1A As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbpricelist As System.Windows.Forms.Label
    Friend WithEvents BtnSave01 As System.Windows.Forms.Button
    Friend WithEvents BtnLoad01 As System.Windows.Forms.Button
    Friend WithEvents BtnLoad05 As System.Windows.Forms.Button
    Friend WithEvents BtnSave05 As System.Windows.Forms.Button
    Friend WithEvents BtnLoad04 As System.Windows.Forms.Button
    Friend WithEvents BtnSave04 As System.Windows.Forms.Button
    Friend WithEvents BtnLoad03 As System.Windows.Forms.Button
    Friend WithEvents BtnSave03 As System.Windows.Forms.Button
    Friend WithEvents BtnLoad02 As System.Windows.Forms.Button
    Friend WithEvents BtnSave02 As System.Windows.Forms.Button
End Class
