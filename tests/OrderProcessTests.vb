''' <summary>
''' Order processing: edit, take, take cancellation, send and the approval of requests, each as
''' the office window opens it, and the state rules between them.
''' </summary>
Public Class OrderProcessTests
    ''' <summary>
    ''' A new CREDIT customer's order, not yet taken, on a new price list where product A goes in
    ''' multiples of 6: A qty 6, set S (2 A) qty 1, product B qty 1. Gives orderid, custname, A, S, B, custid.
    ''' </summary>
    Private Shared Function NewOrder() As String()
        ' The data is written straight to the tables, skipping the entry screen, and includes the
        ' status row that filing would add. The DETAILSET line carries the set's 2 of A at price
        ' 0, and B has no price list row. The final select comes back as strings in the order o,
        ' n, a, s, b, c. So O(0) is the order id, O(1) the name that every search uses, O(2)
        ' product A and O(5) the customer.
        Return Db.Rows("set @n = @name; insert into ax_pricelist (plname) values (@n); set @pl = last_insert_id();" &
            "insert into ax_product (prodname, produnit) values (concat('A', @n), 'PCS'); set @a = last_insert_id();" &
            "insert into ax_product (prodname, produnit) values (concat('B', @n), 'PCS'); set @b = last_insert_id();" &
            "insert into ax_productset (prodsetname) values (concat('S', @n)); set @s = last_insert_id();" &
            "insert into ax_productset_detail (prodsetid, prodid, prodname, qty) values (@s, @a, concat('A', @n), 2);" &
            "insert into pl_pricelist (plid, plname, pltype, prodid, prodname, defprice, prodmultiplier) values (@pl, @n, 'PRODUCT', @a, concat('A', @n), 1000, 6);" &
            "insert into ax_customer (custname, custtypename, custpaymenttype) values (@n, 'TOKO', 'CREDIT'); set @c = last_insert_id();" &
            "insert into cy_order (ordercode, orderdate, custtypename, plid, plname, custid, custname, orderpayment) values (concat('ORD-', @n), now(), 'TOKO', @pl, @n, @c, @n, 'CREDIT'); set @o = last_insert_id();" &
            "insert into cy_orderdetail (orderid, prodtype, prodid, prodname, prodsetid, prodsetname, qtyorder, price) values" &
            " (@o, 'PRODUCT', @a, concat('A', @n), 0, '', 6, 1000), (@o, 'SET', 0, '', @s, concat('S', @n), 1, 3000)," &
            " (@o, 'DETAILSET', @a, concat('A', @n), @s, concat('S', @n), 2, 0), (@o, 'PRODUCT', @b, concat('B', @n), 0, '', 1, 500);" &
            "insert into cy_orderstatus (orderid) values (@o);" &
            "select @o as o, @n as n, @a as a, @s as s, @b as b, @c as c", "name", Db.Unique("PROSES ")).Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray()
    End Function

    ''' <summary>The office window of a new user with every order-processing right, one per test.</summary>
    Private ReadOnly Main As FXMainoffice = Office.Window(32, 33, 34, 35, 36, 41)

    ''' <summary>Searches a screen's list for the keyword and gives the row of the order, -1 when not listed.</summary>
    Private Shared Function Find(ByVal F As Form, ByVal Keyword As String, ByVal OrderID As String) As Integer
        Dim Row As Integer = -1
        UI.Run(Sub()
                   ' Controls(name) finds only direct children of the form, matching the key
                   ' without regard to case. Each screen passed in must therefore hold tbsearch,
                   ' btnSearch and DGV1 at its top level.
                   CType(F.Controls("tbsearch"), TextBox).Text = Keyword
                   CType(F.Controls("btnSearch"), Button).PerformClick()
                   ' Row is set inside the lambda and read after UI.Run, so it reflects the grid
                   ' right after the search click.
                   Row = Screens.FindRow(CType(F.Controls("DGV1"), DataGridView), "orderid", OrderID)
               End Sub)
        Return Row
    End Function

    Private Function Take(ByVal OrderID As String, ByVal Name As String) As List(Of String)
        Dim F = Office.Open(Of FOrderTakeOrder)(Main, "NOrderTakeOrder", "ORDER - TERIMA")
        Dim Row As Integer = Find(F, Name, OrderID)
        ' When the search does not list the order, this fails with a message instead of an index
        ' error.
        Assert.True(Row >= 0, "order not listed")
        ' Ticking the check cell and clicking BtnTake asks for confirmation. The YES answers it,
        ' and the callers check the returned texts, such as the question and "Order Diterima".
        Return UI.Answer(Sub()
                             F.DGV1.Rows(Row).Cells("ColCheck").Value = True
                             F.BtnTake.PerformClick()
                         End Sub, "YES")
    End Function

    Private Shared Function Status(ByVal OrderID As String) As String
        ' Joins the order with its status row and gives status|takeorderstatus|packingstatus.
        ' Examples: "D||" once cancelled, "|DONE|" once taken, "|DONE|DONE" once sent.
        Return Db.Value("select concat(a.status, '|', b.takeorderstatus, '|', b.packingstatus) from cy_order a, cy_orderstatus b where a.orderid = b.orderid and a.orderid = @o", "o", OrderID)
    End Function

    <Fact>
    Public Sub EditChangesQtyInMultiplesRemovesALineAndCancelsTheOrder()
        Dim O = NewOrder()
        Dim F = Office.Open(Of FOrderEdit)(Main, "NOrderEdit", "ORDER - EDIT")
        Dim Row As Integer = Find(F, O(1), O(0))
        Dim Texts = UI.Answer(Sub()
                                  ' Selecting the order loads its lines into DGV2. The expected
                                  ' list is A, S and B, without the DETAILSET line.
                                  Screens.ClickCell(F.DGV1, Row, "ColSel")
                                  Assert.Equal({"A" & O(1), "S" & O(1), "B" & O(1)}, F.DGV2.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("prodname").Value)))
                                  ' 7 is not a multiple of 6, so the qty goes back to the order's
                                  ' 6.
                                  Screens.EditCell(F.DGV2, 0, "qty", "7")
                                  Assert.Equal(6, CInt(F.DGV2.Rows(0).Cells("qty").Value))
                                  ' A at 12 and the set at 2 are accepted, and B's line is deleted
                                  ' before BtnEdit saves.
                                  Screens.EditCell(F.DGV2, 0, "qty", "12")
                                  Screens.EditCell(F.DGV2, 1, "qty", "2")
                                  Screens.ClickCell(F.DGV2, 2, "ColDel")
                                  F.BtnEdit.PerformClick()
                              End Sub)
        ' Only the refused 7 gives a message before the save's own message.
        Assert.Equal({"Kelipatan Beli : 6", "Data Disimpan"}, Texts)
        ' Among the lines with empty status, A is 12, the set is 2, and its DETAILSET follows at 2
        ' × 2 = 4. B is no longer among them.
        Assert.Equal("PRODUCT 12|SET 2|DETAILSET 4", String.Join("|", Db.Rows("select concat(prodtype, ' ', round(qtyorder)) as l from cy_orderdetail where orderid = @o and status = '' order by id", "o", O(0)).Rows.Cast(Of DataRow).Select(Function(r) r("l"))))

        ' The list is searched again after the save, because the row may have moved.
        Row = Find(F, O(1), O(0))
        ' Deleting the order with YES cancels it: the status becomes D while take and packing stay
        ' empty, and the edit list stops showing it.
        UI.Answer(Sub() Screens.ClickCell(F.DGV1, Row, "ColDel"), "YES")
        Assert.Equal("D||", Status(O(0)))
        Assert.Equal(-1, Find(F, O(1), O(0)))
    End Sub

    ''' <summary>The packing status the invoice screen shows for the order; "" when it is not in the pending list.</summary>
    Private Function InvoiceList(ByVal OrderID As String, ByVal Name As String) As String
        Dim F = Office.Open(Of FTransactionAdd)(Main, "NTransactionAdd", "TRANSAKSI - TAMBAH")
        Dim Shown As String = ""
        UI.Answer(Sub()
                      ' cboxIsPacking is cleared. The BELUM case after a take shows that orders
                      ' not yet packed are then listed.
                      F.cboxIsPacking.Checked = False
                      F.tbsearch.Text = Name
                      F.BtnSearch.PerformClick()
                      Dim Row As Integer = Screens.FindRow(F.DGV2, "orderidb", OrderID)
                      ' Exit Sub leaves only the lambda. Shown stays "", which tells the caller
                      ' the order was not listed.
                      If Row < 0 Then Exit Sub
                      Screens.ClickCell(F.DGV2, Row, "ColSelb")
                      Shown = F.lbstatuspacking.Text
                  End Sub)
        Return Shown
    End Function

    <Fact>
    Public Sub TakenAndSentOrderIsInvoicedAndACancelledTakeIsNot()
        Dim O = NewOrder()
        ' Taking sets only takeorderstatus to DONE. The order is then offered for invoice with
        ' packing not done.
        Assert.Equal({"Terima 1 Order?", "Order Diterima"}, Take(O(0), O(1)))
        Assert.Equal("|DONE|", Status(O(0)))
        Assert.StartsWith("Status Packing : BELUM", InvoiceList(O(0), O(1)))

        Dim S = Office.Open(Of FOrderSendOrder)(Main, "NOrderSendOrder", "ORDER - KIRIM")
        Dim Row As Integer = Find(S, O(1), O(0))
        ' Clicking the select cell on the send screen asks to send the order by its code. The YES
        ' sends it, packing becomes DONE, and the order leaves the send list.
        Assert.Equal({"Kirim Order ORD-" & O(1) & "?", "Order Dikirim"}, UI.Answer(Sub() Screens.ClickCell(S.DGV1, Row, "ColSel"), "YES"))
        Assert.Equal("|DONE|DONE", Status(O(0)))
        Assert.Equal(-1, Find(S, O(1), O(0)))
        ' The invoice screen now shows the order as packed.
        Assert.StartsWith("Status Packing : SELESAI DIPACKING", InvoiceList(O(0), O(1)))

        Dim C = Office.Open(Of FOrderTakeOrderCancellation)(Main, "NOrderTakeOrderCancellation", "ORDER - PEMBATALAN TERIMA ORDER")
        Row = Find(C, O(1), O(0))
        ' Only the last text is checked. Cancelling the take clears both take and packing status,
        ' and the order drops out of the invoice list.
        Assert.Equal("Terima Order Dibatalkan", UI.Answer(Sub() Screens.ClickCell(C.DGV1, Row, "ColDel"), "YES").Last())
        Assert.Equal("||", Status(O(0)))
        Assert.Equal("", InvoiceList(O(0), O(1)))
    End Sub

    <Fact>
    Public Sub CashOrderIsSentOnlyOnceAnActiveInvoiceOfItIsPaid()
        Dim O = NewOrder()
        ' A CASH order, unlike the CREDIT one NewOrder makes, is held back from sending until it
        ' has an invoice.
        Db.Rows("update cy_order set orderpayment = 'CASH' where orderid = @o", "o", O(0))
        Take(O(0), O(1))
        Dim S = Office.Open(Of FOrderSendOrder)(Main, "NOrderSendOrder", "ORDER - KIRIM")
        ' Taken, but with no invoice: not listed for sending.
        Assert.Equal(-1, Find(S, O(1), O(0)))
        ' A paid invoice with status D alongside an active one not yet paid: still not listed.
        Db.Rows("insert into cy_transaction (orderid, paymentstatus, status) values (@o, 'PAID', 'D'), (@o, '', '')", "o", O(0))
        Assert.Equal(-1, Find(S, O(1), O(0)))
        Db.Rows("update cy_transaction set paymentstatus = 'PAID' where orderid = @o and status = ''", "o", O(0))
        ' Once the active invoice is paid, the order is listed.
        Assert.True(Find(S, O(1), O(0)) >= 0)
    End Sub

    <Fact>
    Public Sub NoTakeOfACancelledOrderNoTakeCancelOfAnInvoicedOne()
        Dim O = NewOrder()
        Dim F = Office.Open(Of FOrderTakeOrder)(Main, "NOrderTakeOrder", "ORDER - TERIMA")
        Dim Row As Integer = Find(F, O(1), O(0))
        ' The row is found first and the order is cancelled in the table only afterwards. The
        ' refusal therefore shows that the take checks the stored status rather than the listed
        ' one.
        Db.Rows("update cy_order set status = 'D' where orderid = @o", "o", O(0))
        Assert.Equal("1 Order Tidak Dapat Diterima" & vbCrLf & "(Dibatalkan / Sudah Diterima)", UI.Answer(Sub()
                                                                                                              F.DGV1.Rows(Row).Cells("ColCheck").Value = True
                                                                                                              F.BtnTake.PerformClick()
                                                                                                          End Sub, "YES").Last())
        ' The cancelled order stays untaken.
        Assert.Equal("D||", Status(O(0)))

        O = NewOrder()
        ' A new order, taken, for the cancellation case.
        Take(O(0), O(1))
        Dim C = Office.Open(Of FOrderTakeOrderCancellation)(Main, "NOrderTakeOrderCancellation", "ORDER - PEMBATALAN TERIMA ORDER")
        Row = Find(C, O(1), O(0))
        ' The order is marked invoiced after it was listed, so the cancel must refuse, and the
        ' take status stays DONE.
        Db.Rows("update cy_order set invoicestatus = 'DONE' where orderid = @o", "o", O(0))
        Assert.Equal("Order Sudah Di-Invoice / Tidak Dapat Dibatalkan", UI.Answer(Sub() Screens.ClickCell(C.DGV1, Row, "ColDel"), "YES").Last())
        Assert.Equal("|DONE|", Status(O(0)))
    End Sub

    <Fact>
    Public Sub ApprovedRequestBecomesAnOrderARejectedOneLetsTheCustomerRequestAgain()
        Dim O = NewOrder()
        ' A pending plafon request for the customer and price list of the order, with one line of
        ' A, 6 at 1,000, and the creator SALES.
        Dim Req As String = Db.Value("insert into cy_orderreq (reqdate, custtypename, plid, plname, custid, custname, orderpayment, reqremarks, createdname)" &
            " values (now(), 'TOKO', @pl, @n, @c, @n, 'CREDIT', 'LIMIT PLAFON', 'SALES'); set @r = last_insert_id();" &
            " insert into cy_orderreqdetail (reqid, prodtype, prodid, prodname, qty, price, produnit) values (@r, 'PRODUCT', @a, concat('A', @n), 6, 1000, 'PCS'); select @r",
            "pl", Db.Value("select plid from cy_order where orderid = @o", "o", O(0)), "n", O(1), "a", O(2), "c", O(5))
        Dim F = Office.Open(Of FOrderApproveOrder)(Main, "NOrderApproveOrder", "ORDER - APPROVAL")
        Dim Texts = UI.Answer(Sub()
                                  F.tbsearch.Text = O(1)
                                  F.btnSearch.PerformClick()
                                  Assert.Equal("LIMIT PLAFON", F.DGV1.Rows(0).Cells("reqremarks").Value)
                                  ' Clicking the request's customer cell loads its lines into
                                  ' DGV2.
                                  Screens.ClickCell(F.DGV1, 0, "custname")
                                  Assert.Equal("A" & O(1) & " 6", F.DGV2.Rows(0).Cells("prodname").Value & " " & F.DGV2.Rows(0).Cells("qty").Value)
                                  ' BtnApprove asks for confirmation. With YES it makes the order,
                                  ' and the request drops out of the list.
                                  F.BtnApprove.PerformClick()
                                  Assert.Equal(0, F.DGV1.Rows.Count)
                              End Sub, "YES")
        ' The new order is found by its reqid and joined with its single detail line.
        Dim Order As DataRow = Db.Rows("select a.orderid, a.ordercode, a.createdname, concat(d.prodtype, ' ', round(d.qtyorder), ' ', round(d.price)) as l from cy_order a, cy_orderdetail d" &
            " where a.orderid = d.orderid and a.reqid = @r", "r", Req).Rows(0)
        ' The approving message carries the new order's code.
        Assert.Equal({"Approve Request Order?", "Order Dibuat : " & Order("ordercode")}, Texts)
        ' The order keeps the request's line and its creator, not the approving user.
        Assert.Equal({"PRODUCT 6 1000", "SALES"}, {Order("l"), Order("createdname")})
        ' The request is marked APPROVED and points at the new order, which the take screen then
        ' lists.
        Assert.Equal("APPROVED " & Order("orderid"), Db.Value("select concat(reqstatus, ' ', orderid) from cy_orderreq where reqid = @r", "r", Req))
        Assert.True(Find(Office.Open(Of FOrderTakeOrder)(Main, "NOrderTakeOrder", "ORDER - TERIMA"), O(1), Order("orderid")) >= 0)

        ' Another pending request for the customer, with only the columns the check needs.
        Db.Rows("insert into cy_orderreq (reqdate, custid, custname, reqremarks) values (now(), @c, @n, 'LIMIT PLAFON')", "n", O(1), "c", O(5))
        Dim Again As String = ""
        ' CheckCanReq gives "F" while the customer has a pending request. A new FOrderAdd is
        ' enough to call it.
        UI.Run(Sub() Again = New FOrderAdd().CheckCanReq(O(5)))
        Assert.Equal("F", Again)
        ' Rejecting the request with YES frees the customer, and CheckCanReq then gives "T".
        F = Office.Open(Of FOrderApproveOrder)(Main, "NOrderApproveOrder", "ORDER - APPROVAL")
        Assert.Equal({"Tolak Request Order?", "Request Ditolak"}, UI.Answer(Sub()
                                                                                F.btnSearch.PerformClick()
                                                                                Screens.ClickCell(F.DGV1, 0, "custname")
                                                                                F.BtnReject.PerformClick()
                                                                            End Sub, "YES"))
        UI.Run(Sub() Again = New FOrderAdd().CheckCanReq(O(5)))
        Assert.Equal("T", Again)
    End Sub
End Class
