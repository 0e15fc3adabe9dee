<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FReportCustomer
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbsearcha = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbsearchcusttypea = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnProsesA
        '
        Me.BtnProsesA.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProsesA.Location = New System.Drawing.Point(46, 125)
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
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 838)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tbsearcha)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.BtnProsesA)
        Me.GroupBox3.Controls.Add(Me.cbsearchcusttypea)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 168)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Customer"
        '
        'tbsearcha
        '
        Me.tbsearcha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbsearcha.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbsearcha.Location = New System.Drawing.Point(10, 96)
        Me.tbsearcha.MaxLength = 45
        Me.tbsearcha.Name = "tbsearcha"
        Me.tbsearcha.Size = New System.Drawing.Size(170, 25)
        Me.tbsearcha.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Keyword"
        '
        'cbsearchcusttypea
        '
        Me.cbsearchcusttypea.Font = New System.Drawing.Font("Segoe UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbsearchcusttypea.FormattingEnabled = True
        Me.cbsearchcusttypea.Location = New System.Drawing.Point(10, 50)
        Me.cbsearchcusttypea.Name = "cbsearchcusttypea"
        Me.cbsearchcusttypea.Size = New System.Drawing.Size(170, 25)
        Me.cbsearchcusttypea.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Kategori"
        '
        'FReportCustomer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1165, 838)
        Me.Controls.Add(Me.CRV1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FReportCustomer"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tambah Karyawan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnProsesA As System.Windows.Forms.Button
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbsearcha As System.Windows.Forms.TextBox
    Friend WithEvents cbsearchcusttypea As System.Windows.Forms.ComboBox
End Class
