<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPricelistSetPrice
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
        Me.tbsearch = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GBPriceList = New System.Windows.Forms.GroupBox()
        Me.BtnSetPricelist = New System.Windows.Forms.Button()
        Me.cbpricelist = New System.Windows.Forms.ComboBox()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.tbproddiscn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbtotalbp = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnUnset = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbprodpl = New System.Windows.Forms.Label()
        Me.lbprodname = New System.Windows.Forms.Label()
        Me.tbproddiscp = New System.Windows.Forms.TextBox()
        Me.tbproddefprice = New System.Windows.Forms.TextBox()
        Me.lbplname = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.lbpricelist = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbmultiplier = New System.Windows.Forms.TextBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBPriceList.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OFD1
        '
        Me.OFD1.FileName = "OpenFileDialog1"
        '
        'tbsearch
        '
        Me.tbsearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearch.Location = New System.Drawing.Point(524, 91)
        Me.tbsearch.MaxLength = 45
        Me.tbsearch.Name = "tbsearch"
        Me.tbsearch.Size = New System.Drawing.Size(160, 27)
        Me.tbsearch.TabIndex = 2
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(37, 121)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowTemplate.Height = 24
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(676, 488)
        Me.DGV1.TabIndex = 4
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(49, 263)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(178, 32)
        Me.BtnAdd.TabIndex = 12
        Me.BtnAdd.Text = "SET HARGA"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'GBPriceList
        '
        Me.GBPriceList.Controls.Add(Me.BtnSetPricelist)
        Me.GBPriceList.Controls.Add(Me.cbpricelist)
        Me.GBPriceList.Location = New System.Drawing.Point(37, 12)
        Me.GBPriceList.Name = "GBPriceList"
        Me.GBPriceList.Size = New System.Drawing.Size(586, 73)
        Me.GBPriceList.TabIndex = 0
        Me.GBPriceList.TabStop = False
        Me.GBPriceList.Text = "Pricelist"
        '
        'BtnSetPricelist
        '
        Me.BtnSetPricelist.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSetPricelist.Location = New System.Drawing.Point(229, 24)
        Me.BtnSetPricelist.Name = "BtnSetPricelist"
        Me.BtnSetPricelist.Size = New System.Drawing.Size(71, 28)
        Me.BtnSetPricelist.TabIndex = 1
        Me.BtnSetPricelist.Text = "Set"
        Me.BtnSetPricelist.UseVisualStyleBackColor = True
        '
        'cbpricelist
        '
        Me.cbpricelist.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbpricelist.FormattingEnabled = True
        Me.cbpricelist.Location = New System.Drawing.Point(15, 26)
        Me.cbpricelist.Name = "cbpricelist"
        Me.cbpricelist.Size = New System.Drawing.Size(212, 28)
        Me.cbpricelist.TabIndex = 0
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.tbmultiplier)
        Me.GB1.Controls.Add(Me.Label6)
        Me.GB1.Controls.Add(Me.tbproddiscn)
        Me.GB1.Controls.Add(Me.Label5)
        Me.GB1.Controls.Add(Me.tbtotalbp)
        Me.GB1.Controls.Add(Me.Label2)
        Me.GB1.Controls.Add(Me.BtnUnset)
        Me.GB1.Controls.Add(Me.Label1)
        Me.GB1.Controls.Add(Me.Label4)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.lbprodpl)
        Me.GB1.Controls.Add(Me.lbprodname)
        Me.GB1.Controls.Add(Me.tbproddiscp)
        Me.GB1.Controls.Add(Me.tbproddefprice)
        Me.GB1.Controls.Add(Me.BtnAdd)
        Me.GB1.Location = New System.Drawing.Point(719, 121)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(246, 375)
        Me.GB1.TabIndex = 5
        Me.GB1.TabStop = False
        Me.GB1.Text = "Product"
        '
        'tbproddiscn
        '
        Me.tbproddiscn.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbproddiscn.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbproddiscn.Location = New System.Drawing.Point(74, 157)
        Me.tbproddiscn.MaxLength = 45
        Me.tbproddiscn.Name = "tbproddiscn"
        Me.tbproddiscn.Size = New System.Drawing.Size(153, 27)
        Me.tbproddiscn.TabIndex = 7
        Me.tbproddiscn.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Disc (Rp)"
        '
        'tbtotalbp
        '
        Me.tbtotalbp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbtotalbp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbtotalbp.Location = New System.Drawing.Point(123, 188)
        Me.tbtotalbp.MaxLength = 45
        Me.tbtotalbp.Name = "tbtotalbp"
        Me.tbtotalbp.Size = New System.Drawing.Size(104, 27)
        Me.tbtotalbp.TabIndex = 9
        Me.tbtotalbp.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 191)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "BP Didapat (%)"
        '
        'BtnUnset
        '
        Me.BtnUnset.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUnset.Location = New System.Drawing.Point(49, 301)
        Me.BtnUnset.Name = "BtnUnset"
        Me.BtnUnset.Size = New System.Drawing.Size(178, 32)
        Me.BtnUnset.TabIndex = 13
        Me.BtnUnset.Text = "UNSET PRODUCT"
        Me.BtnUnset.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(7, 341)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 23)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "HARGA DIINPUT EXCL PPN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Disc (%)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Harga"
        '
        'lbprodpl
        '
        Me.lbprodpl.AutoSize = True
        Me.lbprodpl.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbprodpl.Location = New System.Drawing.Point(6, 22)
        Me.lbprodpl.Name = "lbprodpl"
        Me.lbprodpl.Size = New System.Drawing.Size(15, 20)
        Me.lbprodpl.TabIndex = 0
        Me.lbprodpl.Text = "-"
        '
        'lbprodname
        '
        Me.lbprodname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbprodname.Location = New System.Drawing.Point(6, 45)
        Me.lbprodname.Name = "lbprodname"
        Me.lbprodname.Size = New System.Drawing.Size(270, 42)
        Me.lbprodname.TabIndex = 1
        Me.lbprodname.Text = "-"
        '
        'tbproddiscp
        '
        Me.tbproddiscp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbproddiscp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbproddiscp.Location = New System.Drawing.Point(74, 123)
        Me.tbproddiscp.MaxLength = 45
        Me.tbproddiscp.Name = "tbproddiscp"
        Me.tbproddiscp.Size = New System.Drawing.Size(153, 27)
        Me.tbproddiscp.TabIndex = 5
        Me.tbproddiscp.Text = "0"
        '
        'tbproddefprice
        '
        Me.tbproddefprice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbproddefprice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbproddefprice.Location = New System.Drawing.Point(74, 90)
        Me.tbproddefprice.MaxLength = 45
        Me.tbproddefprice.Name = "tbproddefprice"
        Me.tbproddefprice.Size = New System.Drawing.Size(153, 27)
        Me.tbproddefprice.TabIndex = 3
        Me.tbproddefprice.Text = "0"
        '
        'lbplname
        '
        Me.lbplname.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbplname.Location = New System.Drawing.Point(31, 130)
        Me.lbplname.Name = "lbplname"
        Me.lbplname.Size = New System.Drawing.Size(333, 34)
        Me.lbplname.TabIndex = 1
        Me.lbplname.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'BtnSearch
        '
        Me.BtnSearch.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.Image = My.Resources.Resources.search_white_16
        Me.BtnSearch.Location = New System.Drawing.Point(686, 91)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(30, 28)
        Me.BtnSearch.TabIndex = 3
        Me.BtnSearch.UseVisualStyleBackColor = True
        '
        'lbpricelist
        '
        Me.lbpricelist.AutoSize = True
        Me.lbpricelist.Font = New System.Drawing.Font("Segoe UI Semibold", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbpricelist.Location = New System.Drawing.Point(37, 99)
        Me.lbpricelist.Name = "lbpricelist"
        Me.lbpricelist.Size = New System.Drawing.Size(17, 23)
        Me.lbpricelist.TabIndex = 9
        Me.lbpricelist.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Kelipatan"
        '
        'tbmultiplier
        '
        Me.tbmultiplier.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbmultiplier.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbmultiplier.Location = New System.Drawing.Point(123, 220)
        Me.tbmultiplier.MaxLength = 45
        Me.tbmultiplier.Name = "tbmultiplier"
        Me.tbmultiplier.Size = New System.Drawing.Size(104, 27)
        Me.tbmultiplier.TabIndex = 11
        Me.tbmultiplier.Text = "1"
        '
        'FPricelistSetPrice
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1135, 656)
        Me.Controls.Add(Me.lbpricelist)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.lbplname)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.BtnSearch)
        Me.Controls.Add(Me.GBPriceList)
        Me.Controls.Add(Me.tbsearch)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FPricelistSetPrice"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPriceList.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbsearch As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GBPriceList As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSetPricelist As System.Windows.Forms.Button
    Friend WithEvents cbpricelist As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbproddefprice As System.Windows.Forms.TextBox
    Friend WithEvents tbproddiscp As System.Windows.Forms.TextBox
    Friend WithEvents lbprodpl As System.Windows.Forms.Label
    Friend WithEvents lbprodname As System.Windows.Forms.Label
    Friend WithEvents lbplname As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnUnset As System.Windows.Forms.Button
    Friend WithEvents lbpricelist As System.Windows.Forms.Label
    Friend WithEvents tbtotalbp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbproddiscn As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbmultiplier As System.Windows.Forms.TextBox
End Class
