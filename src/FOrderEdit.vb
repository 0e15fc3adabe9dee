''' <summary>
''' ORDER - EDIT: the orders not yet taken. SLCT shows an order's lines: a qty is changed in
''' multiples of the prodmultiplier of the order's price list (as FOrderAdd), DEL removes a line,
''' SIMPAN saves them (a SET's DETAILSET lines follow its qty, as cy_addorder makes them). DEL on
''' an order cancels it (status 'D').
''' </summary>
Public Class FOrderEdit

    Private Const State As String = "(b.takeorderstatus = '')"
    Private EditID As String = ""

    Sub PreformatDGVA()
        PreformatOrderList(DGV1)
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV2.Columns.Add("id", "id")
        DGV2.Columns.Add("prodtype", "Type")
        DGV2.Columns.Add("prodsetid", "Set ID")
        DGV2.Columns.Add("prodname", "Product")
        DGV2.Columns.Add("qty", "Qty")
        DGV2.Columns.Add("produnit", "Unit")
        DGV2.Columns.Add("prodmultiplier", "multiplier")
        AddImageColumn(DGV2, "ColDel")

        DGV2.Columns("id").Visible = False
        DGV2.Columns("prodsetid").Visible = False
        DGV2.Columns("prodmultiplier").Visible = False
        DGV2.Columns("prodtype").Width = 70
        DGV2.Columns("prodname").Width = 130
        DGV2.Columns("qty").Width = 50
        DGV2.Columns("produnit").Width = 50
        ' Only qty can be edited.
        For Each C As DataGridViewColumn In DGV2.Columns
            C.ReadOnly = C.Name <> "qty"
        Next
    End Sub

    ''' <summary>The PRODUCT and SET lines of the order with the multiplier of the order's price list (1 when it has none).</summary>
    Sub GetOrderLines(ByVal VOrderID As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select d.id, d.prodtype, d.prodsetid, if(d.prodtype = 'SET', d.prodsetname, d.prodname) as prodname, round(d.qtyorder) as qty, d.produnit," &
            " ifnull((select p.prodmultiplier from pl_pricelist p where p.plid = a.plid and p.pltype = d.prodtype and p.status = ''" &
            " and if(d.prodtype = 'SET', p.prodsetid = d.prodsetid, p.prodid = d.prodid) order by p.id desc limit 1), 1) as prodmultiplier" &
            " from cy_order a, cy_orderdetail d where (a.orderid = d.orderid) and (a.orderid = @orderid) and (d.prodtype in ('PRODUCT', 'SET')) and (d.status = '') order by d.id",
            dt, "orderid", VOrderID)
        FillGrid(DGV2, dt)
    End Sub

    Public Sub ClearData()
        EditID = ""
        tbordercode.Text = ""
        tbcustname.Text = ""
        DGV2.Rows.Clear()
    End Sub

    ''' <summary>
    ''' The order must still be untaken (its last change is stamped by the same check); then, in
    ''' one transaction, each line takes its qty, a SET's DETAILSET lines the qty times the
    ''' component's qty in ax_productset_detail, and the lines no longer in the grid status 'D'.
    ''' </summary>
    Sub SaveJSONEdit()
        If DGV2.Rows.Count = 0 Then
            SMessage("Product Belum Dipilih")
            Exit Sub
        End If
        If SetOrderState(EditID, State, "a.lastmoddate = now(), a.lastmodname = @user") = 0 Then
            SMessage("Order Sudah Diterima / Dibatalkan")
            Exit Sub
        End If

        Dim VSql As String = "start transaction;"
        Dim VPrm As New List(Of String) From {"orderid", EditID}
        Dim VKeep As New List(Of String), VKeepSet As New List(Of String)
        For i = 0 To DGV2.Rows.Count - 1
            Dim R As DataGridViewRow = DGV2.Rows(i)
            VSql &= " update cy_orderdetail d left join ax_productset_detail c on (d.prodtype = 'DETAILSET' and c.prodsetid = d.prodsetid and c.prodid = d.prodid and c.status = '')" &
                " set d.qtyorder = @q" & i & " * ifnull(c.qty, 1) where (d.orderid = @orderid) and (d.status = '')" &
                " and (d.id = @id" & i & " or (d.prodtype = 'DETAILSET' and d.prodsetid = @set" & i & "));"
            VPrm.AddRange({"q" & i, ES(R.Cells("qty").Value), "id" & i, R.Cells("id").Value, "set" & i, If(R.Cells("prodtype").Value = "SET", R.Cells("prodsetid").Value, "-1")})
            VKeep.Add(R.Cells("id").Value)
            If R.Cells("prodtype").Value = "SET" Then VKeepSet.Add(R.Cells("prodsetid").Value)
        Next
        VSql &= " update cy_orderdetail set status = 'D' where (orderid = @orderid) and (status = '')" &
            " and not (find_in_set(id, @keep) or (prodtype = 'DETAILSET' and find_in_set(prodsetid, @keepset))); commit"
        VPrm.AddRange({"keep", String.Join(",", VKeep), "keepset", String.Join(",", VKeepSet)})
        MConnJSON.JsonSpecialPrm(VSql, New DataTable, VPrm.ToArray())

        GetOrderList(DGV1, State, tbsearch.Text)
        ClearData()
        ShowPopUpResult(Color.Green, "Data Disimpan")
    End Sub

    Private Sub FOrderEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV2, DGV1, DGV1)
        PreformatDGVA()
        GetOrderList(DGV1, State, tbsearch.Text)
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim VID As String = DGV1.Rows(e.RowIndex).Cells("orderid").Value
        Dim VCode As String = DGV1.Rows(e.RowIndex).Cells("ordercode").Value

        If DGV1.Columns(e.ColumnIndex).Name = "ColSel" Then
            EditID = VID
            tbordercode.Text = VCode
            tbcustname.Text = DGV1.Rows(e.RowIndex).Cells("custname").Value
            GetOrderLines(VID)
        End If

        If DGV1.Columns(e.ColumnIndex).Name = "ColDel" Then
            SDialog("Batalkan Order " & VCode & "?")
            If ResConf = "1" Then
                If SetOrderState(VID, State, "a.status = 'D', a.lastmoddate = now(), a.lastmodname = @user") = 0 Then
                    SMessage("Order Sudah Diterima / Dibatalkan")
                End If
                GetOrderList(DGV1, State, tbsearch.Text)
                ClearData()
            End If
        End If
    End Sub

    Private Sub DGV2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If DGV2.Columns(e.ColumnIndex).Name = "ColDel" Then
            DGV2.Rows.RemoveAt(e.RowIndex)
        End If
    End Sub

    ''' <summary>FOrderAdd's rule: a qty that is not a multiple of the multiplier is refused and set to the multiplier; here it must also be above 0.</summary>
    Private Sub DGV2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellEndEdit
        If DGV2.Columns(e.ColumnIndex).Name <> "qty" Then Exit Sub
        Dim VRowQty As Double = Val(ES(DGV2.Rows(e.RowIndex).Cells("qty").Value))
        Dim VRowPMultiplier As Integer = Val(DGV2.Rows(e.RowIndex).Cells("prodmultiplier").Value)
        If VRowQty > 0 And VRowQty Mod VRowPMultiplier = 0 Then
            DGV2.Rows(e.RowIndex).Cells("qty").Value = CInt(VRowQty)
        Else
            SMessage("Kelipatan Beli : " & VRowPMultiplier)
            DGV2.Rows(e.RowIndex).Cells("qty").Value = VRowPMultiplier
        End If
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If EditID = "" Then
            SMessage("Order Belum Dipilih")
            Exit Sub
        End If
        SaveJSONEdit()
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
