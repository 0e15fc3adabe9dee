Imports System.Reflection

Public Class OrderEntryTests
    ''' <summary>
    ''' A CREDIT customer (plafon 1,000,000) on a new price list (caneditdisc as given): product A
    ''' 10,000 multiplier 6 with 100 on hand, B 5,000 multiplier 1 with 2 on hand, set S of 2 A + 1 B
    ''' at 20,000. Gives the ids (pl, cust, a, b, s, price list rows ra, rb, rs) and the name n that
    ''' every name holds (A, B and S are "A" / "B" / "S" & n).
    ''' </summary>
    Private Function NewData(Optional ByVal CanEditDisc As String = "T") As DataRow
        ' The statements run as one batch: each insert keeps its new id in a session variable, and
        ' later inserts and the final select read those variables. The select's single row is what
        ' the tests index by column name. A's multiplier 6 is why a qty of 2 on the screens
        ' becomes 12 in the tests. B's stock of 2 is below what one test orders, so the stock
        ' check has something to refuse, while A's 100 covers every A line ordered here.
        Return Db.Rows("insert into ax_pricelist (plname, caneditdisc) values (@n, @e); set @pl = last_insert_id();" &
            "insert into ax_customer (custname, custtypeid, custtypename, plid, plname, custpaymenttype, custplafon) values (@n, '1', 'TOKO', @pl, @n, 'CREDIT', 1000000); set @c = last_insert_id();" &
            "insert into ax_product (prodname, produnit) values (concat('A', @n), 'PCS'); set @a = last_insert_id();" &
            "insert into ax_product (prodname, produnit) values (concat('B', @n), 'BOX'); set @b = last_insert_id();" &
            "insert into ax_productset (prodsetname) values (concat('S', @n)); set @s = last_insert_id();" &
            "insert into ax_productset_detail (prodsetid, prodid, prodname, qty) values (@s, @a, concat('A', @n), 2), (@s, @b, concat('B', @n), 1);" &
            "insert into pl_pricelist (plid, plname, pltype, prodid, prodname, defprice, prodmultiplier) values (@pl, @n, 'PRODUCT', @a, concat('A', @n), 10000, 6); set @ra = last_insert_id();" &
            "insert into pl_pricelist (plid, plname, pltype, prodid, prodname, defprice, prodmultiplier) values (@pl, @n, 'PRODUCT', @b, concat('B', @n), 5000, 1); set @rb = last_insert_id();" &
            "insert into pl_pricelist (plid, plname, pltype, prodsetid, prodsetname, defprice, prodmultiplier) values (@pl, @n, 'SET', @s, concat('S', @n), 20000, 1); set @rs = last_insert_id();" &
            "insert into sx_stock (stocktype, stockdate) values ('IN', now()); set @st = last_insert_id();" &
            "insert into sx_stockdetail (stockid, prodid, qty) values (@st, @a, 100), (@st, @b, 2);" &
            "select @n as n, @pl as pl, @c as cust, @a as a, @b as b, @s as s, @ra as ra, @rb as rb, @rs as rs", "n", Db.Unique("O"), "e", CanEditDisc).Rows(0)
    End Function

    ''' <summary>FOrderAdd as the office window opens it, for a new user with the ORDER - TAMBAH right.</summary>
    Private Function OrderScreen() As FOrderAdd
        Dim Main As FXMainoffice = Office.Window(31)
        ' Setting the My.Forms default instance to Nothing disposes it, so the Office.Open below
        ' works on a new FOrderAdd with an empty grid rather than one a previous test left filled.
        UI.Run(Sub() SyviLor.My.MyProject.Forms.FOrderAdd = Nothing)
        ' The screen is reached through the office window by its menu key and caption, the way a
        ' user opens it, rather than with New FOrderAdd.
        Return Office.Open(Of FOrderAdd)(Main, "NOrderAdd", "ORDER - TAMBAH")
    End Function

    <Fact>
    Public Sub OrderIsEnteredThroughTheSearchesAndFiled()
        Dim D As DataRow = NewData()
        Dim F As FOrderAdd = OrderScreen()
        UI.Run(Sub()
                   ' Button1 opens the customer search as a dialog, and the second lambda works
                   ' that dialog while it is open. Row 0 is expected to be this test's customer,
                   ' the one named n.
                   Screens.Dialog(Of FSearchCustomer)(Sub() F.Button1.PerformClick(),
                                              Sub(S)
                                                  S.tbkeyword.Text = D("n")
                                                  S.BtnSearch.PerformClick()
                                                  Screens.ClickCell(S.DGV1, 0, "ColSel")
                                              End Sub)
                   ' Choosing the customer fills the header from the customer and its price list:
                   ' name n, type TOKO, payment CREDIT and the price list named n, all as NewData
                   ' wrote them.
                   Assert.Equal({D("n"), "TOKO", "CREDIT", D("n")}, {F.tbcustname.Text, F.tbcusttype.Text, F.tbpaymenttype.Text, F.tbcustpricelist.Text})

                   Screens.Dialog(Of FSearchProductPriceList)(Sub() F.Button2.PerformClick(),
                                                      Sub(S)
                                                          S.tbkeyword.Text = D("n")
                                                          S.BtnSearch.PerformClick()
                                                          ' The product search by n is expected to list the
                                                          ' price list's three rows in the order A, B, S.
                                                          Assert.Equal(Of String)({"A", "B", "S"}.Select(Function(x) x & CStr(D("n"))), S.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("prodname").Value)))
                                                          ' A and B show what NewData received, 100 and 2. For
                                                          ' S, the expected 2 equals the smaller of A's 100 /
                                                          ' 2 and B's 2 / 1, the quantities one set needs.
                                                          Assert.Equal(Of String)({"100", "2", "2"}, S.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("stock").Value)))
                                                          ' The qty is typed in multiples: 2 of A at
                                                          ' multiplier 6 is the 12 checked below.
                                                          S.tbqty.Text = "2"
                                                          Screens.ClickCell(S.DGV1, 0, "ColSel")
                                                      End Sub)
                   Assert.Equal(1, F.DGV1.Rows.Count)
                   Assert.Equal(12, CInt(F.DGV1.Rows(0).Cells("qty").Value))
                   ' The set is added directly, with no dialog, at qty 1, so the filed order also
                   ' shows how a set line expands into DETAILSET lines.
                   F.AddProductData(D("rs"), "SET", D("s"), "1")
               End Sub)

        ' Filing answers with one message and then empties the grid for the next order.
        Assert.Equal({"Data Disimpan"}, UI.Answer(Sub() F.BtnAdd.PerformClick()))
        UI.Run(Sub() Assert.Equal(0, F.DGV1.Rows.Count))
        ' The order is looked up by the customer id that only this NewData created, so exactly one
        ' order is expected.
        Dim Order As DataTable = Db.Rows("select orderid, ordercode, custname, plid, orderpayment from cy_order where custid = @c", "c", D("cust"))
        Assert.Equal(1, Order.Rows.Count)
        Assert.StartsWith("ORD", Order.Rows(0)("ordercode"))
        Assert.Equal({D("n"), D("pl"), "CREDIT"}, {Order.Rows(0)("custname"), Order.Rows(0)("plid"), Order.Rows(0)("orderpayment")})
        ' The concat renders each detail line as type, prodid, prodsetid, qty and price. prodsetid
        ' is 0 on a product line and prodid is 0 on a set line.
        Dim Lines As DataTable = Db.Rows("select concat(prodtype, ' ', prodid, ' ', prodsetid, ' ', round(qtyorder), ' ', round(price)) as l from cy_orderdetail where orderid = @o order by id", "o", Order.Rows(0)("orderid"))
        ' Expected: A 12 at its list price of 10,000, the set 1 at 20,000, and then one DETAILSET
        ' per component. Each component's qty is the set qty times the component qty (1 × 2 for A,
        ' 1 × 1 for B), at price 0, so the set is priced only once.
        Assert.Equal({"PRODUCT " & D("a") & " 0 12 10000", "SET 0 " & D("s") & " 1 20000", "DETAILSET " & D("a") & " " & D("s") & " 2 0", "DETAILSET " & D("b") & " " & D("s") & " 1 0"},
                     Lines.Rows.Cast(Of DataRow).Select(Function(r) r("l")))
        ' Filing also writes one status row for the order, the row that OrderProcessTests' Status
        ' joins with the order.
        Assert.Equal("1", Db.Value("select count(*) from cy_orderstatus where orderid = @o", "o", Order.Rows(0)("orderid")))
    End Sub

    <Fact>
    Public Sub GridRulesHold()
        Dim D As DataRow = NewData()
        ' A second price list, with caneditdisc 'F', for the read-only check at the end. It is
        ' used only through its id.
        Dim Locked As String = Db.Value("insert into ax_pricelist (plname, caneditdisc) values ('locked', 'F'); select last_insert_id()")
        Dim F As FOrderAdd = OrderScreen()
        UI.Run(Sub()
                   ' SetCustomerData and AddProductData fill the screen directly, skipping the
                   ' search dialogs that the first test covers.
                   F.SetCustomerData(D("cust"))
                   F.AddProductData(D("ra"), "PRODUCT", D("a"), "2")
               End Sub)
        ' 14 is not a multiple of 6, so the edit is refused and the message names the multiplier.
        Assert.Equal({"Kelipatan Beli : 6"}, UI.Answer(Sub() Screens.EditCell(F.DGV1, 0, "qty", "14")))
        ' A discount above 100% is refused.
        Assert.Equal({"Disc Error"}, UI.Answer(Sub() Screens.EditCell(F.DGV1, 0, "defdiscp", "120")))
        UI.Run(Sub()
                   ' After the refused 14 the qty is 6, one multiple, not the 12 that the added
                   ' qty 2 gave. The refused discount goes back to 0.
                   Assert.Equal(6, CInt(F.DGV1.Rows(0).Cells("qty").Value))
                   Assert.Equal(0, CInt(F.DGV1.Rows(0).Cells("defdiscp").Value))

                   ' CalculatePrice's example: 10,000 less 10% less 500, times 3, with GlobalTax 11.
                   F.AddProductData(D("rb"), "PRODUCT", D("b"), "3")
                   ' Removing row 0 drops A, so B becomes row 0 for the edits below (multiplier 1,
                   ' qty 3). Its price of 5,000 is then overwritten with 10,000.
                   F.DGV1.Rows.RemoveAt(0)
                   Screens.EditCell(F.DGV1, 0, "defprice", "10000")
                   Screens.EditCell(F.DGV1, 0, "defdiscp", "10")
                   Screens.EditCell(F.DGV1, 0, "defdiscn", "500")
                   ' 10,000 less 10% is 9,000, less 500 is 8,500, and times 3 is 25,500. 11% of
                   ' that is 2,805, for a total of 28,305. The totals show thousands separators,
                   ' and the label carries the rate.
                   Assert.Equal({"25,500", "2,805", "28,305", "PPN 11%"}, {F.tbsubtotal.Text, F.tbppn.Text, F.tbtotal.Text, F.lbppn.Text})

                   F.AddProductData(D("rs"), "SET", D("s"), "1")
                   ' Clicking the set's name opens its detail view, which lists the components
                   ' from ax_productset_detail with their qty: 2 of A and 1 of B.
                   Screens.Dialog(Of FViewDetailSet)(Sub() Screens.ClickContent(F.DGV1, 1, "prodnameview"),
                                             Sub(V) Assert.Equal({"A" & D("n") & " 2.00", "B" & D("n") & " 1.00"}, V.DGV2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("prodnameb").Value & " " & r.Cells("qtyb").Value)))
                   ' Row 1 is deleted before row 0 so that each index still points at the intended
                   ' row. With every line gone, the total reads 0.
                   Screens.ClickContent(F.DGV1, 1, "ColDel")
                   Screens.ClickContent(F.DGV1, 0, "ColDel")
                   Assert.Equal({0, "0"}, {F.DGV1.Rows.Count, F.tbtotal.Text})

                   ' NewData's own price list has caneditdisc 'T', so the discount column starts
                   ' out editable.
                   Assert.False(F.DGV1.Columns("defdiscp").ReadOnly)
                   F.SetPLData(Locked, "locked")
                   ' After switching to the list with caneditdisc 'F', the price and both discount
                   ' columns are read-only. Since And on Booleans evaluates all three operands,
                   ' all three must be True.
                   Assert.True(F.DGV1.Columns("defprice").ReadOnly And F.DGV1.Columns("defdiscp").ReadOnly And F.DGV1.Columns("defdiscn").ReadOnly)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShortStockIsRefusedAndOverPlafonGoesToApprovalOnce()
        Dim D As DataRow = NewData()
        Dim F As FOrderAdd = OrderScreen()
        UI.Run(Sub()
                   F.SetCustomerData(D("cust"))
                   ' B at qty 5 with multiplier 1 is 5 units against the 2 on hand.
                   F.AddProductData(D("rb"), "PRODUCT", D("b"), "5")
               End Sub)
        Dim Texts = UI.Answer(Sub() F.BtnAdd.PerformClick())
        Assert.Single(Texts)
        ' Filing is refused with a single message that starts with the stock heading and names the
        ' short product.
        Assert.StartsWith("STOCK / BP TIDAK CUKUP", Texts(0))
        Assert.Contains("B" & D("n"), Texts(0))

        ' An unpaid invoice of 990,000 for this customer, whose plafon is 1,000,000. The A order
        ' below is 12 × 10,000 = 120,000, which would bring the total to 1,110,000, over the
        ' plafon.
        Db.Rows("insert into cy_transaction (custid, grandtotal, paymentstatus, status) values (@c, 990000, '', '')", "c", D("cust"))
        UI.Run(Sub()
                   ' The refused B line is cleared first, so only the A line goes into the
                   ' request.
                   F.DGV1.Rows.Clear()
                   F.AddProductData(D("ra"), "PRODUCT", D("a"), "2")
               End Sub)
        ' The screen asks whether to send the order for approval, and the YES files a request
        ' instead of an order.
        Assert.Equal({"ORDERAN TIDAK DAPAT DILANJUTKAN" & vbCrLf & "PROSES APPROVAL KE OFFICE?", "Request Order Dikirimkan Ke Office"}, UI.Answer(Sub() F.BtnAdd.PerformClick(), "YES"))
        Dim Req As DataTable = Db.Rows("select reqid, reqremarks from cy_orderreq where custid = @c and reqstatus = ''", "c", D("cust"))
        Assert.Equal(1, Req.Rows.Count)
        ' The request waits with an empty reqstatus and remarks starting LIMIT PLAFON.
        Assert.StartsWith("LIMIT PLAFON", Req.Rows(0)("reqremarks"))
        ' The request holds the A line as 12 units, the multiplied qty.
        Assert.Equal("PRODUCT 12", Db.Value("select concat(prodtype, ' ', round(qty)) from cy_orderreqdetail where reqid = @r", "r", Req.Rows(0)("reqid")))
        ' No order is written while the request waits.
        Assert.Equal("0", Db.Value("select count(*) from cy_order where custid = @c", "c", D("cust")))

        UI.Run(Sub() F.AddProductData(D("ra"), "PRODUCT", D("a"), "2"))
        ' A second try while the request is pending is refused outright, with no question asked,
        ' and no second request is written.
        Assert.Equal({"ORDERAN TIDAK DAPAT DILANJUTKAN**" & vbCrLf & "PENDING APPROVAL / LIMIT APPROVAL"}, UI.Answer(Sub() F.BtnAdd.PerformClick()))
        Assert.Equal("1", Db.Value("select count(*) from cy_orderreq where custid = @c", "c", D("cust")))
    End Sub

    <Fact>
    Public Sub TemplateIsSavedAndLoaded()
        Dim D As DataRow = NewData()
        Dim F As FOrderAdd = OrderScreen()
        UI.Run(Sub()
                   F.SetCustomerData(D("cust"))
                   F.AddProductData(D("ra"), "PRODUCT", D("a"), "2")
               End Sub)
        ' BtnSave01 stores the grid as it stands: the single A line.
        Assert.Equal({"Data Disimpan"}, UI.Answer(Sub() F.BtnSave01.PerformClick()))
        UI.Run(Sub() F.AddProductData(D("rs"), "SET", D("s"), "1"))
        ' The set added after saving is the line that must be lost. The confirm warns that the
        ' current lines go, and the YES replaces them with the saved ones.
        Assert.Equal({"Load Data?" & vbCrLf & "Data dipilih akan hilang"}, UI.Answer(Sub() F.BtnLoad01.PerformClick(), "YES"))
        UI.Run(Sub()
                   Assert.Equal(1, F.DGV1.Rows.Count)
                   ' The loaded line keeps its saved qty of 12.
                   Assert.Equal({"A" & D("n"), "12"}, {F.DGV1.Rows(0).Cells("prodname").Value, CStr(F.DGV1.Rows(0).Cells("qty").Value)})
               End Sub)
        ' Nothing was saved behind the second button in this test, so loading from it reports no
        ' template.
        Assert.Equal({"Template Tidak Ditemukan"}, UI.Answer(Sub() F.BtnLoad02.PerformClick()))
    End Sub
End Class
