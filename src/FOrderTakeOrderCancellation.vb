''' <summary>
''' ORDER - PEMBATALAN TERIMA ORDER: the taken orders not yet invoiced. DEL cancels a take: the
''' order is back as before it was taken (take and packing cleared), so it leaves the invoice
''' screen's list and can be edited again. An order invoiced meanwhile is refused.
''' </summary>
Public Class FOrderTakeOrderCancellation

    Private Const State As String = "(b.takeorderstatus = 'DONE') and (a.invoicestatus = '')"

    Private Sub FOrderTakeOrderCancellation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatOrderList(DGV1)
        AddImageColumn(DGV1, "ColDel")
        GetOrderList(DGV1, State, tbsearch.Text)
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If DGV1.Columns(e.ColumnIndex).Name = "ColDel" Then
            MoveOrder(DGV1, e.RowIndex, "Batalkan Terima Order", State,
                      "b.takeorderstatus = '', b.takeorderdate = default, b.takeordername = '', b.packingstatus = '', b.packingdate = default, b.packingname = ''",
                      tbsearch.Text, "Terima Order Dibatalkan", "Order Sudah Di-Invoice / Tidak Dapat Dibatalkan")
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
