<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCustomerType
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
        Me.tbcusttype = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbpricelist = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbpaymenttype = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbplafon = New System.Windows.Forms.TextBox()
        Me.BtnAdd = New Telerik.WinControls.UI.RadButton()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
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
        Me.DGV1.Size = New System.Drawing.Size(480, 561)
        Me.DGV1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbcusttype)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbpricelist)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cbpaymenttype)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbplafon)
        Me.GroupBox1.Location = New System.Drawing.Point(505, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 185)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.Text = "Tambah Data"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TIPE"
        '
        'tbcusttype
        '
        Me.tbcusttype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbcusttype.Location = New System.Drawing.Point(146, 28)
        Me.tbcusttype.Name = "tbcusttype"
        Me.tbcusttype.Size = New System.Drawing.Size(220, 27)
        Me.tbcusttype.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "PRICELIST"
        '
        'cbpricelist
        '
        Me.cbpricelist.Location = New System.Drawing.Point(146, 63)
        Me.cbpricelist.Name = "cbpricelist"
        Me.cbpricelist.Size = New System.Drawing.Size(220, 28)
        Me.cbpricelist.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "PEMBAYARAN"
        '
        'cbpaymenttype
        '
        Me.cbpaymenttype.Items.AddRange(New Object() {"CASH", "CREDIT"})
        Me.cbpaymenttype.Location = New System.Drawing.Point(146, 99)
        Me.cbpaymenttype.Name = "cbpaymenttype"
        Me.cbpaymenttype.Size = New System.Drawing.Size(220, 28)
        Me.cbpaymenttype.TabIndex = 5
        Me.cbpaymenttype.Text = "CASH"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "PLAFON"
        '
        'tbplafon
        '
        Me.tbplafon.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbplafon.Location = New System.Drawing.Point(146, 135)
        Me.tbplafon.Name = "tbplafon"
        Me.tbplafon.Size = New System.Drawing.Size(220, 27)
        Me.tbplafon.TabIndex = 7
        Me.tbplafon.Text = "0"
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Navy
        Me.BtnAdd.Location = New System.Drawing.Point(800, 222)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(105, 28)
        Me.BtnAdd.TabIndex = 4
        Me.BtnAdd.Text = "TAMBAH"
        '
        'FCustomerType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1413, 827)
        Me.Controls.Add(Me.tbsearch)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BtnAdd)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FCustomerType"
        Me.Text = "CUSTOMER - TIPE"
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BtnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbsearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbcusttype As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbpricelist As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbpaymenttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbplafon As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As Telerik.WinControls.UI.RadButton
End Class
