<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPromotionalBudget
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
        Me.BtnCustomer = New Telerik.WinControls.UI.RadButton()
        Me.tbcustname = New System.Windows.Forms.TextBox()
        Me.tbcusttype = New System.Windows.Forms.TextBox()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbearned = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbclaimed = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbadjusted = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbbalance = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbcategory = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbamount = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbremarks = New System.Windows.Forms.TextBox()
        Me.BtnClaim = New Telerik.WinControls.UI.RadButton()
        Me.BtnAdjust = New Telerik.WinControls.UI.RadButton()
        CType(Me.BtnCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnClaim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCustomer
        '
        Me.BtnCustomer.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCustomer.ForeColor = System.Drawing.Color.Navy
        Me.BtnCustomer.Location = New System.Drawing.Point(13, 20)
        Me.BtnCustomer.Name = "BtnCustomer"
        Me.BtnCustomer.Size = New System.Drawing.Size(120, 28)
        Me.BtnCustomer.TabIndex = 0
        Me.BtnCustomer.Text = "CUSTOMER"
        '
        'tbcustname
        '
        Me.tbcustname.Location = New System.Drawing.Point(141, 21)
        Me.tbcustname.Name = "tbcustname"
        Me.tbcustname.ReadOnly = True
        Me.tbcustname.Size = New System.Drawing.Size(300, 27)
        Me.tbcustname.TabIndex = 1
        Me.tbcustname.TabStop = False
        '
        'tbcusttype
        '
        Me.tbcusttype.Location = New System.Drawing.Point(449, 21)
        Me.tbcusttype.Name = "tbcusttype"
        Me.tbcusttype.ReadOnly = True
        Me.tbcusttype.Size = New System.Drawing.Size(150, 27)
        Me.tbcusttype.TabIndex = 2
        Me.tbcusttype.TabStop = False
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV1.Location = New System.Drawing.Point(13, 58)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(586, 300)
        Me.DGV1.TabIndex = 3
        Me.DGV1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 368)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "BUDGET"
        '
        'tbearned
        '
        Me.tbearned.Location = New System.Drawing.Point(13, 392)
        Me.tbearned.Name = "tbearned"
        Me.tbearned.ReadOnly = True
        Me.tbearned.Size = New System.Drawing.Size(140, 27)
        Me.tbearned.TabIndex = 4
        Me.tbearned.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 368)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "CLAIM"
        '
        'tbclaimed
        '
        Me.tbclaimed.Location = New System.Drawing.Point(161, 392)
        Me.tbclaimed.Name = "tbclaimed"
        Me.tbclaimed.ReadOnly = True
        Me.tbclaimed.Size = New System.Drawing.Size(140, 27)
        Me.tbclaimed.TabIndex = 5
        Me.tbclaimed.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(309, 368)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "ADJUST"
        '
        'tbadjusted
        '
        Me.tbadjusted.Location = New System.Drawing.Point(309, 392)
        Me.tbadjusted.Name = "tbadjusted"
        Me.tbadjusted.ReadOnly = True
        Me.tbadjusted.Size = New System.Drawing.Size(140, 27)
        Me.tbadjusted.TabIndex = 6
        Me.tbadjusted.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(457, 368)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "SISA"
        '
        'tbbalance
        '
        Me.tbbalance.Location = New System.Drawing.Point(457, 392)
        Me.tbbalance.Name = "tbbalance"
        Me.tbbalance.ReadOnly = True
        Me.tbbalance.Size = New System.Drawing.Size(140, 27)
        Me.tbbalance.TabIndex = 7
        Me.tbbalance.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cbcategory)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tbamount)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tbremarks)
        Me.GroupBox1.Controls.Add(Me.BtnClaim)
        Me.GroupBox1.Controls.Add(Me.BtnAdjust)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 430)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(586, 160)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Claim / Adjust"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "KATEGORI"
        '
        'cbcategory
        '
        Me.cbcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcategory.Location = New System.Drawing.Point(127, 22)
        Me.cbcategory.Name = "cbcategory"
        Me.cbcategory.Size = New System.Drawing.Size(250, 28)
        Me.cbcategory.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "JUMLAH"
        '
        'tbamount
        '
        Me.tbamount.Location = New System.Drawing.Point(127, 56)
        Me.tbamount.MaxLength = 15
        Me.tbamount.Name = "tbamount"
        Me.tbamount.Size = New System.Drawing.Size(150, 27)
        Me.tbamount.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "KETERANGAN"
        '
        'tbremarks
        '
        Me.tbremarks.Location = New System.Drawing.Point(127, 90)
        Me.tbremarks.MaxLength = 500
        Me.tbremarks.Name = "tbremarks"
        Me.tbremarks.Size = New System.Drawing.Size(450, 27)
        Me.tbremarks.TabIndex = 11
        '
        'BtnClaim
        '
        Me.BtnClaim.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClaim.ForeColor = System.Drawing.Color.Navy
        Me.BtnClaim.Location = New System.Drawing.Point(361, 124)
        Me.BtnClaim.Name = "BtnClaim"
        Me.BtnClaim.Size = New System.Drawing.Size(105, 28)
        Me.BtnClaim.TabIndex = 12
        Me.BtnClaim.Text = "CLAIM"
        '
        'BtnAdjust
        '
        Me.BtnAdjust.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdjust.ForeColor = System.Drawing.Color.Navy
        Me.BtnAdjust.Location = New System.Drawing.Point(472, 124)
        Me.BtnAdjust.Name = "BtnAdjust"
        Me.BtnAdjust.Size = New System.Drawing.Size(105, 28)
        Me.BtnAdjust.TabIndex = 13
        Me.BtnAdjust.Text = "ADJUST"
        '
        'FPromotionalBudget
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 620)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tbbalance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbadjusted)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbclaimed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbearned)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.tbcusttype)
        Me.Controls.Add(Me.tbcustname)
        Me.Controls.Add(Me.BtnCustomer)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FPromotionalBudget"
        Me.Text = "BUDGET PROMOSI"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BtnCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnClaim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnCustomer As Telerik.WinControls.UI.RadButton
    Friend WithEvents tbcustname As System.Windows.Forms.TextBox
    Friend WithEvents tbcusttype As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbearned As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbclaimed As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbadjusted As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbbalance As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbcategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbamount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbremarks As System.Windows.Forms.TextBox
    Friend WithEvents BtnClaim As Telerik.WinControls.UI.RadButton
    Friend WithEvents BtnAdjust As Telerik.WinControls.UI.RadButton
End Class
