''' <summary>
''' What the order processing screens (edit, take, take cancellation, send) share: a list of the
''' live orders in one state and the move of the orders that are still in that state. A state is
''' a condition on cy_order a and cy_orderstatus b, e.g. "(b.takeorderstatus = '')".
''' </summary>
Module MOrderProcess
    ''' <summary>The columns of an order list: orderid (hidden), date, code, customer and payment.</summary>
    Public Sub PreformatOrderList(ByVal DGV As DataGridView)
        DGV.Columns.Add("orderid", "id")
        DGV.Columns.Add("orderdate", "Tgl. Order")
        DGV.Columns.Add("ordercode", "Kode Order")
        DGV.Columns.Add("custname", "Nama Customer")
        DGV.Columns.Add("orderpayment", "Pembayaran")
        DGV.Columns("orderid").Visible = False
        DGV.Columns("orderdate").Width = 70
        DGV.Columns("ordercode").Width = 130
        DGV.Columns("custname").Width = 130
        DGV.Columns("orderpayment").Width = 80
    End Sub

    ''' <summary>The live orders in the state whose customer or code holds the keyword, oldest first.</summary>
    Public Sub GetOrderList(ByVal DGV As DataGridView, ByVal VState As String, ByVal VKeyword As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select a.orderid, date_format(a.orderdate, '%d/%m/%y') as orderdate, a.ordercode, a.custname, a.orderpayment" &
            " from cy_order a, cy_orderstatus b where (a.orderid = b.orderid) and (a.status = '') and (b.status = '') and " & VState &
            " and (a.custname like concat('%', @keyword, '%') or a.ordercode like concat('%', @keyword, '%')) order by a.orderid", dt, "keyword", VKeyword)
        FillGrid(DGV, dt)
    End Sub

    ''' <summary>
    ''' Sets VSet (assignments to a or b; @user is the user) on the live orders of VIDs (ids
    ''' joined by commas) that are still in the state. Gives how many orders it found so.
    ''' </summary>
    Public Function SetOrderState(ByVal VIDs As String, ByVal VState As String, ByVal VSet As String) As Integer
        Return Val(MConnJSON.JsonSpecialScalarPrm("update cy_order a, cy_orderstatus b set " & VSet &
            " where (a.orderid = b.orderid) and (a.status = '') and (b.status = '') and " & VState &
            " and find_in_set(a.orderid, @ids); select row_count()", "ids", VIDs, "user", VUserName))
    End Function

    ''' <summary>
    ''' Asks the question; on YES sets VSet on the order of the grid row (SetOrderState), lists the
    ''' state again and says VDone, or VRefused when the order was no longer in the state.
    ''' </summary>
    Public Sub MoveOrder(ByVal DGV As DataGridView, ByVal VRow As Integer, ByVal VQuestion As String, ByVal VState As String, ByVal VSet As String,
                         ByVal VKeyword As String, ByVal VDone As String, ByVal VRefused As String)
        SDialog(VQuestion & " " & DGV.Rows(VRow).Cells("ordercode").Value & "?")
        If ResConf <> "1" Then Exit Sub
        Dim VMoved As Integer = SetOrderState(DGV.Rows(VRow).Cells("orderid").Value, VState, VSet)
        GetOrderList(DGV, VState, VKeyword)
        If VMoved = 0 Then
            SMessage(VRefused)
        Else
            ShowPopUpResult(Color.Green, VDone)
        End If
    End Sub
End Module
