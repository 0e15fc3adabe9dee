''' <summary>
''' Invoices (TRANSAKSI): an order is invoiced, shown and mailed; the packing, payment and
''' new-order rules; the outlet's delivery order; reprint, multiple and the payment check. The
''' orders are inserted as order entry and processing leave them.
''' </summary>
Public Class InvoiceTests
    ''' <summary>
    ''' A taken order of one product (100,000, disc 10 %, disc 5,000, qty 2), packed or not, of a new
    ''' customer; with Outlet the customer is linked to that POS outlet. Gives orderid, custid, prodid.
    ''' </summary>
    Private Shared Function NewOrder(ByVal Cust As String, ByVal Payment As String, ByVal Packed As Boolean, Optional ByVal Email As String = "", Optional ByVal Outlet As String = "") As String()
        ' The customer's legacy source and id are set only when Outlet is given, and Outlet
        ' becomes both the legacy code and the legacy name;
        ' LinkedCustomerGetsTheOutletDeliveryOrder reads that '7' back as the delivery order's
        ' outletid.
        Dim CustID As String = Db.Value("insert into ax_customer (custname, custtypename, custemail, addrtoname, addrtoaddress, invtoaddress, invtononpwp, invtonoktp," &
            " legacysource, legacyid, legacycode, legacyname) values (@c, 'RETAIL', @e, 'PENERIMA', 'JL. MAWAR 1', 'JL. INVOICE 2', '01.234', '3201'," &
            " if(@o = '', '', 'SCUTOPOSOUTLET'), if(@o = '', '', '7'), @o, @o); select last_insert_id()", "c", Cust, "e", Email, "o", Outlet)
        ' The tests expect the invoice line to copy the product's category 'CAT A' into
        ' prodcategory.
        Dim ProdID As String = Db.Value("insert into ax_product (prodname, produnit, prodcategory) values (@p, 'PCS', 'CAT A'); select last_insert_id()", "p", "P " & Cust)
        Dim OrderID As String = Db.Value("insert into cy_order (ordercode, orderdate, custtypename, custid, custname, orderpayment) values (concat('ORD-', @c), now(), 'RETAIL', @id, @c, @pay);" &
            " select last_insert_id()", "c", Cust, "id", CustID, "pay", Payment)
        ' This is one line of 2 at 100,000 each, 200,000 gross. The tests expect the invoice to
        ' turn it into a 170,000 subtotal after the 10 % and 5,000 discounts, with a bpamount of
        ' 3,400, which is 2 % (the bppercentage) of 170,000.
        Db.Rows("insert into cy_orderdetail (orderid, prodtype, prodid, prodname, qtyorder, price, discp, discn, plid, plname, bppercentage, produnit)" &
            " values (@o, 'PRODUCT', @p, @pn, 2, 100000, 10, 5000, '1', 'PL', 2, 'PCS')", "o", OrderID, "p", ProdID, "pn", "P " & Cust)
        ' Packed gives packingstatus DONE with a date and the packer's name; otherwise the status
        ' is blank and the date keeps the column default, which FTransactionAdd shows as not yet
        ' packed.
        Db.Rows("insert into cy_orderstatus (orderid, takeorderstatus, takeorderdate, packingstatus, packingdate, packingname)" &
            " values (@o, 'DONE', now(), @ps, if(@ps = 'DONE', now(), default(packingdate)), if(@ps = 'DONE', 'PACKER', ''))", "o", OrderID, "ps", If(Packed, "DONE", ""))
        ' Callers index the result as 0 order id, 1 customer id and 2 product id.
        Return {OrderID, CustID, ProdID}
    End Function

    ''' <summary>An invoice with one line, made today, not yet paid. Gives its transcode.</summary>
    Private Shared Function NewInvoice(ByVal Cust As String, ByVal Tax As String) As String
        ' Tax is stored as taxinvoice, and ReprintFindsTheInvoiceAndShowsItAgain expects "0" to
        ' print with CRInvoiceNonTax. No payment fields are set, so the payment check lists the
        ' invoice as unpaid.
        Dim TransID As String = Db.Value("insert into cy_transaction (transcode, transdate, custname, taxinvoice, subtotal, grandtotal) values (concat('INV-', @c), now(), @c, @t, 1000, 1000);" &
            " select last_insert_id()", "c", Cust, "t", Tax)
        Db.Rows("insert into cy_transactiondetail (transid, prodtranstype, prodname, qtytrans, price, subtotal) values (@t, 'PRODUCT', @p, 1, 1000, 1000)", "t", TransID, "p", "P " & Cust)
        ' The code is rebuilt from the same concat rather than read back, so it matches only while
        ' the insert keeps that prefix.
        Return "INV-" & Cust
    End Function

    ''' <summary>
    ''' Runs the step, answering its boxes (their texts go to Boxes); each invoice window it opens is
    ''' read – report class, the viewer's heading and rows – and closed.
    ''' </summary>
    Private Shared Function Invoices(ByVal StepAction As Action, Optional ByVal Boxes As List(Of String) = Nothing) As List(Of String)
        Dim Shown As New List(Of String)
        ' UI.Answer runs the sub and returns the texts of the boxes it answered; the timer is
        ' started inside that sub so that it polls while the step runs.
        Dim Texts = UI.Answer(Sub()
                                  ' Polling every 100 ms through the message loop catches each
                                  ' invoice window the step shows and closes it, so a step that
                                  ' waits on that window can return.
                                  Dim Tm As New Windows.Forms.Timer With {.Interval = 100}
                                  AddHandler Tm.Tick, Sub()
                                                          ' ToList copies the open forms first, because
                                                          ' closing a form changes Application.OpenForms
                                                          ' during the loop; only visible windows are read.
                                                          For Each F In Application.OpenForms.OfType(Of FTransactionInvoicePrint)().Where(Function(x) x.Visible).ToList()
                                                              ' Each entry is the report class name, then the
                                                              ' heading, then one line per grid row with its cell
                                                              ' values joined by |, all separated by line feeds;
                                                              ' the tests match on these parts with StartsWith and
                                                              ' Contains.
                                                              Shown.Add(F.CRV1.ReportSource.GetType().Name & vbLf & F.CRV1.Heading.Text & vbLf &
                                                                        String.Join(vbLf, F.CRV1.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value))))))
                                                              F.Close()
                                                          Next
                                                      End Sub
                                  Tm.Start()
                                  Try
                                      StepAction()
                                  Finally
                                      ' Stopping the timer in Finally keeps it from outliving a
                                      ' failing step and closing the windows of a later test.
                                      Tm.Stop()
                                      Tm.Dispose()
                                  End Try
                              End Sub)
        ' Box texts go to Boxes only when the caller passes a list, so a caller can assert both
        ' that no box appeared and which windows opened.
        If Boxes IsNot Nothing Then Boxes.AddRange(Texts)
        Return Shown
    End Function

    ''' <summary>Searches the pending orders of FTransactionAdd and chooses the order.</summary>
    Private Shared Sub Choose(ByVal F As FTransactionAdd, ByVal Cust As String, ByVal OrderID As String)
        ' The order is looked up through the form's own search, so it must pass the current
        ' packing filter to be found.
        F.tbsearch.Text = Cust
        F.BtnSearch.PerformClick()
        ' The test fails at once when the order is missing from the pending list, before any cell
        ' is clicked.
        Dim Row As Integer = Screens.FindRow(F.DGV2, "orderidb", OrderID)
        Assert.True(Row >= 0, "order not listed")
        Screens.ClickCell(F.DGV2, Row, "ColSelb")
    End Sub

    ''' <summary>The mails the SMTP server keeps that are addressed to the address.</summary>
    Private Shared Function MailsTo(ByVal Address As String) As String()
        ' Each file in the mail folder is one message, and its X-RcptTo header names the
        ' recipient, so a unique address keeps out the mails of other tests.
        Return IO.Directory.GetFiles("/tmp/syvilor-mail/new").Select(Function(f) IO.File.ReadAllText(f)).Where(Function(m) m.Contains("X-RcptTo: " & Address)).ToArray()
    End Function

    <Fact>
    Public Sub InvoiceAnOrderShowsAndMailsIt()
        Dim Cust As String = Db.Unique("INVOICE ")
        ' The unique customer name, with its spaces removed and in lower case, makes an address
        ' that only this test mails to.
        Dim Email As String = Cust.Replace(" ", "").ToLower() & "@example.com"
        Dim Ids = NewOrder(Cust, "CREDIT", True, Email)
        Dim F = Office.Open(Of FTransactionAdd)("NTransactionAdd", "TRANSAKSI - TAMBAH", 41)
        UI.Run(Sub()
                   Choose(F, Cust, Ids(0))
                   Assert.Equal(Cust, F.tbcustname.Text)
                   Assert.Equal("CREDIT", F.tbpaymenttype.Text)
                   Assert.Equal("PENERIMA", F.tbaddrtoname.Text)
                   Assert.Equal("JL. MAWAR 1", F.tbaddrtoaddress.Text)
                   Assert.Equal(Cust, F.tbinvoicetoname.Text)
                   Assert.Equal("JL. INVOICE 2", F.tbinvoicetoaddress.Text)
                   Assert.Equal("P " & Cust, F.DGV1.Rows(0).Cells("prodname").Value)
                   Assert.Equal(1, F.DGV1.Rows.Count)
                   Assert.StartsWith("Status Packing : SELESAI DIPACKING ", F.lbstatuspacking.Text)
                   ' The delivery fee is typed and CalculatePrice is called by hand; 30,000 added
                   ' to the 170,000 subtotal gives the 200,000 that tax is charged on.
                   F.tbongkir.Text = "30000"
                   F.CalculatePrice()
                   Assert.Equal("170,000", F.tbsubtotal.Text)
                   ' With a GlobalTax of 11, for example, ppn would show 22,000 and the total
                   ' 222,000.
                   Assert.Equal(FNin(200000 * GlobalTax / 100, 0), F.tbppn.Text)
                   Assert.Equal(FNin(200000 + 200000 * GlobalTax / 100, 0), F.tbtotal.Text)
               End Sub)

        Dim Boxes As New List(Of String)
        ' Saving must raise no box and open the invoice window exactly once.
        Dim Shown = Invoices(Sub() F.BtnAdd.PerformClick(), Boxes)
        Assert.Empty(Boxes)
        Dim T As DataTable = Db.Rows("select transid, transcode, custid, subtotal, deliveryfee, taxinvoice, taxamount, grandtotal, addrtoname, addrtoaddress" &
                                     " from cy_transaction where orderid = @o", "o", Ids(0))
        Assert.Equal(1, T.Rows.Count)
        Dim Code As String = T.Rows(0)("transcode")
        Assert.Equal({Ids(1), "170000.00", "30000.00", "PENERIMA", "JL. MAWAR 1"}, {T.Rows(0)("custid"), T.Rows(0)("subtotal"), T.Rows(0)("deliveryfee"), T.Rows(0)("addrtoname"), T.Rows(0)("addrtoaddress")})
        ' Tax is checked against the rate stored on the invoice itself, 200,000 × rate / 100, so
        ' the check holds whatever GlobalTax was at save time.
        Assert.Equal(200000 * Val(T.Rows(0)("taxinvoice")) / 100, Val(T.Rows(0)("taxamount")))
        Assert.Equal(200000 + Val(T.Rows(0)("taxamount")), Val(T.Rows(0)("grandtotal")))
        Dim D As DataTable = Db.Rows("select prodid, qtytrans, subtotal, bpamount, prodcategory from cy_transactiondetail where transid = @t", "t", T.Rows(0)("transid"))
        Assert.Equal(1, D.Rows.Count)
        ' A bpamount of 3,400 is 2 % of the 170,000 line subtotal; the category comes from the
        ' product, not from the order line.
        Assert.Equal({Ids(2), "2.00", "170000.00", "3400.00", "CAT A"}, D.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())

        ' After saving, the order is gone from the pending grid even after a new search, and the
        ' customer fields are cleared.
        UI.Run(Sub()
                   Assert.Equal(-1, Screens.FindRow(F.DGV2, "orderidb", Ids(0)))
                   F.BtnSearch.PerformClick()
                   Assert.Equal(-1, Screens.FindRow(F.DGV2, "orderidb", Ids(0)))
                   Assert.Equal("", F.tbcustname.Text)
               End Sub)
        Assert.Single(Shown)
        ' The printed invoice uses CRInvoice, and its heading starts with the company name.
        Assert.StartsWith("CRInvoice" & vbLf & "CompanyName: " & GlobalCompanyName, Shown(0))
        Assert.Contains(Code, Shown(0))
        Assert.Contains("P " & Cust, Shown(0))
        Dim Mails = MailsTo(Email)
        Assert.Single(Mails)
        ' This takes the attachment part named after the invoice code, reads the text after its
        ' first blank line and stops at the first '-', which cannot occur in base64 and so marks
        ' the boundary line.
        Dim Attached As String = Mails(0).Substring(Mails(0).IndexOf("filename=" & Code & ".pdf")).Split({vbLf & vbLf}, StringSplitOptions.None)(1).Split("-"c)(0)
        ' Line breaks are removed before decoding, and the product name is expected as readable
        ' text in the decoded PDF.
        Assert.Contains("P " & Cust, Text.Encoding.UTF8.GetString(Convert.FromBase64String(Attached.Replace(vbLf, ""))))
    End Sub

    <Fact>
    Public Sub UnpackedCreditCannotBeSavedAndNoOrderIsRefused()
        Dim Cust As String = Db.Unique("UNPACKED ")
        Dim Credit = NewOrder(Cust & "A", "CREDIT", False)
        Dim Cash = NewOrder(Cust & "B", "CASH", False)
        Dim F = Office.Open(Of FTransactionAdd)("NTransactionAdd", "TRANSAKSI - TAMBAH", 41)
        ' With no order chosen, saving only shows a box.
        Assert.Equal({"Order Belum Dipilih"}, UI.Answer(Sub() F.BtnAdd.PerformClick()))
        UI.Run(Sub()
                   ' Unchecking the packing filter lists unpacked orders too.
                   F.cboxIsPacking.Checked = False
                   Choose(F, Cust, Credit(0))
                   Assert.Equal("Status Packing : BELUM DIPACKING", F.lbstatuspacking.Text)
                   ' An unpacked credit order cannot be saved, while an unpacked cash order can,
                   ' and its label says packing waits for payment confirmation.
                   Assert.False(F.BtnAdd.Enabled)
                   Choose(F, Cust, Cash(0))
                   Assert.Equal("Status Packing : AKAN DIPROSES SETELAH KONFIRMASI PEMBAYARAN", F.lbstatuspacking.Text)
                   Assert.True(F.BtnAdd.Enabled)
                   ' With the filter back on, the unpacked credit order drops out of the list but
                   ' the unpacked cash order stays.
                   F.cboxIsPacking.Checked = True
                   F.BtnSearch.PerformClick()
                   Assert.Equal(-1, Screens.FindRow(F.DGV2, "orderidb", Credit(0)))
                   Assert.NotEqual(-1, Screens.FindRow(F.DGV2, "orderidb", Cash(0)))
               End Sub)

        ' An order of a customer no longer active loads with blank delivery and invoice fields.
        Dim Gone = NewOrder(Cust & "C", "CASH", False)
        ' A customer with status 'D' loads with blank delivery fields, while the invoice-to name
        ' still comes from the order's custname.
        Db.Rows("update ax_customer set status = 'D' where custid = @c", "c", Gone(1))
        UI.Run(Sub()
                   Choose(F, Cust, Gone(0))
                   Assert.Equal({"", "", Cust & "C"}, {F.tbaddrtoname.Text, F.tbaddrtoaddress.Text, F.tbinvoicetoname.Text})
                   Assert.Equal(1, F.DGV1.Rows.Count)
               End Sub)
        ' An order with two status rows is refused, and the order loaded before is not saved for it.
        Dim Twice = NewOrder(Cust & "D", "CASH", False)
        ' A second status row for the same order makes choosing it end in a data error box.
        Db.Rows("insert into cy_orderstatus (orderid, takeorderstatus) values (@o, 'DONE')", "o", Twice(0))
        Assert.Equal({"Data Error" & vbCrLf & " Hubungi Office "}, UI.Answer(Sub() Choose(F, Cust, Twice(0))))
        Dim Boxes As New List(Of String)
        ' No invoice window opens and the form reports that no order is chosen, so the Gone order
        ' loaded earlier is not saved.
        Assert.Empty(Invoices(Sub() F.BtnAdd.PerformClick(), Boxes))
        Assert.Equal({"Order Belum Dipilih"}, Boxes)
    End Sub

    <Fact>
    Public Sub NewOrderFlagIsRefusedWhenAnOlderNewOrderInvoiceExists()
        Dim Cust As String = Db.Unique("NEWORDER ")
        Dim Ids = NewOrder(Cust, "CREDIT", True)
        ' An earlier invoice for the same customer, dated 20 days back and flagged isneworder 'T'.
        Db.Rows("insert into cy_transaction (transdate, custid, custname, isneworder) values (now() - interval 20 day, @id, @c, 'T')", "id", Ids(1), "c", Cust)
        Dim F = Office.Open(Of FTransactionAdd)("NTransactionAdd", "TRANSAKSI - TAMBAH", 41)
        UI.Run(Sub()
                   Choose(F, Cust, Ids(0))
                   F.cbNewOrder.Checked = True
               End Sub)
        Assert.Equal({"New Order Sudah Pernah Diinput**"}, UI.Answer(Sub() F.BtnAdd.PerformClick()))
        ' The refusal leaves no transaction for the order.
        Assert.Equal("0", Db.Value("select count(*) from cy_transaction where orderid = @o", "o", Ids(0)))
    End Sub

    <Fact>
    Public Sub LinkedCustomerGetsTheOutletDeliveryOrder()
        Dim Cust As String = Db.Unique("OUTLET ")
        ' The email is empty, but the outlet name links the customer to outlet '7'.
        Dim Ids = NewOrder(Cust, "CREDIT", True, "", "OUTLET " & Cust)
        Dim SetID As String = Db.Value("insert into ax_productset (prodsetname, prodcategory) values (@s, 'CAT S'); select last_insert_id()", "s", "SET " & Cust)
        ' A set line of 3 at 50,000 is added beside the product line, so the delivery order must
        ' carry two lines.
        Db.Rows("insert into cy_orderdetail (orderid, prodtype, prodsetid, prodsetname, qtyorder, price) values (@o, 'SET', @s, @sn, 3, 50000)", "o", Ids(0), "s", SetID, "sn", "SET " & Cust)
        Dim F = Office.Open(Of FTransactionAdd)("NTransactionAdd", "TRANSAKSI - TAMBAH", 41)
        UI.Run(Sub() Choose(F, Cust, Ids(0)))
        Assert.Single(Invoices(Sub() F.BtnAdd.PerformClick()))
        Dim TransID As String = Db.Value("select transid from cy_transaction where orderid = @o", "o", Ids(0))
        Assert.Equal("CAT S", Db.Value("select prodcategory from cy_transactiondetail where transid = @t and prodtranstype = 'SET'", "t", TransID))
        ' The delivery order's orderid column holds the invoice's transid, not the order id, which
        ' is why TransID is passed.
        Dim D As DataTable = Db.Rows("select h.outletid, h.outletname, d.prodtranstype, d.prodid, d.prodname, d.prodsetid, d.qty from bx_delivorder h" &
                                     " join bx_delivorderdetail d on d.delivorderid = h.delivorderid where h.orderid = @t order by d.id", "t", TransID)
        Assert.Equal(2, D.Rows.Count)
        ' The product line has prodsetid 0 and qty 2; the set line carries the set id in both
        ' prodid and prodsetid, with qty 3.
        Assert.Equal({"7", "OUTLET " & Cust, "PRODUCT", Ids(2), "P " & Cust, "0", "2.00"}, D.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        Assert.Equal({"7", "OUTLET " & Cust, "SET", SetID, "SET " & Cust, SetID, "3.00"}, D.Rows(1).ItemArray.Select(Function(v) v.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub ReprintFindsTheInvoiceAndShowsItAgain()
        Dim Cust As String = Db.Unique("REPRINT ")
        Dim Code As String = NewInvoice(Cust, "0")
        Dim F = Office.Open(Of FTransactionReprint)("NTransactionReprint", "REPRINT INVOICE", 42)
        Dim Row As Integer
        UI.Run(Sub()
                   F.tbsearch.Text = Cust
                   ' A range that ends yesterday must not find an invoice dated today; widening it
                   ' to today must find it.
                   F.DTP1A.Value = Today.AddDays(-3)
                   F.DTP1B.Value = Today.AddDays(-1)
                   F.BtnSearch.PerformClick()
                   Assert.Equal(0, F.DGV1.Rows.Count)
                   F.DTP1B.Value = Today
                   F.BtnSearch.PerformClick()
                   Row = Screens.FindRow(F.DGV1, "transcode", Code)
                   Assert.True(Row >= 0)
               End Sub)
        Dim Shown = Invoices(Sub() Screens.ClickCell(F.DGV1, Row, "ColSel"))
        Assert.Single(Shown)
        ' A taxinvoice of 0 makes the reprint use the non-tax report.
        Assert.StartsWith("CRInvoiceNonTax" & vbLf, Shown(0))
        Assert.Contains(Code, Shown(0))
        Assert.Contains("P " & Cust, Shown(0))
    End Sub

    <Fact>
    Public Sub MultipleInvoicesTwoOrdersInOneGo()
        Dim Cust As String = Db.Unique("MULTI ")
        Dim A = NewOrder(Cust & "A", "CREDIT", True)
        Dim B = NewOrder(Cust & "B", "CASH", False)
        ' The unpacked credit order is not offered for multiple invoicing, while the packed credit
        ' order and the unpacked cash order are.
        NewOrder(Cust & "C", "CREDIT", False)
        Dim F = Office.Open(Of FTransactionAddMultiple)("NTransactionAddMultiple", "TRANSAKSI - TAMBAH (MULTIPLE)", 43)
        UI.Run(Sub()
                   F.tbsearch.Text = Cust
                   F.BtnSearch.PerformClick()
                   ' The ids are compared after a numeric sort, so the grid's own row order does
                   ' not matter.
                   Assert.Equal({A(0), B(0)}, F.DGV1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("orderid").Value.ToString()).OrderBy(Function(id) Val(id)).ToArray())
               End Sub)
        Assert.Equal({"Order Belum Dipilih"}, UI.Answer(Sub() F.BtnAdd.PerformClick()))
        UI.Run(Sub()
                   F.DGV1.Rows(0).Cells("ColCheck").Value = True
                   F.DGV1.Rows(1).Cells("ColCheck").Value = True
               End Sub)
        ' Each checked order opens its own invoice window.
        Assert.Equal(2, Invoices(Sub() F.BtnAdd.PerformClick()).Count)
        ' Both grand totals must exceed the 170,000 subtotal of their single line.
        Assert.Equal("2", Db.Value("select count(*) from cy_transaction where orderid in (@a, @b) and grandtotal > 170000", "a", A(0), "b", B(0)))
        ' Invoiced orders leave the grid.
        UI.Run(Sub() Assert.Equal(0, F.DGV1.Rows.Count))
    End Sub

    <Fact>
    Public Sub PaymentCheckListsTheUnpaidInvoiceUntilConfirmed()
        Dim Cust As String = Db.Unique("PAYMENT ")
        Dim Code As String = NewInvoice(Cust, "11")
        Dim F = Office.Open(Of FPaymentTransCheck)("NPaymentCheck", "PAYMENT - CEK", 51)
        UI.Run(Sub()
                   F.tbsearch.Text = Cust
                   F.BtnSearch.PerformClick()
                   Assert.Equal(1, F.DGV1.Rows.Count)
               End Sub)
        ' Confirming with no invoice selected only shows a box.
        Assert.Equal({"Invoice Belum Dipilih"}, UI.Answer(Sub() F.BtnConfirm.PerformClick()))
        UI.Run(Sub()
                   Screens.ClickCell(F.DGV1, 0, "ColSel")
                   Assert.Equal(Code, F.tbtranscode.Text)
               End Sub)
        ' Answering YES to the question confirms the payment and shows a second box.
        Assert.Equal({"Konfirmasi Pembayaran" & vbCrLf & Code & "?", "Pembayaran Dikonfirmasi"}, UI.Answer(Sub() F.BtnConfirm.PerformClick(), "YES"))
        ' The payment is recorded as PAID with the current user's name and a payment date; a row
        ' without the date would not match.
        Assert.Equal("PAID " & MVariable.VUserName, Db.Value("select concat(paymentstatus, ' ', paymentname) from cy_transaction where transcode = @c and paymentdate is not null", "c", Code))
        ' A confirmed invoice drops out of the unpaid list.
        UI.Run(Sub() Assert.Equal(0, F.DGV1.Rows.Count))
    End Sub
End Class
