''' <summary>
''' ORDER - KIRIM: the taken orders not yet packed. SLCT sends one: packingstatus 'DONE' with
''' packingdate and packingname, which a CREDIT order needs to be invoiced (FTransactionAdd).
''' A CASH order is invoiced first and listed once an active invoice of it is PAID (CEK PAYMENT).
''' </summary>
Public Class FOrderSendOrder

    Private Const State As String = "(b.takeorderstatus = 'DONE') and (b.packingstatus = '') and (a.orderpayment <> 'CASH' or exists" &
        " (select 1 from cy_transaction t where t.orderid = a.orderid and t.status = '' and t.paymentstatus = 'PAID'))"

    Private Sub FOrderSendOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatOrderList(DGV1)
        AddImageColumn(DGV1, "ColSel")
        GetOrderList(DGV1, State, tbsearch.Text)
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If DGV1.Columns(e.ColumnIndex).Name = "ColSel" Then
            MoveOrder(DGV1, e.RowIndex, "Kirim Order", State, "b.packingstatus = 'DONE', b.packingdate = now(), b.packingname = @user",
                      tbsearch.Text, "Order Dikirim", "Order Tidak Dapat Dikirim")
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetOrderList(DGV1, State, tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
