<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FReportTrans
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
        Me.DTP1A = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTP2A = New System.Windows.Forms.DateTimePicker()
        Me.BtnProsesA = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SFD1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbsummaryb = New System.Windows.Forms.RadioButton()
        Me.rbdetailb = New System.Windows.Forms.RadioButton()
        Me.BtnCSVB = New System.Windows.Forms.Button()
        Me.tbsearchb = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbcusttypeb = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbcustcatb = New System.Windows.Forms.ComboBox()
        Me.BtnProsesB = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DTP1B = New System.Windows.Forms.DateTimePicker()
        Me.DTP2B = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnCSVA = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DTP1A
        '
        Me.DTP1A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1A.CustomFormat = "dd / MM /yyyy"
        Me.DTP1A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1A.Location = New System.Drawing.Point(46, 35)
        Me.DTP1A.Name = "DTP1A"
        Me.DTP1A.Size = New System.Drawing.Size(134, 27)
        Me.DTP1A.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "End"
        '
        'DTP2A
        '
        Me.DTP2A.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP2A.CustomFormat = "dd / MM /yyyy"
        Me.DTP2A.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2A.Location = New System.Drawing.Point(46, 68)
        Me.DTP2A.Name = "DTP2A"
        Me.DTP2A.Size = New System.Drawing.Size(134, 27)
        Me.DTP2A.TabIndex = 3
        '
        'BtnProsesA
        '
        Me.BtnProsesA.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesA.Location = New System.Drawing.Point(80, 101)
        Me.BtnProsesA.Name = "BtnProsesA"
        Me.BtnProsesA.Size = New System.Drawing.Size(100, 30)
        Me.BtnProsesA.TabIndex = 6
        Me.BtnProsesA.Text = "Proses"
        Me.BtnProsesA.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnCSVA)
        Me.GroupBox1.Controls.Add(Me.BtnProsesA)
        Me.GroupBox1.Controls.Add(Me.DTP1A)
        Me.GroupBox1.Controls.Add(Me.DTP2A)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 147)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rekap"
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
        Me.CRV1.TabIndex = 6
        Me.CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 838)
        Me.Panel1.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbsummaryb)
        Me.GroupBox2.Controls.Add(Me.rbdetailb)
        Me.GroupBox2.Controls.Add(Me.BtnCSVB)
        Me.GroupBox2.Controls.Add(Me.tbsearchb)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cbcusttypeb)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cbcustcatb)
        Me.GroupBox2.Controls.Add(Me.BtnProsesB)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.DTP1B)
        Me.GroupBox2.Controls.Add(Me.DTP2B)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 323)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Summary / Detail"
        '
        'rbsummaryb
        '
        Me.rbsummaryb.AutoSize = True
        Me.rbsummaryb.Checked = True
        Me.rbsummaryb.Location = New System.Drawing.Point(4, 26)
        Me.rbsummaryb.Name = "rbsummaryb"
        Me.rbsummaryb.Size = New System.Drawing.Size(92, 24)
        Me.rbsummaryb.TabIndex = 13
        Me.rbsummaryb.TabStop = True
        Me.rbsummaryb.Text = "Summary"
        Me.rbsummaryb.UseVisualStyleBackColor = True
        '
        'rbdetailb
        '
        Me.rbdetailb.AutoSize = True
        Me.rbdetailb.Location = New System.Drawing.Point(106, 26)
        Me.rbdetailb.Name = "rbdetailb"
        Me.rbdetailb.Size = New System.Drawing.Size(70, 24)
        Me.rbdetailb.TabIndex = 12
        Me.rbdetailb.TabStop = True
        Me.rbdetailb.Text = "Detail"
        Me.rbdetailb.UseVisualStyleBackColor = True
        '
        'BtnCSVB
        '
        Me.BtnCSVB.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCSVB.Location = New System.Drawing.Point(6, 261)
        Me.BtnCSVB.Name = "BtnCSVB"
        Me.BtnCSVB.Size = New System.Drawing.Size(68, 30)
        Me.BtnCSVB.TabIndex = 10
        Me.BtnCSVB.Text = "CSV"
        Me.BtnCSVB.UseVisualStyleBackColor = True
        '
        'tbsearchb
        '
        Me.tbsearchb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearchb.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearchb.Location = New System.Drawing.Point(6, 229)
        Me.tbsearchb.MaxLength = 45
        Me.tbsearchb.Name = "tbsearchb"
        Me.tbsearchb.Size = New System.Drawing.Size(174, 25)
        Me.tbsearchb.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(2, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Customer"
        '
        'cbcusttypeb
        '
        Me.cbcusttypeb.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcusttypeb.FormattingEnabled = True
        Me.cbcusttypeb.Location = New System.Drawing.Point(4, 135)
        Me.cbcusttypeb.Name = "cbcusttypeb"
        Me.cbcusttypeb.Size = New System.Drawing.Size(176, 25)
        Me.cbcusttypeb.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(2, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 20)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Cust. Tipe"
        '
        'cbcustcatb
        '
        Me.cbcustcatb.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcustcatb.FormattingEnabled = True
        Me.cbcustcatb.Location = New System.Drawing.Point(4, 183)
        Me.cbcustcatb.Name = "cbcustcatb"
        Me.cbcustcatb.Size = New System.Drawing.Size(176, 25)
        Me.cbcustcatb.TabIndex = 7
        '
        'BtnProsesB
        '
        Me.BtnProsesB.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesB.Location = New System.Drawing.Point(80, 260)
        Me.BtnProsesB.Name = "BtnProsesB"
        Me.BtnProsesB.Size = New System.Drawing.Size(100, 30)
        Me.BtnProsesB.TabIndex = 11
        Me.BtnProsesB.Text = "Proses"
        Me.BtnProsesB.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Cust. Kategori"
        '
        'DTP1B
        '
        Me.DTP1B.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP1B.CustomFormat = "dd / MM /yyyy"
        Me.DTP1B.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP1B.Location = New System.Drawing.Point(46, 53)
        Me.DTP1B.Name = "DTP1B"
        Me.DTP1B.Size = New System.Drawing.Size(134, 27)
        Me.DTP1B.TabIndex = 1
        '
        'DTP2B
        '
        Me.DTP2B.CalendarFont = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTP2B.CustomFormat = "dd / MM /yyyy"
        Me.DTP2B.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP2B.Location = New System.Drawing.Point(46, 86)
        Me.DTP2B.Name = "DTP2B"
        Me.DTP2B.Size = New System.Drawing.Size(134, 27)
        Me.DTP2B.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Start"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "End"
        '
        'BtnCSVA
        '
        Me.BtnCSVA.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCSVA.Location = New System.Drawing.Point(6, 101)
        Me.BtnCSVA.Name = "BtnCSVA"
        Me.BtnCSVA.Size = New System.Drawing.Size(68, 30)
        Me.BtnCSVA.TabIndex = 14
        Me.BtnCSVA.Text = "CSV"
        Me.BtnCSVA.UseVisualStyleBackColor = True
        '
        'FReportTrans
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1165, 838)
        Me.Controls.Add(Me.CRV1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FReportTrans"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DTP1A As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTP2A As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnProsesA As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnProsesB As System.Windows.Forms.Button
    Friend WithEvents DTP1B As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTP2B As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbcustcatb As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbcusttypeb As System.Windows.Forms.ComboBox
    Friend WithEvents tbsearchb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnCSVB As System.Windows.Forms.Button
    Friend WithEvents rbdetailb As System.Windows.Forms.RadioButton
    Friend WithEvents rbsummaryb As System.Windows.Forms.RadioButton
    Friend WithEvents BtnCSVA As System.Windows.Forms.Button
    Friend WithEvents SFD1 As System.Windows.Forms.SaveFileDialog
End Class
