<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FReportBudgetPromosi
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
        Me.BtnProsesA = New System.Windows.Forms.Button()
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnProsesC = New System.Windows.Forms.Button()
        Me.cbprodcatc = New System.Windows.Forms.ComboBox()
        Me.tbsearchc = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbprodcatb = New System.Windows.Forms.ComboBox()
        Me.BtnProsesB = New System.Windows.Forms.Button()
        Me.DTP1B = New System.Windows.Forms.DateTimePicker()
        Me.tbsearchb = New System.Windows.Forms.TextBox()
        Me.DTP2B = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DTP1A = New System.Windows.Forms.DateTimePicker()
        Me.DTP2A = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbprodcata = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbsearcha = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnProsesA
        '
        Me.BtnProsesA.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesA.Location = New System.Drawing.Point(46, 194)
        Me.BtnProsesA.Name = "BtnProsesA"
        Me.BtnProsesA.Size = New System.Drawing.Size(134, 30)
        Me.BtnProsesA.TabIndex = 4
        Me.BtnProsesA.Text = "Proses"
        Me.BtnProsesA.UseVisualStyleBackColor = True
        '
        'CRV1
        '
        Me.CRV1.ActiveViewIndex = -1
        Me.CRV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRV1.DisplayBackgroundEdge = False
        Me.CRV1.DisplayStatusBar = False
        Me.CRV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRV1.Location = New System.Drawing.Point(220, 0)
        Me.CRV1.Name = "CRV1"
        Me.CRV1.ShowCloseButton = False
        Me.CRV1.ShowCopyButton = False
        Me.CRV1.ShowExportButton = False
        Me.CRV1.ShowGotoPageButton = False
        Me.CRV1.ShowGroupTreeButton = False
        Me.CRV1.ShowParameterPanelButton = False
        Me.CRV1.ShowRefreshButton = False
        Me.CRV1.ShowTextSearchButton = False
        Me.CRV1.ShowZoomButton = False
        Me.CRV1.Size = New System.Drawing.Size(945, 838)
        Me.CRV1.TabIndex = 1
        Me.CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 838)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnProsesC)
        Me.GroupBox1.Controls.Add(Me.cbprodcatc)
        Me.GroupBox1.Controls.Add(Me.tbsearchc)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 518)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 165)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sisa Saldo B.P"
        '
        'BtnProsesC
        '
        Me.BtnProsesC.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesC.Location = New System.Drawing.Point(42, 121)
        Me.BtnProsesC.Name = "BtnProsesC"
        Me.BtnProsesC.Size = New System.Drawing.Size(134, 30)
        Me.BtnProsesC.TabIndex = 4
        Me.BtnProsesC.Text = "Proses"
        Me.BtnProsesC.UseVisualStyleBackColor = True
        '
        'cbprodcatc
        '
        Me.cbprodcatc.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbprodcatc.FormattingEnabled = True
        Me.cbprodcatc.Location = New System.Drawing.Point(6, 44)
        Me.cbprodcatc.Name = "cbprodcatc"
        Me.cbprodcatc.Size = New System.Drawing.Size(170, 25)
        Me.cbprodcatc.TabIndex = 1
        '
        'tbsearchc
        '
        Me.tbsearchc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearchc.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearchc.Location = New System.Drawing.Point(6, 90)
        Me.tbsearchc.MaxLength = 45
        Me.tbsearchc.Name = "tbsearchc"
        Me.tbsearchc.Size = New System.Drawing.Size(170, 25)
        Me.tbsearchc.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(2, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Kategori"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 20)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Keyword"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cbprodcatb)
        Me.GroupBox2.Controls.Add(Me.BtnProsesB)
        Me.GroupBox2.Controls.Add(Me.DTP1B)
        Me.GroupBox2.Controls.Add(Me.tbsearchb)
        Me.GroupBox2.Controls.Add(Me.DTP2B)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 275)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 237)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detail B.P"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Keyword"
        '
        'cbprodcatb
        '
        Me.cbprodcatb.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbprodcatb.FormattingEnabled = True
        Me.cbprodcatb.Location = New System.Drawing.Point(10, 118)
        Me.cbprodcatb.Name = "cbprodcatb"
        Me.cbprodcatb.Size = New System.Drawing.Size(170, 25)
        Me.cbprodcatb.TabIndex = 5
        '
        'BtnProsesB
        '
        Me.BtnProsesB.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesB.Location = New System.Drawing.Point(48, 193)
        Me.BtnProsesB.Name = "BtnProsesB"
        Me.BtnProsesB.Size = New System.Drawing.Size(134, 30)
        Me.BtnProsesB.TabIndex = 8
        Me.BtnProsesB.Text = "Proses"
        Me.BtnProsesB.UseVisualStyleBackColor = True
        '
        'DTP1B
        '
        Me.DTP1B.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1B.CustomFormat = "dd / MM /yyyy"
        Me.DTP1B.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1B.Location = New System.Drawing.Point(48, 35)
        Me.DTP1B.Name = "DTP1B"
        Me.DTP1B.Size = New System.Drawing.Size(134, 27)
        Me.DTP1B.TabIndex = 1
        '
        'tbsearchb
        '
        Me.tbsearchb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearchb.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearchb.Location = New System.Drawing.Point(10, 164)
        Me.tbsearchb.MaxLength = 45
        Me.tbsearchb.Name = "tbsearchb"
        Me.tbsearchb.Size = New System.Drawing.Size(170, 25)
        Me.tbsearchb.TabIndex = 7
        '
        'DTP2B
        '
        Me.DTP2B.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP2B.CustomFormat = "dd / MM /yyyy"
        Me.DTP2B.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2B.Location = New System.Drawing.Point(48, 68)
        Me.DTP2B.Name = "DTP2B"
        Me.DTP2B.Size = New System.Drawing.Size(134, 27)
        Me.DTP2B.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Start"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Kategori"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "End"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DTP1A)
        Me.GroupBox3.Controls.Add(Me.DTP2A)
        Me.GroupBox3.Controls.Add(Me.BtnProsesA)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.cbprodcata)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.tbsearcha)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 237)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Summary B.P"
        '
        'DTP1A
        '
        Me.DTP1A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1A.CustomFormat = "dd / MM /yyyy"
        Me.DTP1A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1A.Location = New System.Drawing.Point(46, 26)
        Me.DTP1A.Name = "DTP1A"
        Me.DTP1A.Size = New System.Drawing.Size(134, 27)
        Me.DTP1A.TabIndex = 10
        '
        'DTP2A
        '
        Me.DTP2A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP2A.CustomFormat = "dd / MM /yyyy"
        Me.DTP2A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2A.Location = New System.Drawing.Point(46, 61)
        Me.DTP2A.Name = "DTP2A"
        Me.DTP2A.Size = New System.Drawing.Size(134, 27)
        Me.DTP2A.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 20)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Start"
        '
        'cbprodcata
        '
        Me.cbprodcata.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbprodcata.FormattingEnabled = True
        Me.cbprodcata.Location = New System.Drawing.Point(10, 115)
        Me.cbprodcata.Name = "cbprodcata"
        Me.cbprodcata.Size = New System.Drawing.Size(170, 25)
        Me.cbprodcata.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 20)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "End"
        '
        'tbsearcha
        '
        Me.tbsearcha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearcha.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearcha.Location = New System.Drawing.Point(10, 163)
        Me.tbsearcha.MaxLength = 45
        Me.tbsearcha.Name = "tbsearcha"
        Me.tbsearcha.Size = New System.Drawing.Size(170, 25)
        Me.tbsearcha.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Kategori"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Keyword"
        '
        'FReportBudgetPromosi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1165, 838)
        Me.Controls.Add(Me.CRV1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FReportBudgetPromosi"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnProsesA As System.Windows.Forms.Button
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnProsesB As System.Windows.Forms.Button
    Friend WithEvents DTP1B As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP2B As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cbprodcata As System.Windows.Forms.ComboBox
    Friend WithEvents cbprodcatb As System.Windows.Forms.ComboBox
    Friend WithEvents tbsearchb As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTP1A As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP2A As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbsearcha As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnProsesC As System.Windows.Forms.Button
    Friend WithEvents cbprodcatc As System.Windows.Forms.ComboBox
    Friend WithEvents tbsearchc As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
