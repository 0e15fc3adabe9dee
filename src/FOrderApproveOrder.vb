''' <summary>
''' ORDER - APPROVAL: the requests that FOrderAdd kept for the office (cy_saveorderreq), with the
''' reason it gave. A click shows a request's lines; APPROVE files it as an order through the
''' stand-in's cy_approveorderreq, REJECT closes it, after which the customer may request again.
''' </summary>
Public Class FOrderApproveOrder

    ''' <summary>
    ''' ReqID is the request picked in DGV1, or empty when none is; each GetRequestList empties it,
    ''' so approving or rejecting after a reload needs a new click.
    ''' </summary>
    Private ReqID As String = ""

    ''' <summary>
    ''' DGV1 lists the requests and DGV2 shows the lines of the one picked; neither grid gets action
    ''' columns.
    ''' </summary>
    Sub PreformatDGVA()
        DGV1.Columns.Add("reqid", "id")
        DGV1.Columns.Add("reqdate", "Tgl. Request")
        DGV1.Columns.Add("custname", "Nama Customer")
        DGV1.Columns.Add("orderpayment", "Pembayaran")
        DGV1.Columns.Add("createdname", "Oleh")
        DGV1.Columns.Add("reqremarks", "Alasan")
        DGV1.Columns("reqid").Visible = False
        DGV1.Columns("reqdate").Width = 70
        DGV1.Columns("custname").Width = 130
        DGV1.Columns("orderpayment").Width = 70
        DGV1.Columns("createdname").Width = 70
        DGV1.Columns("reqremarks").Width = 300

        DGV2.Columns.Add("prodname", "Product")
        DGV2.Columns.Add("qty", "Qty")
        DGV2.Columns.Add("produnit", "Unit")
        DGV2.Columns.Add("price", "Harga")
        DGV2.Columns.Add("discp", "Disc (%)")
        DGV2.Columns("prodname").Width = 140
        DGV2.Columns("qty").Width = 50
        DGV2.Columns("produnit").Width = 50
        DGV2.Columns("price").Width = 70
        DGV2.Columns("discp").Width = 60
    End Sub

    ''' <summary>The waiting requests whose customer holds the keyword, oldest first.</summary>
    Sub GetRequestList()
        Dim dt As New DataTable
        ' Only waiting requests (reqstatus empty) that are still active are listed; reqdate comes
        ' back as day/month/two-digit-year text.
        MConnJSON.JsonSpecialPrm("select reqid, date_format(reqdate, '%d/%m/%y') as reqdate, custname, orderpayment, createdname, reqremarks from cy_orderreq" &
            " where (reqstatus = '') and (status = '') and (custname like concat('%', @keyword, '%')) order by reqid", dt, "keyword", tbsearch.Text)
        FillGrid(DGV1, dt)
        ' The pick and its lines are cleared on every reload, so DGV2 never shows the lines of a
        ' request that is no longer listed.
        ReqID = ""
        DGV2.Rows.Clear()
    End Sub

    Private Sub FOrderApproveOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV2, DGV1, DGV1)
        PreformatDGVA()
        GetRequestList()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' A click in any column picks the request.
        ReqID = DGV1.Rows(e.RowIndex).Cells("reqid").Value
        Dim dt As New DataTable
        ' A SET line shows the set's name; qty and price are rounded only for display.
        MConnJSON.JsonSpecialPrm("select if(prodtype = 'SET', prodsetname, prodname) as prodname, round(qty) as qty, produnit, round(price) as price, discp" &
            " from cy_orderreqdetail where (reqid = @reqid) and (status = '') order by id", dt, "reqid", ReqID)
        FillGrid(DGV2, dt)
    End Sub

    Private Sub BtnApprove_Click(sender As Object, e As EventArgs) Handles BtnApprove.Click
        If ReqID = "" Then
            SMessage("Request Belum Dipilih")
            Exit Sub
        End If
        SDialog("Approve Request Order?")
        If ResConf <> "1" Then Exit Sub

        ' Only index 1 of both arrays is filled (the JSON body, then method POST and procedure
        ' cy_approveorderreq); index 0 stays empty.
        Dim VJsonString(1) As String
        Dim VParamSet(1, 2) As String
        Dim dt As New DataTable
        VJsonString(1) = QInstJSON("", {"", "reqid", "createdname"}, {"", ReqID, VUserName})
        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_approveorderreq"
        QExecuteJSON(VJsonString, VParamSet, dt)
        ' The list is reloaded before the result is shown, so a request that is no longer waiting
        ' drops out of it in either case.
        GetRequestList()
        ' An empty DValid means the approval went through and dt holds the new order's ordercode;
        ' any other DValid is reported as an already handled request.
        If DValid = "" Then
            ShowPopUpResult(Color.Green, "Order Dibuat : " & dt.Rows(0).Item("ordercode"))
        Else
            SMessage("Request Sudah Diproses")
        End If
    End Sub

    Private Sub BtnReject_Click(sender As Object, e As EventArgs) Handles BtnReject.Click
        If ReqID = "" Then
            SMessage("Request Belum Dipilih")
            Exit Sub
        End If
        SDialog("Tolak Request Order?")
        If ResConf <> "1" Then Exit Sub

        ' The update changes the request only while it is still waiting and active, and select
        ' row_count() returns how many rows changed: if two users reject the same request, the
        ' first gets 1 and the second 0.
        Dim VDone As String = MConnJSON.JsonSpecialScalarPrm("update cy_orderreq set reqstatus = 'REJECTED', lastmoddate = now(), lastmodname = @user" &
            " where (reqid = @reqid) and (reqstatus = '') and (status = ''); select row_count()", "reqid", ReqID, "user", VUserName)
        GetRequestList()
        ' The count comes back as text, and Val turns it into a number for the check.
        If Val(VDone) = 0 Then
            SMessage("Request Sudah Diproses")
        Else
            ShowPopUpResult(Color.Green, "Request Ditolak")
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetRequestList()
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        ' Enter in the search box runs the same search as the button.
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
