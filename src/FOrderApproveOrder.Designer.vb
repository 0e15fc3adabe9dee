<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOrderApproveOrder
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
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.BtnApprove = New Telerik.WinControls.UI.RadButton()
        Me.BtnReject = New Telerik.WinControls.UI.RadButton()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnReject, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.DGV1.Size = New System.Drawing.Size(500, 561)
        Me.DGV1.TabIndex = 2
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.Location = New System.Drawing.Point(525, 58)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.Size = New System.Drawing.Size(390, 561)
        Me.DGV2.TabIndex = 3
        '
        'BtnApprove
        '
        Me.BtnApprove.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApprove.ForeColor = System.Drawing.Color.Navy
        Me.BtnApprove.Location = New System.Drawing.Point(700, 629)
        Me.BtnApprove.Name = "BtnApprove"
        Me.BtnApprove.Size = New System.Drawing.Size(105, 28)
        Me.BtnApprove.TabIndex = 4
        Me.BtnApprove.Text = "APPROVE"
        '
        'BtnReject
        '
        Me.BtnReject.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReject.ForeColor = System.Drawing.Color.Maroon
        Me.BtnReject.Location = New System.Drawing.Point(810, 629)
        Me.BtnReject.Name = "BtnReject"
        Me.BtnReject.Size = New System.Drawing.Size(105, 28)
        Me.BtnReject.TabIndex = 5
        Me.BtnReject.Text = "REJECT"
        '
        'FOrderApproveOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1413, 827)
        Me.Controls.Add(Me.tbsearch)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.BtnApprove)
        Me.Controls.Add(Me.BtnReject)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FOrderApproveOrder"
        Me.Text = "ORDER - APPROVAL"
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnApprove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnReject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbsearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnApprove As Telerik.WinControls.UI.RadButton
    Friend WithEvents BtnReject As Telerik.WinControls.UI.RadButton
End Class
