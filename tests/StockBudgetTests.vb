''' <summary>
''' Drives the stock-in, stock-out, reprint, stock-check and promotional-budget screens end to end:
''' rows are seeded with direct SQL, buttons are pressed inside UI.Run or UI.Answer, and the message
''' texts UI.Answer collects are compared with expected lists. Printed reports are captured by
''' Printed, which polls on a timer for the print popup and copies its report table before closing
''' it. SaveStock builds every stock document through Printed, and OnHand reads stock back through
''' the check screen. Names come from Db.Unique, so rows left by other runs never match. Test 1
''' expects on hand to fall from 50 to 40 after an invoice of 10, so stock documents and invoice
''' lines are counted together.
''' </summary>
Public Class StockBudgetTests
    ''' <summary>All stock and budget rights.</summary>
    Private ReadOnly All() As Integer = {61, 62, 63, 64, 71, 72}

    ''' <summary>A new product of a new category; gives its id.</summary>
    Private Function NewProduct(ByVal Name As String, Optional ByVal Category As String = "") As String
        ' The category falls back to the product name when none is given, so each product gets a
        ' category of its own. last_insert_id() runs in the same batch, so it returns the id of
        ' this product row.
        Return Db.Value("insert into ax_product (prodname, produnit, prodcategory, status) values (@n, 'PCS', @c, ''); select last_insert_id()", "n", Name, "c", If(Category = "", Name, Category))
    End Function

    ''' <summary>An active invoice with one line of the product.</summary>
    Private Sub Invoice(ByVal CustID As String, ByVal ProdID As String, ByVal Qty As String, ByVal Category As String, ByVal Value As String, ByVal BP As String)
        ' Two inserts in one batch: last_insert_id() in the second ties the detail line to the
        ' header just inserted. bpamount is worked out in SQL as value * bp / 100, so 1000000 at 2
        ' gives 20000, the earned budget the budget test expects.
        Db.Rows("insert into cy_transaction (transdate, custid, status) values (now(), @c, ''); " &
                "insert into cy_transactiondetail (transid, prodtranstype, prodid, prodcategory, qtytrans, subtotal, bppercentage, bpamount, status) values (last_insert_id(), 'PRODUCT', @p, @cat, @q, @v, @bp, @v * @bp / 100, '')",
                "c", CustID, "p", ProdID, "cat", Category, "q", Qty, "v", Value, "bp", BP)
    End Sub

    ''' <summary>
    ''' Runs the step, reading and closing the FPopUpPrint it shows: gives the printed rows (Nothing
    ''' when none was shown) and adds the texts of the other boxes to Texts.
    ''' </summary>
    Private Function Printed(ByVal StepAction As Action, ByVal Texts As List(Of String)) As DataTable
        ' Data stays Nothing unless the popup appeared, which is how a refused save shows up to
        ' callers.
        Dim Data As DataTable = Nothing
        Texts.AddRange(UI.Answer(Sub()
                                     ' A Forms timer ticks only while messages are pumped, so it
                                     ' fires while StepAction is blocked in a modal popup and
                                     ' reads that popup every 50 ms.
                                     Dim Tm As New Windows.Forms.Timer With {.Interval = 50}
                                     Dim Tick As EventHandler = Sub(sender, e)
                                                                    ' ToList takes a snapshot because closing a form
                                                                    ' changes Application.OpenForms during the loop.
                                                                    For Each P In Application.OpenForms.OfType(Of FPopUpPrint)().Where(Function(x) x.Visible).ToList()
                                                                        ' CType throws if the report source is not a
                                                                        ' CRStockInOut. The table is copied before Close, so
                                                                        ' the returned rows do not depend on the closed
                                                                        ' popup.
                                                                        Data = CType(P.CRV1.ReportSource, CRStockInOut).Data.Copy()
                                                                        P.Close()
                                                                    Next
                                                                End Sub
                                     AddHandler Tm.Tick, Tick
                                     Tm.Start()
                                     Try
                                         StepAction()
                                     Finally
                                         ' Finally stops and disposes the timer even when the step
                                         ' throws, so a stray tick cannot close a popup in a later
                                         ' step.
                                         Tm.Stop()
                                         Tm.Dispose()
                                     End Try
                                 End Sub))
        Return Data
    End Function

    ''' <summary>Fills a stock document of one line and saves it.</summary>
    Private Function SaveStock(ByVal F As FStockIN, ByVal Product As String, ByVal Qty As String, ByVal Texts As List(Of String)) As DataTable
        Return Printed(Sub()
                           F.tbremarks.Text = "test " & Product
                           F.cbproduct.SelectedIndex = F.cbproduct.FindStringExact(Product)
                           F.tbqty.Text = Qty
                           F.BtnAddLine.PerformClick()
                           ' The product box is blank again: a qty alone adds no line.
                           F.tbqty.Text = Qty
                           ' This second click is what yields "Pilih Produk", which is why every
                           ' successful save expects exactly that one text.
                           F.BtnAddLine.PerformClick()
                           ' A successful save prints the document, and Printed catches it. A
                           ' refused save shows no popup, so the result is Nothing.
                           F.BtnSave.PerformClick()
                       End Sub, Texts)
    End Function

    Private Function OnHand(ByVal Product As String) As String
        Dim F As FStockCheck = Office.Open(Of FStockCheck)("NStockCheck", "CHECK", All)
        Dim Qty As String = ""
        ' Qty is assigned inside the lambda and read only after UI.Run returns.
        UI.Run(Sub()
                   F.tbsearch.Text = Product
                   F.btnSearch.PerformClick()
                   Qty = F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", Product)).Cells("qtyonhand").Value
               End Sub)
        Return Qty
    End Function

    <Fact>
    Public Sub StockInPrintsTheDocumentAndCheckShowsStockOnHand()
        Dim Product As String = Db.Unique("SABUN")
        Dim ProdID As String = NewProduct(Product)
        Dim Texts As New List(Of String)
        ' A stock-in of 50 gives one printed line of type IN.
        Dim Doc As DataTable = SaveStock(Office.Open(Of FStockIN)("NStockIN", "STOCK - IN", All), Product, "50", Texts)
        Assert.Equal({"Pilih Produk"}, Texts)
        Assert.Equal(1, Doc.Rows.Count)
        Assert.Equal(Product, Doc.Rows(0)("prodname"))
        Assert.Equal(50.0, Val(Doc.Rows(0)("qty")))
        Assert.Equal("IN", Doc.Rows(0)("stocktype"))
        Assert.Equal(Db.Value("select stockcode from sx_stock s join sx_stockdetail d on d.stockid = s.stockid where d.prodid = @p", "p", ProdID), Doc.Rows(0)("stockcode"))
        Assert.StartsWith("IN-", Doc.Rows(0)("stockcode").ToString)
        Assert.Equal("50", OnHand(Product))

        ' Customer "0" with value and BP of 0: only the quantity matters here, and on hand drops
        ' from 50 to 40.
        Invoice("0", ProdID, "10", Product, "0", "0")
        Assert.Equal("40", OnHand(Product))
    End Sub

    <Fact>
    Public Sub StockOutRefusesMoreThanOnHand()
        Dim Product As String = Db.Unique("SIKAT")
        Dim ProdID As String = NewProduct(Product)
        ' Seeds an IN document of 50 straight in the tables. The invoice below takes 10, leaving
        ' 40 on hand.
        Db.Rows("insert into sx_stock (stockcode, stocktype, stockdate, status) values ('T', 'IN', now(), ''); insert into sx_stockdetail (stockid, prodid, qty, status) values (last_insert_id(), @p, 50, '')", "p", ProdID)
        Invoice("0", ProdID, "10", Product, "0", "0")
        Dim F As FStockOUT = Office.Open(Of FStockOUT)("NStockOUT", "STOCK - OUT", All)

        Dim Texts As New List(Of String)
        ' 45 is more than the 40 on hand, so the save is refused and no popup appears.
        Assert.Null(SaveStock(F, Product, "45", Texts))
        Assert.Equal({"Pilih Produk", "STOCK TIDAK CUKUP" & vbCrLf & Product}, Texts)
        ' The refusal writes no OUT document for the product.
        Assert.Equal("0", Db.Value("select count(*) from sx_stockdetail d join sx_stock s on s.stockid = d.stockid where d.prodid = @p and s.stocktype = 'OUT'", "p", ProdID))

        Texts.Clear()
        UI.Run(Sub()
                   ' A selection is set first so the assert shows that ClearData resets it to -1
                   ' and empties the grid.
                   F.cbproduct.SelectedIndex = 0
                   F.ClearData()
                   Assert.Equal({-1, 0}, {F.cbproduct.SelectedIndex, F.DGV1.Rows.Count})
                   Assert.Equal("", F.cbproduct.Text)
               End Sub)
        ' The same screen is reused after the refusal. Taking out 5 leaves 40 - 5 = 35.
        Dim Doc As DataTable = SaveStock(F, Product, "5", Texts)
        Assert.Equal({"Pilih Produk"}, Texts)
        Assert.Equal("OUT", Doc.Rows(0)("stocktype"))
        Assert.Equal("35", OnHand(Product))
    End Sub

    <Fact>
    Public Sub ReprintShowsAStockDocumentAgain()
        Dim Product As String = Db.Unique("SAMPO")
        NewProduct(Product)
        Dim Texts As New List(Of String)
        Dim Doc As DataTable = SaveStock(Office.Open(Of FStockIN)("NStockIN", "STOCK - IN", All), Product, "50", Texts)
        Dim Code As String = Doc.Rows(0)("stockcode")

        Dim F As FStockInOutReprint = Office.Open(Of FStockInOutReprint)("NStockReprint", "STOCK - REPRINT", All)
        UI.Run(Sub()
                   ' A search on OUT must not list the IN document just saved.
                   F.cbtype.Text = "OUT"
                   F.btnSearch.PerformClick()
                   Assert.Equal(-1, Screens.FindRow(F.DGV1, "stockcode", Code))
                   F.cbtype.Text = "IN"
                   F.btnSearch.PerformClick()
               End Sub)
        ' Clicking ColSel on the document's row reprints it, and Printed catches the popup.
        Dim Again As DataTable = Printed(Sub() Screens.ClickCell(F.DGV1, Screens.FindRow(F.DGV1, "stockcode", Code), "ColSel"), Texts)
        ' Texts was not cleared, so "Pilih Produk" is left from SaveStock: the reprint itself adds
        ' no message.
        Assert.Equal({"Pilih Produk"}, Texts)
        Assert.Equal(Doc.Rows(0).ItemArray, Again.Rows(0).ItemArray)
        Assert.Equal(1, Again.Rows.Count)
    End Sub

    <Fact>
    Public Sub BudgetIsEarnedByInvoicesClaimedAndAdjusted()
        Dim Category As String = Db.Unique("CAT")
        Dim Customer As String = Db.Unique("TOKO")
        Dim CustID As String = Db.Value("insert into ax_customer (custname, custtypename, status) values (@n, 'RETAIL', ''); select last_insert_id()", "n", Customer)
        ' An invoice of 1,000,000 at 2 percent earns 20,000 of budget in the category.
        Invoice(CustID, NewProduct(Db.Unique("P"), Category), "1", Category, "1000000", "2")
        ' Clears the default instance held by My.Forms, so a later access builds a new screen
        ' instead of reusing one from an earlier test.
        UI.Run(Sub() SyviLor.My.MyProject.Forms.FPromotionalBudget = Nothing)
        Dim F As FPromotionalBudget = Office.Open(Of FPromotionalBudget)("NBPManage", "BUDGET PROMOSI", All)

        ' The customer is picked in FSearchCustomer, which hands it to the screen.
        UI.Run(Sub()
                   ' BtnCustomer shows FSearchCustomer modally, and this timer fills it in while
                   ' it is open. Stop comes first in the tick, so a tick cannot run again while
                   ' the search runs.
                   Dim Tm As New Windows.Forms.Timer With {.Interval = 50}
                   Dim Tick As EventHandler = Sub(sender, e)
                                                  For Each S In Application.OpenForms.OfType(Of FSearchCustomer)().Where(Function(x) x.Visible).ToList()
                                                      Tm.Stop()
                                                      S.tbkeyword.Text = Customer
                                                      S.BtnSearch.PerformClick()
                                                      Screens.ClickCell(S.DGV1, 0, "ColSel")
                                                  Next
                                              End Sub
                   AddHandler Tm.Tick, Tick
                   Tm.Start()
                   F.BtnCustomer.PerformClick()
                   Tm.Dispose()
               End Sub)
        UI.Run(Sub()
                   Assert.Equal(Customer, F.tbcustname.Text)
                   ' The amounts are shown with thousands separators.
                   Assert.Equal("20,000", F.tbearned.Text)
                   Assert.Equal("20,000", F.tbbalance.Text)
                   Assert.Equal("20,000", F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodcategory", Category)).Cells("balance").Value)
               End Sub)

        ' Claim picks the category, fills amount and remarks, presses the given button and returns
        ' the message texts shown.
        Dim Claim = Function(Btn As Button, Amount As String) UI.Answer(Sub()
                                                                            F.cbcategory.SelectedIndex = F.cbcategory.FindStringExact(Category)
                                                                            F.tbamount.Text = Amount
                                                                            F.tbremarks.Text = "promo " & Amount
                                                                            Btn.PerformClick()
                                                                        End Sub)
        ' 25,000 exceeds the 20,000 balance, so the claim is refused and the message gives the
        ' remaining amount.
        Assert.Equal({"BUDGET TIDAK CUKUP" & vbCrLf & "Sisa " & Category & " : 20,000"}, Claim(F.BtnClaim, "25000"))
        ' A claim of 15,000 is accepted, leaving 20,000 - 15,000 = 5,000.
        Assert.Equal({"Data Disimpan"}, Claim(F.BtnClaim, "15000"))
        UI.Run(Sub() Assert.Equal("5,000", F.tbbalance.Text))
        ' An adjustment adds to the balance: 5,000 + 1,000 = 6,000.
        Assert.Equal({"Data Disimpan"}, Claim(F.BtnAdjust, "1000"))
        UI.Run(Sub()
                   Assert.Equal({"20,000", "15,000", "1,000", "6,000"}, {F.tbearned.Text, F.tbclaimed.Text, F.tbadjusted.Text, F.tbbalance.Text})
               End Sub)
        ' Ordered by id, so the claim row comes before the adjustment row. Amounts are stored with
        ' two decimals.
        Dim Rows As DataTable = Db.Rows("select bptype, prodcategory, amount, remarks, custname from bp_transaction where custid = @c order by id", "c", CustID)
        Assert.Equal({"CLAIM", Category, "15000.00", "promo 15000", Customer}, Rows.Rows(0).ItemArray.Select(Function(v) v.ToString))
        Assert.Equal({"ADJUST", Category, "1000.00", "promo 1000", Customer}, Rows.Rows(1).ItemArray.Select(Function(v) v.ToString))
    End Sub

    <Fact>
    Public Sub EmptyLinesAreRefused()
        Dim Product As String = Db.Unique("SIKAT")
        NewProduct(Product)
        Dim F As FStockIN = Office.Open(Of FStockIN)("NStockIN", "STOCK - IN", All)
        ' Three refusals in turn: saving with no lines gives "Belum Ada Barang", a quantity with
        ' no product gives "Pilih Produk", and a product with a quantity of 0 gives "Isi Qty".
        Dim Texts = UI.Answer(Sub()
                                  F.ClearData()
                                  F.BtnSave.PerformClick()
                                  F.tbqty.Text = "5"
                                  F.BtnAddLine.PerformClick()
                                  F.cbproduct.SelectedIndex = F.cbproduct.FindStringExact(Product)
                                  F.tbqty.Text = "0"
                                  F.BtnAddLine.PerformClick()
                              End Sub)
        Assert.Equal({"Belum Ada Barang", "Pilih Produk", "Isi Qty"}, Texts)
        UI.Run(Sub() Assert.Equal(0, F.DGV1.Rows.Count))
    End Sub

    <Fact>
    Public Sub ClaimNeedsItsRightAndTheBudgetOfItsCategory()
        Dim Category As String = Db.Unique("CAT")
        Dim Other As String = Db.Unique("LAIN")
        ' Only Category earns budget: 100,000 at 10 percent gives 10,000. Other has a product but
        ' no invoices, so its balance is 0.
        Invoice("0", NewProduct(Db.Unique("P"), Category), "1", Category, "100000", "10")
        NewProduct(Db.Unique("P"), Other)
        ' Opened with the single right 71, under which BtnAdjust is hidden.
        Dim F As FPromotionalBudget = Office.Open(Of FPromotionalBudget)("NBPManage", "BUDGET PROMOSI", 71)
        Dim Texts = UI.Answer(Sub()
                                  Assert.False(F.BtnAdjust.Visible)
                                  ' SetCustomerData sets the customer directly, without the search
                                  ' screen.
                                  F.SetCustomerData("0", "TOKO", "RETAIL")
                                  F.cbcategory.SelectedIndex = F.cbcategory.FindStringExact(Other)
                                  F.tbamount.Text = "1000"
                                  F.BtnClaim.PerformClick()
                                  ' A negative amount is refused with "Isi Jumlah" rather than the
                                  ' budget message.
                                  F.tbamount.Text = "-1000"
                                  F.BtnClaim.PerformClick()
                              End Sub)
        Assert.Equal({"BUDGET TIDAK CUKUP" & vbCrLf & "Sisa " & Other & " : 0", "Isi Jumlah"}, Texts)
        ' Neither refused claim wrote a row for Other.
        Assert.Equal("0", Db.Value("select count(*) from bp_transaction where prodcategory = @c", "c", Other))
    End Sub
End Class
