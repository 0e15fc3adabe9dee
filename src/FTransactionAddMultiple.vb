''' <summary>
''' TAMBAH TRANSAKSI (MULTIPLE): the pending orders that are packed or paid in CASH, ticked and
''' invoiced in one go. Each ticked order goes through an FTransactionAdd that is never shown, so
''' the pending list, the packing and payment rules, the save (cy_addtransaction), the forward to
''' the outlet, the print and the mail are those of the single screen.
''' </summary>
Public Class FTransactionAddMultiple

    Private FT As New FTransactionAdd

    Sub PreformatDGVA()
        Dim ColCheck As New DataGridViewCheckBoxColumn
        ColCheck.HeaderText = "PILIH"
        ColCheck.Name = "ColCheck"

        DGV1.Columns.Add(ColCheck)
        DGV1.Columns.Add("orderid", "id")
        DGV1.Columns.Add("orderdate", "Tgl. Order")
        DGV1.Columns.Add("ordercode", "Kode Order")
        DGV1.Columns.Add("custname", "Nama Customer")

        DGV1.Columns("orderid").Visible = False
        DGV1.Columns("ColCheck").Width = 50
        DGV1.Columns("orderdate").Width = 80
        DGV1.Columns("ordercode").Width = 160
        DGV1.Columns("custname").Width = 300
        ' Only the tick can be changed.
        For i = 1 To DGV1.Columns.Count - 1
            DGV1.Columns(i).ReadOnly = True
        Next
    End Sub

    Sub GetPendingOrder()
        FT.GetPendingOrder(cbcusttype.Text, "T", tbsearch.Text)
        DGV1.Rows.Clear()
        For Each R As DataGridViewRow In FT.DGV2.Rows
            DGV1.Rows.Add(False, R.Cells("orderidb").Value, R.Cells("orderdateb").Value, R.Cells("ordercodeb").Value, R.Cells("custnameb").Value)
        Next
    End Sub

    Private Sub FTransactionAddMultiple_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        FT.PreformatDGVA()
        FT.PreformatDGVB()
        Global_GetCustomerType(cbcusttype, "F")
        Global_CheckCustomerType(cbcusttype)
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        GetPendingOrder()
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            BtnSearch.PerformClick()
        End If
    End Sub

    ''' <summary>Each ticked order is loaded and saved as FTransactionAdd does; one it refuses is left in the list.</summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        DGV1.EndEdit()
        Dim Ticked = DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) CBool(R.Cells("ColCheck").Value)).ToList()
        If Ticked.Count = 0 Then
            SMessage("Order Belum Dipilih")
            Exit Sub
        End If
        BtnAdd.Enabled = False
        For Each R In Ticked
            FT.ClearData()
            FT.SetDataOrder(R.Cells("orderid").Value.ToString, R.Cells("ordercode").Value.ToString)
            FT.GetDetailOrder(R.Cells("orderid").Value.ToString)
            If FT.BtnAdd.Enabled And FT.DGV1.Rows.Count > 0 Then
                FT.AddNewTransaction()
            End If
        Next
        BtnAdd.Enabled = True
        GetPendingOrder()
    End Sub

    Private Sub FTransactionAddMultiple_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FT.Dispose()
    End Sub
End Class
