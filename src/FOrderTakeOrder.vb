''' <summary>
''' ORDER - TERIMA: the orders not yet taken. TERIMA takes the ticked ones: takeorderstatus
''' 'DONE' with the date and the user's name, which lets them be invoiced (FTransactionAdd).
''' An order cancelled (or taken) meanwhile is not taken.
''' </summary>
Public Class FOrderTakeOrder

    Private Const State As String = "(b.takeorderstatus = '')"

    Sub PreformatDGVA()
        Dim ColCheck As New DataGridViewCheckBoxColumn
        ColCheck.HeaderText = "PILIH"
        ColCheck.Name = "ColCheck"
        ColCheck.Width = 50
        DGV1.Columns.Add(ColCheck)
        PreformatOrderList(DGV1)
        ' Only the tick can be changed.
        For i = 1 To DGV1.Columns.Count - 1
            DGV1.Columns(i).ReadOnly = True
        Next
    End Sub

    Private Sub FOrderTakeOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        GetOrderList(DGV1, State, tbsearch.Text)
    End Sub

    ''' <summary>A tick counts at once, not only when the cell is left.</summary>
    Private Sub DGV1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DGV1.CurrentCellDirtyStateChanged
        If DGV1.IsCurrentCellDirty Then DGV1.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub BtnTake_Click(sender As Object, e As EventArgs) Handles BtnTake.Click
        Dim VIDs = DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(R) CBool(If(R.Cells("ColCheck").Value, False))).Select(Function(R) CStr(R.Cells("orderid").Value)).ToList()
        If VIDs.Count = 0 Then
            SMessage("Order Belum Dipilih")
            Exit Sub
        End If
        SDialog("Terima " & VIDs.Count & " Order?")
        If ResConf <> "1" Then Exit Sub

        Dim VTaken As Integer = SetOrderState(String.Join(",", VIDs), State, "b.takeorderstatus = 'DONE', b.takeorderdate = now(), b.takeordername = @user")
        GetOrderList(DGV1, State, tbsearch.Text)
        If VTaken < VIDs.Count Then
            SMessage(VIDs.Count - VTaken & " Order Tidak Dapat Diterima" & vbCrLf & "(Dibatalkan / Sudah Diterima)")
        Else
            ShowPopUpResult(Color.Green, "Order Diterima")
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
