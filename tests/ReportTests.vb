Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Each test makes its data under names from Db.Unique and filters the reports by them, so rows
''' from other tests in the same tables stay out of the asserted columns.
''' </summary>
Public Class ReportTests
    ''' <summary>A fresh report screen of a menu key in the office window of a new user with the report rights.</summary>
    Private Function Screen(Of T As Form)(ByVal Key As String, ByVal Caption As String) As T
        Dim Main As FXMainoffice = Office.Window(101, 102, 103, 104, 105, 106, 107, 108)
        ' The menu opens the default instance of a report screen: a new one loads its pickers again.
        UI.Run(Sub() SyviLor.My.MyProject.Forms.GetType().GetProperty(GetType(T).Name).SetValue(SyviLor.My.MyProject.Forms, Nothing))
        Return Office.Open(Of T)(Main, Key, Caption)
    End Function

    ''' <summary>The report the viewer shows (Nothing when none).</summary>
    Private Function Shown(ByVal Viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As ReportDocument
        Dim R As ReportDocument = Nothing
        ' ReportSource is read inside UI.Run, like every other control access here, and passed out
        ' through the captured variable.
        UI.Run(Sub() R = Viewer.ReportSource)
        Return R
    End Function

    ''' <summary>The lines of the viewer's heading ("parameter: value").</summary>
    Private Function HeadingLines(ByVal Viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As String()
        ' The heading is split on CRLF with empty lines kept, so a test can match a whole line
        ' such as "CustType: X".
        Return Viewer.Heading.Text.Split({vbCrLf}, StringSplitOptions.None)
    End Function

    ''' <summary>A column of the report's rows, as text.</summary>
    Private Function Col(ByVal R As ReportDocument, ByVal Name As String) As String()
        ' Convert.ToString turns DBNull into "", so null cells compare as empty text.
        Return R.Data.Rows.Cast(Of DataRow).Select(Function(x) Convert.ToString(x(Name))).ToArray()
    End Function

    ''' <summary>A customer of a type and category (the type added to the picker's list); gives its id.</summary>
    Private Function Customer(ByVal Name As String, ByVal Type As String, Optional ByVal Category As String = "") As String
        ' The type row is inserted only when no row has that name, so repeated calls with one type
        ' leave a single entry in the picker.
        Db.Rows("insert into ax_customertype (custtypename, status) select @t, '' from dual where not exists (select 1 from ax_customertype where custtypename = @t)", "t", Type)
        Return Db.Value("insert into ax_customer (custname, custtypename, custcategory, status) values (@n, @t, @c, ''); select last_insert_id()", "n", Name, "t", Type, "c", Category)
    End Function

    ''' <summary>
    ''' An invoice of the customer, Days ago, with a line per value (qty 2, earning 2% promotion
    ''' budget in the category); subtotal is their sum, tax 11%, delivery 10.
    ''' </summary>
    Private Function Invoice(ByVal CustID As String, ByVal Code As String, ByVal Days As Integer, ByVal Paid As String, ByVal Category As String, ParamArray Values() As Integer) As String
        ' The header copies the customer's name, type and category from ax_customer, dated Days
        ' back from now, with a delivery fee of 10. Its totals are set once the lines are in.
        Dim ID As String = Db.Value("insert into cy_transaction (transcode, transdate, custid, custname, custtypename, custcategory, deliveryfee, paymentstatus, status) " &
                                    "select @code, now() - interval @days day, custid, custname, custtypename, custcategory, 10, @paid, '' from ax_customer where custid = @c; select last_insert_id()",
                                    "code", Code, "days", Days.ToString, "paid", Paid, "c", CustID)
        For i = 0 To Values.Length - 1
            ' Each line is qty 2 at half its value, so price × qty is the value. bpamount is 2% of
            ' it, so 100,000 earns 2,000.
            Db.Rows("insert into cy_transactiondetail (transid, prodtranstype, prodname, prodcategory, qtytrans, produnit, price, subtotal, bpamount, status) values (@t, 'PRODUCT', @n, @cat, 2, 'PCS', @v / 2, @v, @v * 0.02, '')",
                    "t", ID, "n", Code & "-" & i, "cat", Category, "v", Values(i).ToString)
        Next
        ' For values 1,000 and 500: subtotal 1,500, tax 165, and grandtotal 1,500 × 1.11 + 10 =
        ' 1,675.
        Db.Rows("update cy_transaction set subtotal = @s, taxamount = @s * 0.11, grandtotal = @s * 1.11 + 10 where transid = @t", "s", Values.Sum().ToString, "t", ID)
        Return ID
    End Function

    Private Sub Pick(ByVal Cb As ComboBox, ByVal Value As String)
        ' FindStringExact gives -1 for text not in the list, which clears the selection and makes
        ' the check below fail.
        Cb.SelectedIndex = Cb.FindStringExact(Value)
        Assert.Equal(Value, Cb.Text)
    End Sub

    ''' <summary>Clicks the button and saves FReportTrans's SFD1 (Mono's dialog) as the file; gives the texts of the boxes.</summary>
    Private Function SaveCsv(ByVal F As FReportTrans, ByVal Btn As Button, ByVal File As String) As List(Of String)
        ' Member reads a private field of the FileDialog base on SFD1 by name, to reach the
        ' controls of the open dialog.
        Dim Member = Function(Name As String) GetType(FileDialog).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F.SFD1)
        Return UI.Answer(Sub()
                             ' The click does not return until the modal save dialog closes. The
                             ' timer, started first, ticks in the dialog's loop every 50 ms until
                             ' a visible DialogForm is up. It then stops itself so that it acts
                             ' only once, checks the suggested name, types the file and presses
                             ' save.
                             Dim Tm As New Windows.Forms.Timer With {.Interval = 50}
                             AddHandler Tm.Tick, Sub()
                                                     If Not Application.OpenForms.Cast(Of Form).Any(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm") Then Exit Sub
                                                     Tm.Stop()
                                                     Assert.EndsWith("_LAPORAN TRANSAKSI DETAIL", F.SFD1.FileName)
                                                     CType(Member("fileNameComboBox"), ComboBox).Text = File
                                                     CType(Member("openSaveButton"), Button).PerformClick()
                                                 End Sub
                             Tm.Start()
                             Try
                                 Btn.PerformClick()
                             Finally
                                 Tm.Dispose()
                             End Try
                         End Sub)
    End Function

    ''' <summary>Two invoices of two customers of a new type: INV-1 with two lines, INV-2 with one.</summary>
    Private Function TwoInvoices(ByVal Type As String) As String()
        ' INV-1 of A has lines of 1,000 and 500 (subtotal 1,500), and INV-2 of B has one line of
        ' 2,000. Both are dated today, unpaid, category GROSIR.
        Dim A As String = Db.Unique("TOKO A"), B As String = Db.Unique("TOKO B")
        Invoice(Customer(A, Type, "GROSIR"), Type & "-1", 0, "", "CAT", 1000, 500)
        Invoice(Customer(B, Type, "GROSIR"), Type & "-2", 0, "", "CAT", 2000)
        Return {A, B}
    End Function

    <Fact>
    Public Sub TransactionReportShowsDetailSummaryAndRekap()
        Dim Type As String = Db.Unique("TT")
        Dim Names = TwoInvoices(Type)
        Dim F As FReportTrans = Screen(Of FReportTrans)("NReportTransaction", "REPORT TRANSAKSI")
        UI.Run(Sub()
                   ' Filtering by the new type and GROSIR leaves only the two invoices made above.
                   Pick(F.cbcusttypeb, Type)
                   Pick(F.cbcustcatb, "GROSIR")
                   F.rbdetailb.Checked = True
                   F.BtnProsesB.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.IsType(Of CRRepTransDetail)(R)
        ' The detail has one row per invoice line, named code-index, in invoice order.
        Assert.Equal({Type & "-1-0", Type & "-1-1", Type & "-2-0"}, Col(R, "prodname"))
        Assert.Equal({Names(0), Names(0), Names(1)}, Col(R, "custname"))
        ' The subtotal is the invoice's own, repeated on both lines of INV-1.
        Assert.Equal({1500.0, 1500.0, 2000.0}, Col(R, "subtotal").Select(Function(x) Val(x)))
        Assert.Equal({"RepTitle", "Laporan Transaksi Detail"}, {R.ParameterValues(0).Key, R.ParameterValues(0).Value})
        Assert.Contains("CustType: " & Type, HeadingLines(F.CRV1))
        Assert.Contains("Laporan Transaksi Detail", F.CRV1.Heading.Text)

        UI.Run(Sub()
                   ' The user's current cell is in the detail's last column, which the summary lacks.
                   F.CRV1.Grid.CurrentCell = F.CRV1.Grid.Rows(0).Cells(F.CRV1.Grid.Columns.Count - 1)
                   F.rbsummaryb.Checked = True
                   F.BtnProsesB.PerformClick()
               End Sub)
        R = Shown(F.CRV1)
        Assert.IsType(Of CRRepTransSummary)(R)
        Assert.Equal(Names, Col(R, "custname"))
        ' The summary's grandtotal is subtotal plus 11%, without the delivery fee: 1,500 × 1.11 =
        ' 1,665 and 2,000 × 1.11 = 2,220. The fee of 10 has its own column.
        Assert.Equal({1665.0, 2220.0}, Col(R, "grandtotal").Select(Function(x) Val(x)))
        Assert.Equal({10.0, 10.0}, Col(R, "delivfee").Select(Function(x) Val(x)))

        ' The rekap runs from the other tab's button, with none of its filters picked.
        UI.Run(Sub() F.BtnProsesA.PerformClick())
        R = Shown(F.CRV1)
        Assert.IsType(Of CRRepTransRekap)(R)
        ' The rekap can hold other tests' types, so its rows are narrowed to the new one. The
        ' expected amounts before tax are each customer's 1,500 and 2,000.
        Dim Rekap = R.Data.Rows.Cast(Of DataRow).Where(Function(x) x("custtypename").ToString = Type).ToList()
        Assert.Equal({1500.0, 2000.0}, Rekap.Select(Function(x) Val(x("subtotalbfrtax"))))
    End Sub

    <Fact>
    Public Sub TransactionCsvHasFiltersTitlesAndTotalsOncePerInvoice()
        ' A value with a comma is quoted; the rows' values have their commas made spaces.
        Dim Type As String = Db.Unique("TC,")
        ' Plain is the type as expected in the row cells, with commas turned into spaces, so each
        ' row splits into exactly 19 cells.
        Dim Plain As String = Type.Replace(",", " ")
        Dim Names = TwoInvoices(Type)
        Dim F As FReportTrans = Screen(Of FReportTrans)("NReportTransaction", "REPORT TRANSAKSI")
        ' The file is named after the type in the temp folder and deleted once read.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), Type & ".csv")
        UI.Run(Sub()
                   Pick(F.cbcusttypeb, Type)
                   F.rbdetailb.Checked = True
               End Sub)
        Assert.Equal({"CSV Disimpan"}, SaveCsv(F, F.BtnCSVB, File))
        Dim Lines = IO.File.ReadAllLines(File)
        IO.File.Delete(File)
        ' The period defaults to the first of this month through today. 17 commas pad the two-cell
        ' filter line to the header's 19 columns.
        Dim Periode As String = Format(New Date(Now.Year, Now.Month, 1), "dd / MM / yyyy") & "  -  " & Format(Now, "dd / MM / yyyy")
        Assert.Equal("PERIODE," & Periode & New String(","c, 17), Lines(0))
        ' The type contains a comma, so it is quoted here.
        Assert.Equal("TIPE,""" & Type & """" & New String(","c, 17), Lines(1))
        Assert.StartsWith("KATEGORI,", Lines(2))
        Assert.StartsWith("KEYWORD,", Lines(3))
        Assert.Equal("NO. INV,NEW ORDER,TANGGAL INV,CUSTOMER,TIPE,KATEGORI,PEMBAYARAN,KET. ORDER,KET. INVOICE,SUBTOTAL,ONGKIR,PPN,GRANDTOTAL,PRODUCT,QTY,UNIT,PRICE,DISC(%),SUBTOTAL ITEM", Lines(4))
        ' Eight lines: four filter lines, the header, and one line for each of the three invoice
        ' lines.
        Assert.Equal(8, Lines.Length)
        Dim Cells = Lines.Skip(5).Select(Function(x) x.Split(","c)).ToList()
        Assert.Equal({Plain & "-1", Plain & "-1", Plain & "-2"}, Cells.Select(Function(x) x(0)))
        Assert.Equal({Names(0), Names(0), Names(1)}, Cells.Select(Function(x) x(3)))
        ' subtotal, ongkir, ppn and grandtotal on an invoice's first line only
        Assert.Equal({"1500.00", "10.00", "165.00", "1675.00"}, Cells(0).Skip(9).Take(4))
        ' The second line of INV-1 leaves the four total cells empty.
        Assert.Equal({"", "", "", ""}, Cells(1).Skip(9).Take(4))
        ' INV-2: 2,000, fee 10, tax 220, and 2,000 × 1.11 + 10 = 2,230.
        Assert.Equal({"2000.00", "10.00", "220.00", "2230.00"}, Cells(2).Skip(9).Take(4))
        Assert.Equal({Plain & "-1-1", "2.00", "PCS", "250.00", "0.00", "500.00"}, Cells(1).Skip(13))
    End Sub

    <Fact>
    Public Sub TransactionRangeIsAtMost31DaysAndAReversedRangeIsItsStartDay()
        Dim Type As String = Db.Unique("TR")
        Invoice(Customer(Db.Unique("TOKO"), Type), Type, 0, "", "CAT", 100)
        Dim F As FReportTrans = Screen(Of FReportTrans)("NReportTransaction", "REPORT TRANSAKSI")
        Dim Texts = UI.Answer(Sub()
                                  Pick(F.cbcusttypeb, Type)
                                  ' 32 days back to today is refused on both tabs with the range
                                  ' message, and no report is shown.
                                  F.DTP1B.Value = Today.AddDays(-32)
                                  F.DTP2B.Value = Today
                                  F.BtnProsesB.PerformClick()
                                  F.DTP1A.Value = Today.AddDays(-32)
                                  F.DTP2A.Value = Today
                                  F.BtnProsesA.PerformClick()
                                  Assert.Null(F.CRV1.ReportSource)
                                  ' 31 days back is accepted, but a keyword that matches no one
                                  ' gives "Tidak ada Data" and still no report.
                                  F.DTP1B.Value = Today.AddDays(-31)
                                  F.tbsearchb.Text = Db.Unique("NOBODY")
                                  F.BtnProsesB.PerformClick()
                                  Assert.Null(F.CRV1.ReportSource)
                                  F.tbsearchb.Text = ""
                                  ' With the end before the start, the end is moved to the start
                                  ' day, today, and the report runs without a message.
                                  F.DTP1B.Value = Today
                                  F.DTP2B.Value = Today.AddDays(-3)
                                  F.BtnProsesB.PerformClick()
                                  Assert.Equal(Today, F.DTP2B.Value.Date)
                              End Sub)
        ' Three messages in all, since the reversed range gives none.
        Assert.Equal({"Maksimal Rentang Tanggal 31 Hari", "Maksimal Rentang Tanggal 31 Hari", "Tidak ada Data"}, Texts)
        Dim R As ReportDocument = Shown(F.CRV1)
        ' The report shows the type's one invoice of today, and the heading shows a one-day
        ' period.
        Assert.Equal({Type}, Col(R, "custtypename"))
        Assert.Contains("Periode: " & Format(Today, "dd / MM / yyyy") & "  -  " & Format(Today, "dd / MM / yyyy"), HeadingLines(F.CRV1))
    End Sub

    <Fact>
    Public Sub CustomerReportListsTheCustomersOfTheType()
        Dim Type As String = Db.Unique("TY")
        Dim A As String = Db.Unique("CA"), B As String = Db.Unique("CB")
        ' B is inserted before A, and a customer of another type is added too. The report is
        ' expected to list only the type's two customers, with A first.
        Customer(B, Type)
        Customer(A, Type)
        Customer(Db.Unique("CX"), Db.Unique("LAIN"))
        Dim F As FReportCustomer = Screen(Of FReportCustomer)("NReportCustomer", "REPORT CUSTOMER")
        UI.Run(Sub()
                   Pick(F.cbsearchcusttypea, Type)
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.Equal({A, B}, Col(R, "custname"))
        ' The heading labels the customer type as Kategori.
        Assert.Contains("Kategori: " & Type, HeadingLines(F.CRV1))
        ' The viewer's grid has one row per customer.
        UI.Run(Sub() Assert.Equal(2, F.CRV1.Grid.Rows.Count))
    End Sub

    <Fact>
    Public Sub PricelistReportShowsTheItemsAndPricesOfTheList()
        Dim PL As String = Db.Unique("PL")
        Dim ID As String = Db.Value("insert into ax_pricelist (plname, status) values (@n, ''); select last_insert_id()", "n", PL)
        ' SABUN is active by the column default, LAMA has status D and is expected to be left out,
        ' and the set PAKET has isactive F.
        Db.Rows("insert into pl_pricelist (plid, plname, pltype, prodname, defprice, status) values (@id, @n, 'PRODUCT', 'SABUN', 1000, ''), (@id, @n, 'PRODUCT', 'LAMA', 9, 'D'); " &
                "insert into pl_pricelist (plid, plname, pltype, prodname, prodsetname, defprice, isactive, status) values (@id, @n, 'SET', '', 'PAKET', 5000, 'F', '')", "id", ID, "n", PL)
        Dim F As FReportPricelist = Screen(Of FReportPricelist)("NReportPriceList", "REPORT. PRICELIST")
        UI.Run(Sub()
                   Pick(F.cbpricelista, PL)
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        ' A set row's name comes from prodsetname. Prices show two decimals, and isactive shows as
        ' AKTIF or TIDAK AKTIF.
        Assert.Equal({"SABUN", "PAKET"}, Col(R, "prodname"))
        Assert.Equal({"1000.00", "5000.00"}, Col(R, "defprice"))
        Assert.Equal({"AKTIF", "TIDAK AKTIF"}, Col(R, "isactive"))
        Assert.Contains("PriceList: " & PL, HeadingLines(F.CRV1))
    End Sub

    <Fact>
    Public Sub OrderReportListsTheLinesOfThePeriodsOrders()
        Dim Type As String = Db.Unique("TO")
        Dim Name As String = Db.Unique("TOKO")
        Dim CustID As String = Customer(Name, Type, "GROSIR")
        ' Each order has a product line, SABUN 2 at 1,000 with 10% and 50 off, and a set line,
        ' PAKET 1 at 5,000.
        Dim Order = Function(Code As String, Days As Integer, Status As String) Db.Value(
            "insert into cy_order (ordercode, orderdate, custid, custname, custtypename, status) values (@code, now() - interval @d day, @c, @n, @t, @s); set @o = last_insert_id(); " &
            "insert into cy_orderdetail (orderid, prodtype, prodname, prodsetname, qtyorder, price, discp, discn, produnit) values (@o, 'PRODUCT', 'SABUN', '0', 2, 1000, 10, 50, 'PCS'), (@o, 'SET', '', 'PAKET', 1, 5000, 0, 0, 'PKT'); select @o",
            "code", Code, "d", Days.ToString, "c", CustID, "n", Name, "t", Type, "s", Status)
        ' Only NOW is expected in the report. BATAL has status D, and LAMA is 40 days old, before
        ' the first of the month.
        Order(Type & "-NOW", 0, "")
        Order(Type & "-BATAL", 0, "D")
        Order(Type & "-LAMA", 40, "")
        Dim F As FReportOrder = Screen(Of FReportOrder)("NReportOrder", "REPORT ORDER")
        UI.Run(Sub()
                   Pick(F.cbcusttypea, Type)
                   Pick(F.cbcustcata, "GROSIR")
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.IsType(Of CRRepOrderDetail)(R)
        Assert.Equal({Type & "-NOW", Type & "-NOW"}, Col(R, "ordercode"))
        Assert.Equal({"SABUN", "PAKET"}, Col(R, "prodname"))
        ' SABUN: (1,000 − 10% − 50) × 2 = 850 × 2 = 1,700. PAKET: 5,000 × 1.
        Assert.Equal({"1700.00", "5000.00"}, Col(R, "subtotalitem"))
        ' The parameters come in this order, with the title first.
        Assert.Equal({"RepTitle", "Periode", "CustType", "CustCategory", "VKeyword"}, R.ParameterValues.Select(Function(x) x.Key))
        Assert.Equal({"Tidak ada Data"}, UI.Answer(Sub()
                                                       F.tbsearcha.Text = Db.Unique("NOBODY")
                                                       F.BtnProsesA.PerformClick()
                                                   End Sub))
    End Sub

    <Fact>
    Public Sub PiutangListsTheUnpaidInvoiceNotThePaidOne()
        Dim Type As String = Db.Unique("TP")
        Dim CustID As String = Customer(Db.Unique("TOKO"), Type)
        ' Two invoices, both 5 days old: one unpaid and one PAID. Only the unpaid one is owed.
        Invoice(CustID, Type & "-UNPAID", 5, "", "CAT", 1000)
        Invoice(CustID, Type & "-PAID", 5, "PAID", "CAT", 1000)
        Dim F As FReportPiutang = Screen(Of FReportPiutang)("NReportPiutang", "REPORT PIUTANG")
        UI.Run(Sub()
                   Pick(F.cbcusttypea, Type)
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.Equal({Type & "-UNPAID"}, Col(R, "transcode"))
        ' Age is in days, here 5. The grandtotal is 1,000 × 1.11 + 10 = 1,120.
        Assert.Equal({"5"}, Col(R, "age"))
        Assert.Equal({"1120.00"}, Col(R, "grandtotal"))
    End Sub

    <Fact>
    Public Sub StockReportShowsThePeriodsInAndOutAndStockOnHand()
        Dim Product As String = Db.Unique("SIKAT")
        ' The product's category is its own unique name, so picking the category selects this
        ' product alone.
        Dim ProdID As String = Db.Value("insert into ax_product (prodname, produnit, prodcategory, status) values (@n, 'PCS', @n, ''); select last_insert_id()", "n", Product)
        Dim Stock = Sub(Type As String, Days As Integer, Qty As String) Db.Rows("insert into sx_stock (stockcode, stocktype, stockdate, status) values ('T', @t, now() - interval @d day, ''); insert into sx_stockdetail (stockid, prodid, qty, status) values (last_insert_id(), @p, @q, '')",
                                                                                "t", Type, "d", Days.ToString, "p", ProdID, "q", Qty)
        ' 50 in today, 7 in 40 days ago, and 5 out today.
        Stock("IN", 0, "50")
        Stock("IN", 40, "7")
        Stock("OUT", 0, "5")
        Dim F As FReportStock = Screen(Of FReportStock)("NReportStock", "Rep. STOCK")
        UI.Run(Sub()
                   Pick(F.cbcategorya, Product)
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.Equal({Product}, Col(R, "prodname"))
        ' The period's in and out are 50 and 5. On hand counts every movement: 50 + 7 − 5 = 52.
        Assert.Equal({50.0, 5.0, 52.0}, {Val(Col(R, "qtyin")(0)), Val(Col(R, "qtyout")(0)), Val(Col(R, "qtyonhand")(0))})
        ' the stock check screen's figure
        Assert.Equal(Db.Value("select qtyonhand from v_stockonhand where prodid = @p", "p", ProdID), Col(R, "qtyonhand")(0))
    End Sub

    <Fact>
    Public Sub BudgetReportsShowTheBudgetScreensFigures()
        Dim Category As String = Db.Unique("BC")
        Dim Name As String = Db.Unique("TOKO")
        Dim CustID As String = Customer(Name, "RETAIL")
        ' A product in the new category makes the category appear in the pickers.
        Db.Rows("insert into ax_product (prodname, prodcategory, status) values (@c, @c, '')", "c", Category)
        ' One invoice of 100,000 earns 2%, so 2,000 of budget in the category.
        Invoice(CustID, Db.Unique("INV"), 0, "", Category, 100000)
        ' A claim of 500 and an adjustment of 100 today, plus an older claim of 300 from 40 days
        ' ago.
        Db.Rows("insert into bp_transaction (custid, custname, bptype, prodcategory, amount, bpdate, status) values (@c, @n, 'CLAIM', @cat, 500, now(), ''), (@c, @n, 'ADJUST', @cat, 100, now(), ''), (@c, @n, 'CLAIM', @cat, 300, now() - interval 40 day, '')",
                "c", CustID, "n", Name, "cat", Category)
        Dim F As FReportBudgetPromosi = Screen(Of FReportBudgetPromosi)("NReportBudgetPromosi", "Rep. BP")
        Dim Figures = Function(Rep As ReportDocument) {"earned", "claimed", "adjusted", "balance"}.Select(Function(c) Val(Col(Rep, c)(0))).ToArray()
        UI.Run(Sub()
                   Pick(F.cbprodcata, Category)
                   F.tbsearcha.Text = Name
                   F.BtnProsesA.PerformClick()
               End Sub)
        ' Tab A covers the period: earned 2,000, claimed 500, adjusted 100, and a balance of 2,000
        ' − 500 − 100 = 1,600. The old claim falls outside.
        Assert.Equal({2000.0, 500.0, 100.0, 1600.0}, Figures(Shown(F.CRV1)))

        UI.Run(Sub()
                   Pick(F.cbprodcatb, Category)
                   F.tbsearchb.Text = Name
                   F.BtnProsesB.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        ' Tab B lists the period's entries, one each of ADJUST, CLAIM and INVOICE. They are sorted
        ' because their order is not checked.
        Assert.Equal({"ADJUST", "CLAIM", "INVOICE"}, Col(R, "bptype").OrderBy(Function(x) x))
        Assert.Contains("Kategori: " & Category, HeadingLines(F.CRV1))

        UI.Run(Sub()
                   Pick(F.cbprodcatc, Category)
                   F.tbsearchc.Text = Name
                   F.BtnProsesC.PerformClick()
               End Sub)
        ' Tab C counts every date: claimed 500 + 300 = 800, and the balance is 2,000 − 800 − 100 =
        ' 1,300.
        Assert.Equal({2000.0, 800.0, 100.0, 1300.0}, Figures(Shown(F.CRV1)))
        UI.Run(Sub()
                   ' The budget screen is created, shown and closed here. It is expected to show
                   ' the same 1,300, with a thousands separator.
                   Dim B As New FPromotionalBudget
                   B.Show()
                   B.SetCustomerData(CustID, Name, "RETAIL")
                   Assert.Equal("1,300", B.tbbalance.Text)
                   B.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PerformanceShowsEachCustomersTotal()
        Dim Type As String = Db.Unique("TF")
        Dim A As String = Db.Unique("TOKO A"), B As String = Db.Unique("TOKO B")
        Dim IdA As String = Customer(A, Type), IdB As String = Customer(B, Type)
        ' A has 1,000 + 500 unpaid and 700 paid today, plus 9,000 from 40 days ago. B has 300
        ' today.
        Invoice(IdA, Db.Unique("I"), 0, "", "CAT", 1000, 500)
        Invoice(IdA, Db.Unique("I"), 0, "PAID", "CAT", 700)
        Invoice(IdA, Db.Unique("I"), 40, "", "CAT", 9000)
        Invoice(IdB, Db.Unique("I"), 0, "", "CAT", 300)
        Dim F As FReportPerformance = Screen(Of FReportPerformance)("NReportPerformance", "Rep. PERFORMANCE")
        UI.Run(Sub()
                   Pick(F.cbcusttypea, Type)
                   F.BtnProsesA.PerformClick()
               End Sub)
        Dim R As ReportDocument = Shown(F.CRV1)
        Assert.Equal({A, B}, Col(R, "custname"))
        ' A's 2,200 counts both paid and unpaid invoices of the period but not the old one. qty is
        ' 2 per line: 3 lines give 6 for A and 1 line gives 2 for B.
        Assert.Equal({2200.0, 300.0}, Col(R, "total").Select(Function(x) Val(x)))
        Assert.Equal({6.0, 2.0}, Col(R, "qty").Select(Function(x) Val(x)))
        Assert.Equal({"2", "1"}, Col(R, "invoices"))
    End Sub
End Class
