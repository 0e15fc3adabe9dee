''' <summary>
''' Lists pending orders in DGV2, loads the chosen order's item lines into DGV1 along with its
''' customer, delivery and invoice fields, and computes subtotal, tax and total from the grid and
''' the shipping box. BtnAdd turns the loaded order into a transaction: a JSON header plus a detail
''' array is posted to cy_addtransaction, and the response supplies the new transid, custid and
''' legacysource. On success the order leaves the pending list. When legacysource is
''' "SCUTOPOSOUTLET", delivery-order posts are also sent for the saved product and set lines, and
''' then the invoice is printed, emailed and the form cleared. OrderData and CustData carry the
''' selected order and customer between calls, so GetDetailOrder must run through SetDataOrder
''' before AddNewTransaction.
''' </summary>
Public Class FTransactionAdd

    ''' <summary>
    ''' Only slots 1 and 2 are written, by SetPLData, with the pricelist id and name. Slot 0 is
    ''' never assigned in this class.
    ''' </summary>
    Dim PLData(2) As String
    ''' <summary>
    ''' Slot 1 holds the order id and slot 2 the order code. BtnAdd_Click treats "" or "0" in slot 1
    ''' as no order chosen, and ClearData resets both slots to "" through SetDataOrder.
    ''' </summary>
    Dim OrderData(2) As String
    ''' <summary>
    ''' Slot 1 holds the customer id of the loaded order and feeds the new-order count query in
    ''' AddNewTransaction. ClearData does not reset it.
    ''' </summary>
    Dim CustData(1) As String

    ''' <summary>
    ''' Builds the item grid. The column names are the keys that CalculatePrice, GetDetailOrder and
    ''' AddNewTransaction read, so renaming one breaks those lookups. The hidden columns carry ids
    ''' and values that are sent with the transaction but are not shown to the user.
    ''' </summary>
    Sub PreformatDGVA()
        Dim colDetail As New DataGridViewImageColumn
        'BtnCol
        colDetail.HeaderText = ""
        colDetail.Name = "ColSel"
        colDetail.Image = My.Resources.Resources.arrow_16
        colDetail.ImageLayout = DataGridViewImageCellLayout.NotSet
        'End of BtnCol 

        DGV1.Columns.Add("id", "id")
        DGV1.Columns.Add("prodtype", "Type")
        DGV1.Columns.Add("prodid", "ID")
        DGV1.Columns.Add("prodname", "Product")
        DGV1.Columns.Add("plid", "Pricelist ID")
        DGV1.Columns.Add("plname", "Pricelist")
        DGV1.Columns.Add("defprice", "Harga")
        DGV1.Columns.Add("defdiscp", "Disc (%)")
        DGV1.Columns.Add("defdiscn", "Disc (Rp)")
        DGV1.Columns.Add("qty", "Qty")
        DGV1.Columns.Add("produnit", "Unit")
        DGV1.Columns.Add("bppercentage", "BP (%)")
        DGV1.Columns.Add("prodbuywith", "Buy WIth")


        DGV1.Columns("id").Visible = False
        DGV1.Columns("prodid").Visible = False
        DGV1.Columns("plname").Visible = False
        DGV1.Columns("plid").Visible = False
        DGV1.Columns("bppercentage").Visible = False
        DGV1.Columns("prodbuywith").Visible = False


        DGV1.Columns("prodname").Width = 320
        DGV1.Columns("qty").Width = 80
        DGV1.Columns("produnit").Width = 60
        DGV1.Columns("defprice").Width = 70
        DGV1.Columns("defdiscp").Width = 40
        DGV1.Columns("defdiscn").Width = 60
        DGV1.Columns("prodtype").Width = 80
        DGV1.Columns("qty").Width = 50

        ' Every column is made read-only, so quantities and prices always come from the order as
        ' loaded and cannot be changed in the grid.
        For i = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(i).ReadOnly = True
        Next

    End Sub

    ''' <summary>
    ''' Each row's line value is (price - discp% of price - discn) * qty, summed into CTotal. For
    ''' example, price 100000, discp 10, discn 5000 and qty 2 give (100000 - 10000 - 5000) * 2 =
    ''' 170000. An empty grid leaves CTotal at 0.
    ''' </summary>
    Sub CalculatePrice()
        Dim CTotal As Double
        For i = 0 To DGV1.Rows.Count - 1
            ' Price and nominal discount are stored in the grid as FNin-formatted text and are
            ' read back through FNout. The percent discount and qty are stored raw, so they are
            ' read directly.
            Dim vDefPrice As Double = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            Dim vDefDiscP As Double = DGV1.Rows(i).Cells("defdiscp").Value
            Dim vDefDiscN As Object = FNout(DGV1.Rows(i).Cells("defdiscn").Value, 0)
            Dim vQty As Double = DGV1.Rows(i).Cells("qty").Value
            Dim vTotalVal As Double = (vDefPrice - (vDefDiscP / 100 * vDefPrice) - vDefDiscN) * vQty
            CTotal = CTotal + vTotalVal
        Next
        ' The subtotal box shows items only. Shipping is added afterwards, only for the tax and
        ' total.
        tbsubtotal.Text = FNin(CTotal, 0)
        Dim vongkir As String = FNout(tbongkir.Text, 0)
        Dim vsubtotal As Double = CTotal + vongkir
        ' Tax is charged on items plus shipping. With items 200000, shipping 30000 and GlobalTax
        ' 11, the tax is 230000 * 0.11 = 25300 and the total is 255300.
        tbppn.Text = FNin(vsubtotal * (GlobalTax / 100), 0)
        tbtotal.Text = FNin(Val(vsubtotal) + Val(vsubtotal * (GlobalTax / 100)), 0)
        lbppn.Text = "PPN " & GlobalTax & "%"

    End Sub


    ''' <summary>
    ''' Builds the pending-order grid. The ColSelb image column is the click target that
    ''' DGV2_CellClick watches, and the hidden orderidb column holds the id that is passed on to
    ''' GetDetailOrder.
    ''' </summary>
    Sub PreformatDGVB()

        Dim colDetailb As New DataGridViewImageColumn
        'BtnCol
        colDetailb.HeaderText = ""
        colDetailb.Name = "ColSelb"
        colDetailb.Image = My.Resources.Resources.arrow_16
        colDetailb.ImageLayout = DataGridViewImageCellLayout.NotSet
        'End of BtnCol 

        DGV2.Columns.Add("orderidb", "id")
        DGV2.Columns.Add("orderdateb", "Tgl. Order")
        DGV2.Columns.Add("ordercodeb", "Kode Order")
        DGV2.Columns.Add("custnametypeb", "Type")
        DGV2.Columns.Add("custnameb", "Nama Customer")
        DGV2.Columns.Add(colDetailb)

        DGV2.Columns("orderidb").Visible = False
        DGV2.Columns("custnametypeb").Visible = False


        DGV2.Columns("orderdateb").Width = 80
        DGV2.Columns("ordercodeb").Width = 160
        DGV2.Columns("custnametypeb").Width = 80
        DGV2.Columns("ColSelb").Width = 30
    End Sub

    ''' <summary>
    ''' Stores the pricelist id and name in PLData slots 1 and 2.
    ''' </summary>
    Sub SetPLData(ByVal vplid As String, ByVal vplname As String)
        PLData(1) = vplid
        PLData(2) = vplname
    End Sub

    ''' <summary>
    ''' Besides storing the id and code, it shows the code in tbordercode, so calling it with empty
    ''' strings also blanks that box.
    ''' </summary>
    Sub SetDataOrder(ByVal VOrderID As String, ByVal VOrderCode As String)
        OrderData(1) = VOrderID
        OrderData(2) = VOrderCode
        tbordercode.Text = OrderData(2)
    End Sub

    Sub SetDataCust(ByVal VCustID As String)
        CustData(1) = VCustID
    End Sub

    ''' <summary>
    ''' When the user has a fixed customer type, the combo is locked to that type, so
    ''' GetPendingOrder then searches only that type. An empty VarUserCustType leaves the combo as
    ''' loaded.
    ''' </summary>
    Sub CheckCustType()
        If VarUserCustType = "" Then

        Else
            cbcusttype.Enabled = False
            cbcusttype.Text = VarUserCustType
        End If
    End Sub


    ''' <summary>
    ''' Lists orders whose take-order status is DONE, that have no invoice status, and whose order
    ''' and status rows are both active. An empty VCustType matches every type through the SQL if(),
    ''' and VKeyword is matched as a substring of the customer name. IsPacked "T" additionally
    ''' requires packing to be DONE or the payment to be CASH. The results replace every row in
    ''' DGV2.
    ''' </summary>
    Sub GetPendingOrder(ByVal VCustType As String, ByVal IsPacked As String, ByVal VKeyword As String)

        Dim sql As String
        Dim dt As New DataTable

        ' Both inputs pass through SqlText before they are placed inside quotes in the SQL text.
        VCustType = SqlText(VCustType)
        VKeyword = SqlText(VKeyword)
        sql = "select a.orderid," & _
        " date_format(a.orderdate,'%d/%m/%y') as `orderdate`," & _
        " a.ordercode, a.custtypename, a.custname from cy_order a, cy_orderstatus b where (a.orderid = b.orderid)" & _
        " and (if('" & VCustType & "' = '',a.custtypename like '%%',a.custtypename = '" & VCustType & "'))" & _
        " and (a.custname like '%" & VKeyword & "%')" & _
        " and (b.takeorderstatus = 'DONE') " & _
        " and (a.invoicestatus = '')" & _
        " and (a.status = '')" & _
        " and (b.status = '') "
        ' This query repeats the one above word for word and adds the packing-or-cash clause at
        ' the end, so any change to the base filter must be made in both.
        If IsPacked = "T" Then
            sql = "select a.orderid," & _
                   " date_format(a.orderdate,'%d/%m/%y') as `orderdate`," & _
                   " a.ordercode, a.custtypename, a.custname from cy_order a, cy_orderstatus b where (a.orderid = b.orderid)" & _
                   " and (if('" & VCustType & "' = '',a.custtypename like '%%',a.custtypename = '" & VCustType & "'))" & _
                   " and (a.custname like '%" & VKeyword & "%')" & _
                   " and (b.takeorderstatus = 'DONE') " & _
                   " and (a.invoicestatus = '')" & _
                   " and (a.status = '')" & _
                   " and (b.status = '') and (packingstatus = 'DONE' or a.orderpayment = 'CASH')"
        End If
        JsonSpecial(sql, dt)
        DGV2.Rows.Clear()

        ' DGV2 was cleared just before, so the row added on each pass has index c and matches dt
        ' row c.
        For c = 0 To dt.Rows.Count - 1
            DGV2.Rows.Add()
            DGV2.Rows(c).Cells("orderidb").Value = dt.Rows(c)("orderid")
            DGV2.Rows(c).Cells("ordercodeb").Value = dt.Rows(c)("ordercode")
            DGV2.Rows(c).Cells("orderdateb").Value = dt.Rows(c)("orderdate")
            DGV2.Rows(c).Cells("custnametypeb").Value = dt.Rows(c)("custtypename")
            DGV2.Rows(c).Cells("custnameb").Value = dt.Rows(c)("custname")
        Next

    End Sub

    ''' <summary>
    ''' BtnAdd is enabled first, and only the packing check below may disable it again. Only SET and
    ''' PRODUCT lines with qtyorder above 0 are loaded. If the order has none, the method returns
    ''' without touching the fields or DGV1, so whatever was shown before stays.
    ''' </summary>
    Sub GetDetailOrder(ByVal VOrderID As String)

        BtnAdd.Enabled = True
        Dim sql As String
        Dim dtx As New DataTable

        VOrderID = SqlText(VOrderID)
        sql = "select * from cy_order a, cy_orderdetail b where " & _
        " (a.orderid = b.orderid)" & _
        " and (a.orderid = '" & VOrderID & "')" & _
        " and (prodtype = 'SET' or prodtype = 'PRODUCT') and (prodtype <> 'DETAILSET') and (qtyorder > 0)" & _
        " and (a.status = '')" & _
        " and (b.status = '')"
        JsonSpecial(sql, dtx)

        If dtx.Rows.Count > 0 Then
            ' Every row comes from the same cy_order header, so the payment method and the
            ' customer fields are taken from row 0.
            Dim vOrderMetod As String = dtx.Rows(0)("orderpayment")
            '------- Cek Status Packing ------------
            Dim dtz As New DataTable
            ' VOrderID was already passed through SqlText above, so it is inserted here as it is.
            JsonSpecial("select packingstatus, date_format(packingdate,'%d/%m/%y %H:%i') as `packingdate`, packingname from cy_orderstatus where orderid = '" & VOrderID & "' and status = ''", dtz)
            ' Anything other than exactly one active status row stops loading here, before the
            ' customer, invoice and item fields are filled, and clears the order chosen before.
            If dtz.Rows.Count = 1 Then
                ' An unpacked CREDIT order disables BtnAdd. An unpacked CASH order keeps it
                ' enabled and shows a green note instead. Any other payment value keeps the red
                ' label and leaves BtnAdd enabled.
                If dtz.Rows(0)("packingstatus") <> "DONE" Then
                    lbstatuspacking.Text = "Status Packing : BELUM DIPACKING"
                    lbstatuspacking.ForeColor = Color.Red
                    If vOrderMetod = "CREDIT" Then
                        BtnAdd.Enabled = False
                    ElseIf vOrderMetod = "CASH" Then
                        lbstatuspacking.Text = "Status Packing : AKAN DIPROSES SETELAH KONFIRMASI PEMBAYARAN"
                        lbstatuspacking.ForeColor = Color.Green
                    End If
                Else
                    ' The packing date is shown as formatted by the query, day/month/year
                    ' hour:minute.
                    lbstatuspacking.Text = "Status Packing : SELESAI DIPACKING " & dtz.Rows(0)("packingdate")
                    lbstatuspacking.ForeColor = Color.Green

                End If
            Else
                SMessage("Data Error" & vbCrLf & " Hubungi Office ")
                ClearData()
                Exit Sub
            End If

            tbcustname.Text = dtx.Rows(0)("custname")
            tbcusttype.Text = dtx.Rows(0)("custtypename")

            tbpaymenttype.Text = vOrderMetod


            tbremarks.Text = dtx.Rows(0)("orderremarks")
            ' The customer id is kept in CustData for the new-order check when the transaction is
            ' saved.
            Dim vcustid As String = dtx.Rows(0)("custid")
            SetDataCust(vcustid)
            '------------ END OF CUST INFO ----------------------------

            '------------ AMBIL DATA INVOICE --------------------------
            Dim dtcust As New DataTable
            ' Delivery and invoice details are read from the active customer record, not from the
            ' order.
            JsonSpecial("select custid, addrtoname, addrtoaddress, invtoname, invtoaddress, invtononpwp, invtonoktp from ax_customer where (custid = '" & SqlText(vcustid) & "') and  (status = '') ", dtcust)
            ' A customer no longer active (or missing) leaves the delivery and invoice fields blank.
            If dtcust.Rows.Count = 0 Then dtcust.Rows.Add(vcustid, "", "", "", "", "", "")

            tbaddrtoname.Text = dtcust.Rows(0)("addrtoname")
            tbaddrtoaddress.Text = dtcust.Rows(0)("addrtoaddress")

            tbinvoicetoname.Text = dtcust.Rows(0)("invtoname")
            tbinvoicetoaddress.Text = dtcust.Rows(0)("invtoaddress")
            tbinvoicetonoktp.Text = dtcust.Rows(0)("invtonoktp")
            tbinvoicetonpwp.Text = dtcust.Rows(0)("invtononpwp")
            ' An invoice name that is empty or only spaces falls back to the customer name taken
            ' from the order.
            If dtcust.Rows(0)("invtoname").ToString.Replace(" ", "") = "" Then
                tbinvoicetoname.Text = tbcustname.Text
            End If
            '------------ END OF INFOINVOICE -------------------------
            DGV1.Rows.Clear()

            For c = 0 To dtx.Rows.Count - 1
                DGV1.Rows.Add()
                ' The row just added is always the last one, so its index is the row count minus
                ' 1.
                Dim vrowindex As Integer = DGV1.Rows.Count - 1

                DGV1.Rows(vrowindex).Cells("prodtype").Value = dtx.Rows(c)("prodtype")
                ' For a SET line the prodid and prodname cells hold the set id and set name.
                ' AddNewTransaction moves them back to the set fields when it builds the detail
                ' rows.
                If dtx.Rows(c)("prodtype") = "PRODUCT" Then
                    DGV1.Rows(vrowindex).Cells("prodid").Value = dtx.Rows(c)("prodid")
                    DGV1.Rows(vrowindex).Cells("prodname").Value = dtx.Rows(c)("prodname")
                ElseIf dtx.Rows(c)("prodtype") = "SET" Then
                    DGV1.Rows(vrowindex).Cells("prodid").Value = dtx.Rows(c)("prodsetid")
                    DGV1.Rows(vrowindex).Cells("prodname").Value = dtx.Rows(c)("prodsetname")
                End If
                ' Price and nominal discount are stored as FNin-formatted text. CalculatePrice and
                ' AddNewTransaction undo this with FNout, so both sides must use the same format.
                DGV1.Rows(vrowindex).Cells("defprice").Value = FNin(dtx.Rows(c)("price"), 0)
                DGV1.Rows(vrowindex).Cells("defdiscp").Value = dtx.Rows(c)("discp")
                DGV1.Rows(vrowindex).Cells("defdiscn").Value = FNin(dtx.Rows(c)("discn"), 0)

                DGV1.Rows(vrowindex).Cells("plid").Value = dtx.Rows(c)("plid")
                DGV1.Rows(vrowindex).Cells("plname").Value = dtx.Rows(c)("plname")

                DGV1.Rows(vrowindex).Cells("qty").Value = dtx.Rows(c)("qtyorder")

                DGV1.Rows(vrowindex).Cells("bppercentage").Value = dtx.Rows(c)("bppercentage")
                DGV1.Rows(vrowindex).Cells("prodbuywith").Value = dtx.Rows(c)("prodbuywith")
                DGV1.Rows(vrowindex).Cells("produnit").Value = dtx.Rows(c)("produnit")
            Next
            ' Totals are recomputed only after every line is in the grid, using the current
            ' shipping value.
            CalculatePrice()
        End If

    End Sub
    ''' <summary>
    ''' Delegates to Global_PrintInvoice with the transaction and customer ids.
    ''' </summary>
    Sub PrintInvoice(ByVal VTransID As String, ByVal VCustID As String)
        Global_PrintInvoice(VTransID, VCustID)

    End Sub
    ''' <summary>
    ''' The grids are styled and given columns before any rows are loaded. Customer types are loaded
    ''' into cbcusttype before CheckCustType, so a fixed type can be placed into the combo.
    ''' </summary>
    Private Sub FTransactionAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGVView(DGV1, DGV2, DGV1, DGV1)
        PreformatDGVA()
        PreformatDGVB()

        Global_GetCustomerType(cbcusttype, "F")
        CheckCustType()
    End Sub

    ''' <summary>
    ''' A header click (row -1) returns at once, and every other path also ends without action.
    ''' </summary>
    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        If e.RowIndex = -1 Then Exit Sub
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            Exit Sub

        End If


        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' The qty branch is empty, and every DGV1 column is read-only, so editing does not reach here.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "qty" Then
        End If
    End Sub

    ''' <summary>
    ''' vtrxtype marks whether the transaction counts as a new order, and it stays "F" unless
    ''' cbNewOrder is ticked and the check passes. The check counts this customer's active
    ''' transactions flagged isneworder 'T' whose date is more than 14 days before now. A count of 0
    ''' sets "T", and any other count shows a message and saves nothing.
    ''' </summary>
    Sub AddNewTransaction()
        Dim vtrxtype As String = "F"
        If cbNewOrder.Checked Then
            Dim VNow As String = GetNow()

            Dim vNewOrderCount As String = JsonSpecialScalar("select   count(*) from cy_transaction where (isneworder = 'T') and (custid = '" & SqlText(CustData(1)) & "' ) and date(transdate) <   DATE_SUB('" & SqlText(VNow) & "', INTERVAL 14 DAY) and status = '';", False)

            If vNewOrderCount = 0 Then
                vtrxtype = "T"
            Else
                SMessage("New Order Sudah Pernah Diinput**")
                Exit Sub
            End If

        End If
        ' The invoice-level discount is always sent as "0".
        Dim vdefDisc As String = "0"

        ' The header goes into slot 1 and detail elements go into slots 2 onward. Slot 0 is left
        ' unassigned.
        Dim vcount As Integer = 1
        Dim VJsonString(vcount) As String
        Dim VParamSet(1, 2) As String
        ' TempCol, TempVal, TempCol2 and TempVal2 are shared with the other builders in this
        ' class. ReDim without Preserve empties them each time, so each builder starts fresh.
        ReDim TempCol(14)
        TempCol(1) = "orderid"
        TempCol(2) = "transdate"
        TempCol(3) = "addrtoname"
        TempCol(4) = "addrtoaddress"
        TempCol(5) = "invoicetoname"
        TempCol(6) = "invoicetoaddress"
        TempCol(7) = "invoicetonoktp"
        TempCol(8) = "invoicetonpwp"
        TempCol(9) = "transremarks"
        TempCol(10) = "deliverywith"
        TempCol(11) = "deliveryfee"
        TempCol(12) = "discinvoice"
        TempCol(13) = "isneworder"
        TempCol(14) = "createdname"
        ReDim TempVal(14)
        TempVal(1) = OrderData(1)
        ' The transaction date comes from DTP1A's date combined with the current clock time,
        ' giving for example "2024-03-05 14:22:09".
        TempVal(2) = Format(DTP1A.Value, "yyyy-MM-dd") & " " & Format(Now, "HH:mm:ss")
        TempVal(3) = tbaddrtoname.Text
        TempVal(4) = tbaddrtoaddress.Text
        TempVal(5) = tbinvoicetoname.Text
        TempVal(6) = tbinvoicetoaddress.Text
        TempVal(7) = tbinvoicetonoktp.Text
        TempVal(8) = tbinvoicetonpwp.Text
        TempVal(9) = tbremarks.Text
        TempVal(10) = tbdelivname.Text
        ' The shipping fee is sent unformatted through FNout, the same value CalculatePrice added
        ' to the subtotal.
        TempVal(11) = FNout(tbongkir.Text, 0)
        TempVal(12) = vdefDisc
        TempVal(13) = vtrxtype
        TempVal(14) = VUserName
        '----------- Kolom Transaksi
        ReDim TempCol2(12)
        ReDim TempVal2(12)

        TempCol2(1) = "prodtranstype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"
        TempCol2(9) = "discn"
        TempCol2(10) = "bppercentage"
        TempCol2(11) = "prodbuywith"
        TempCol2(12) = "produnit"

        ' The header must be VJsonString(1). The detail rows that follow form one JSON array under
        ' cy_addtransdetail.
        VJsonString(vcount) = QInstJSON("cy_addtrans", TempCol, TempVal, "", "")

        ' One detail element is built per grid row, in grid order, and each is appended to
        ' VJsonString after growing it with ReDim Preserve.
        For i = 0 To DGV1.Rows.Count - 1

            vcount = vcount + 1

            ReDim Preserve VJsonString(vcount)
            Dim vProdTransType As String = DGV1.Rows(i).Cells("prodtype").Value
            Dim vProdID As String = DGV1.Rows(i).Cells("prodid").Value
            Dim vProdName As String = DGV1.Rows(i).Cells("prodname").Value
            Dim vProdUnit As String = DGV1.Rows(i).Cells("produnit").Value

            ' These String locals start as "0". A PRODUCT row therefore sends prodsetid "0" and
            ' prodsetname "0". A SET row sends its id and name as the set fields, with prodid "0"
            ' and prodname "".
            Dim vProdSetID As String = 0
            Dim vProdSetName As String = 0
            If vProdTransType = "SET" Then
                vProdSetID = vProdID
                vProdSetName = vProdName
                vProdID = "0"
                vProdName = ""
            End If
            TempVal2(1) = vProdTransType
            TempVal2(2) = vProdID
            TempVal2(3) = vProdName
            TempVal2(4) = vProdSetID
            TempVal2(5) = vProdSetName
            TempVal2(6) = DGV1.Rows(i).Cells("qty").Value
            TempVal2(7) = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            TempVal2(8) = DGV1.Rows(i).Cells("defdiscp").Value
            TempVal2(9) = FNout(DGV1.Rows(i).Cells("defdiscn").Value, 0)
            TempVal2(10) = DGV1.Rows(i).Cells("bppercentage").Value
            TempVal2(11) = DGV1.Rows(i).Cells("prodbuywith").Value
            TempVal2(12) = DGV1.Rows(i).Cells("produnit").Value

            ' The bracket rule works like this: with three rows, row 0 gets the table name and
            ' "[", row 1 gets neither, and row 2 gets "]". A single row gets both brackets. An
            ' empty grid adds no detail elements at all.
            If DGV1.Rows.Count = 1 Then
                VJsonString(vcount) = QInstJSON("cy_addtransdetail", TempCol2, TempVal2, "[", "]")
            ElseIf i = 0 Then
                VJsonString(vcount) = QInstJSON("cy_addtransdetail", TempCol2, TempVal2, "[", "")
            ElseIf i = DGV1.Rows.Count - 1 Then
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "]")
            Else
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "")
            End If

        Next

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_addtransaction"

        ' The response table lands in dt and DValid carries the outcome. Only an empty DValid
        ' continues to the follow-up steps below.
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")
        If DValid = "" Then
            'Order Sudah Fix Add Ke Trx

            Dim VTransID As String = dt.Rows(0)("transid")
            Dim VCustID As Object = dt.Rows(0)("custid")
            'Hapus Order dari Daftar Pending 
            For c = DGV2.Rows.Count - 1 To 0 Step -1
                If DGV2.Rows(c).Cells("orderidb").Value = OrderData(1) Then
                    DGV2.Rows.RemoveAt(c)
                End If
            Next

            Dim vLegacySource As String = dt.Rows(0)("legacysource")
            ' Delivery orders are posted only when legacysource is exactly "SCUTOPOSOUTLET".
            ' Product lines go first, then set lines, each as a separate request.
            If vLegacySource = "SCUTOPOSOUTLET" Then
                AddNewKGProduct(VTransID)
                AddNewKGPaket(VTransID)
            End If

            ' The invoice is printed and then emailed, before the form is cleared. Both calls
            ' receive the ids from the response, not from the form.
            PrintInvoice(VTransID, VCustID)

            SendEmailInvoice(VTransID, VCustID)
            ClearData()
            DGV1.Rows.Clear()
            ' Recomputing after the clear resets the subtotal, tax and total boxes, since the grid
            ' is empty and shipping is back to 0.
            CalculatePrice()
        End If

    End Sub
    ''' <summary>
    ''' Resets the selected order and every customer, delivery and invoice field, sets shipping to 0
    ''' and unticks cbNewOrder. It leaves DGV2, CustData and the total boxes as they are, which is
    ''' why AddNewTransaction calls CalculatePrice afterwards.
    ''' </summary>
    Sub ClearData()
        SetDataOrder("", "")

        DGV1.Rows.Clear()
        tbcustname.Text = ""
        tbcusttype.Text = ""
        tbpaymenttype.Text = ""
        tbaddrtoname.Text = ""
        tbaddrtoaddress.Text = ""
        tbinvoicetoaddress.Text = ""
        tbinvoicetoname.Text = ""
        tbinvoicetonoktp.Text = ""
        tbinvoicetonpwp.Text = ""


        ' The integer 0 is converted to the text "0".
        tbongkir.Text = 0

        tbdelivname.Text = ""
        tbremarks.Text = ""
        lbstatuspacking.Text = "Status Packing : "
        lbstatuspacking.ForeColor = Color.Black
        cbNewOrder.Checked = False
    End Sub
    ''' <summary>
    ''' Reads back the saved PRODUCT lines of the transaction and posts them as one bx_delivorder,
    ''' with its bx_delivorderdetail array, to wh_warrantyadddigitalnew through QExecuteJSON_POS.
    ''' The outlet id and name come from the transaction's legacyid and legacyname. With no product
    ''' lines it returns before building anything.
    ''' </summary>
    Sub AddNewKGProduct(ByVal VTransID As String)
        Dim dt As New DataTable

        JsonSpecial("select a.transcode, a.legacyid, a.legacycode, a.legacyname,b.prodtranstype as `prodtype`, a.transid, b.prodid, b.prodname, b.prodsetid, b.prodsetname, b.qtytrans as `qty` from cy_transaction a, cy_transactiondetail b where (a.transid = b.transid) and (a.transid = '" & SqlText(VTransID) & "') and (b.prodtranstype = 'PRODUCT') and (a.status = '') and (b.status = '')", dt)

        If dt.Rows.Count = 0 Then Exit Sub

        ' These header values come from cy_transaction, so they are the same on every row, and row
        ' 0 is used.
        Dim vOutID As String = dt.Rows(0)("legacyid")
        Dim vOutName As String = dt.Rows(0)("legacyname")
        Dim vTransCode As String = dt.Rows(0)("transcode")


        Dim dt1 As New DataTable
        dt1.Columns.Add("prodtype")
        dt1.Columns.Add("prodid")
        dt1.Columns.Add("prodname")
        dt1.Columns.Add("qty")

        For i = 0 To dt.Rows.Count - 1
            ' The query already limits rows to PRODUCT, so this SET branch never receives a row.
            If dt.Rows(i)("prodtype") = "SET" Then
            ElseIf dt.Rows(i)("prodtype") = "PRODUCT" Then
                Dim vprodid As Object = dt.Rows(i)("prodid")
                Dim vprodname As Object = dt.Rows(i)("prodname")
                Dim vprodqty As Object = dt.Rows(i)("qty")
                dt1.Rows.Add()
                Dim vrowcount As Integer = dt1.Rows.Count - 1
                dt1.Rows(vrowcount)("prodtype") = "PRODUCT"
                dt1.Rows(vrowcount)("prodid") = vprodid
                dt1.Rows(vrowcount)("prodname") = vprodname
                dt1.Rows(vrowcount)("qty") = vprodqty
            End If
        Next

        Dim vcount As Integer = 1
        Dim VJsonString(vcount) As String
        Dim VParamSet(1, 2) As String
        ReDim TempCol(5)
        TempCol(1) = "orderid"
        TempCol(2) = "ordercode"
        TempCol(3) = "outletid"
        TempCol(4) = "outletname"
        TempCol(5) = "createdname"

        ReDim TempVal(5)
        TempVal(1) = VTransID
        TempVal(2) = vTransCode
        TempVal(3) = vOutID
        TempVal(4) = vOutName
        TempVal(5) = VUserName

        'Kolom Item Pesanan
        ReDim TempCol2(6)
        ReDim TempVal2(6)

        TempCol2(1) = "prodtranstype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        'End Of Dtl Pesanan

        VJsonString(vcount) = QInstJSON("bx_delivorder", TempCol, TempVal, "", "")

        For i = 0 To dt1.Rows.Count - 1

            vcount = vcount + 1

            ReDim Preserve VJsonString(vcount)

            Dim vProdTransType As String = dt1.Rows(i)("prodtype")
            Dim vProdID As String = dt1.Rows(i)("prodid")
            Dim vProdName As String = dt1.Rows(i)("prodname")

            TempVal2(1) = vProdTransType
            TempVal2(2) = vProdID
            TempVal2(3) = vProdName
            ' Product lines always send "0" and "" for the set fields.
            TempVal2(4) = "0"
            TempVal2(5) = ""
            TempVal2(6) = dt1.Rows(i)("qty")
            ' This uses the same bracket rule as the transaction details: the first element opens
            ' the bx_delivorderdetail array and the last closes it.
            If dt1.Rows.Count = 1 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "]")
            ElseIf i = 0 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "")
            ElseIf i = dt1.Rows.Count - 1 Then
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "]")
            Else
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "")
            End If

        Next

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "wh_warrantyadddigitalnew"
        ' The response goes into MVariable.dt rather than a local table.
        QExecuteJSON_POS(VJsonString, VParamSet, MVariable.dt, "{", "}")
        If DValid = "" Then
        End If

    End Sub

    ''' <summary>
    ''' Does the same as AddNewKGProduct for the saved SET lines and posts to
    ''' wh_warrantyadddigitalPaketnew. A transaction without set lines returns before building
    ''' anything.
    ''' </summary>
    Sub AddNewKGPaket(ByVal VTransID As String)
        Dim dt As New DataTable

        JsonSpecial("select a.transcode, a.legacyid, a.legacycode, a.legacyname,b.prodtranstype as `prodtype`, a.transid, b.prodid, b.prodname, b.prodsetid, b.prodsetname, b.qtytrans as `qty` from cy_transaction a, cy_transactiondetail b where (a.transid = b.transid) and (a.transid = '" & SqlText(VTransID) & "') and (b.prodtranstype = 'SET') and (a.status = '') and (b.status = '')", dt)

        If dt.Rows.Count = 0 Then Exit Sub
        Dim vOutID As String = dt.Rows(0)("legacyid")
        Dim vOutName As String = dt.Rows(0)("legacyname")
        Dim vTransCode As String = dt.Rows(0)("transcode")


        Dim dt1 As New DataTable
        dt1.Columns.Add("prodtype")
        dt1.Columns.Add("prodid")
        dt1.Columns.Add("prodname")
        dt1.Columns.Add("prodsetid")
        dt1.Columns.Add("prodsetname")
        dt1.Columns.Add("qty")

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("prodtype") = "SET" Then
                Dim vprodid As Object = dt.Rows(i)("prodsetid")
                Dim vprodname As Object = dt.Rows(i)("prodsetname")
                Dim vprodqty As Object = dt.Rows(i)("qty")
                dt1.Rows.Add()
                Dim vrowcount As Integer = dt1.Rows.Count - 1
                dt1.Rows(vrowcount)("prodtype") = "SET"
                ' The set id and name are written into both the product and the set columns.
                dt1.Rows(vrowcount)("prodid") = vprodid
                dt1.Rows(vrowcount)("prodname") = vprodname
                dt1.Rows(vrowcount)("prodsetid") = vprodid
                dt1.Rows(vrowcount)("prodsetname") = vprodname
                dt1.Rows(vrowcount)("qty") = vprodqty

            End If
        Next

        Dim vcount As Integer = 1
        Dim VJsonString(vcount) As String
        Dim VParamSet(1, 2) As String
        ReDim TempCol(5)
        TempCol(1) = "orderid"
        TempCol(2) = "ordercode"
        TempCol(3) = "outletid"
        TempCol(4) = "outletname"
        TempCol(5) = "createdname"

        ReDim TempVal(5)
        TempVal(1) = VTransID
        TempVal(2) = vTransCode

        TempVal(3) = vOutID
        TempVal(4) = vOutName
        TempVal(5) = VUserName

        'Kolom Item Pesanan
        ReDim TempCol2(6)
        ReDim TempVal2(6)

        TempCol2(1) = "prodtranstype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        'End Of Dtl Pesanan

        VJsonString(vcount) = QInstJSON("bx_delivorder", TempCol, TempVal, "", "")

        For i = 0 To dt1.Rows.Count - 1

            vcount = vcount + 1

            ReDim Preserve VJsonString(vcount)

            Dim vProdTransType As String = dt1.Rows(i)("prodtype")
            Dim vProdID As String = dt1.Rows(i)("prodid")
            Dim vProdName As String = dt1.Rows(i)("prodname")

            TempVal2(1) = vProdTransType
            TempVal2(2) = vProdID
            TempVal2(3) = vProdName
            ' Set lines repeat the set id and name in the set fields, whereas AddNewKGProduct
            ' sends "0" and "".
            TempVal2(4) = vProdID
            TempVal2(5) = vProdName
            TempVal2(6) = dt1.Rows(i)("qty")
            If dt1.Rows.Count = 1 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "]")
            ElseIf i = 0 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "")
            ElseIf i = dt1.Rows.Count - 1 Then
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "]")
            Else
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "")
            End If

        Next

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "wh_warrantyadddigitalPaketnew"
        QExecuteJSON_POS(VJsonString, VParamSet, MVariable.dt, "{", "}")
        If DValid = "" Then
        End If
    End Sub

    ''' <summary>
    ''' Reads every saved line of the transaction. Each SET is expanded into its active component
    ''' products, while PRODUCT lines pass through unchanged. All resulting lines are posted as
    ''' PRODUCT details to wh_warrantyadddigitalnew. Within this class nothing calls it.
    ''' </summary>
    Sub AddNewKGBAK(ByVal VTransID As String)
        Dim dt As New DataTable
        JsonSpecial("select a.transcode, a.legacyid, a.legacycode, a.legacyname,b.prodtranstype as `prodtype`, a.transid, b.prodid, b.prodname, b.prodsetid, b.prodsetname, b.qtytrans as `qty` from cy_transaction a, cy_transactiondetail b where (a.transid = b.transid) and (a.transid = '" & SqlText(VTransID) & "') and (a.status = '') and (b.status = '')", dt)

        Dim VOutID As String = dt.Rows(0)("legacyid")
        Dim VOutName As String = dt.Rows(0)("legacyname")
        Dim VTransCode As String = dt.Rows(0)("transcode")


        Dim dt1 As New DataTable
        dt1.Columns.Add("prodtype")
        dt1.Columns.Add("prodid")
        dt1.Columns.Add("prodname")
        dt1.Columns.Add("qty")

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("prodtype") = "SET" Then
                Dim vprodsetid As Object = dt.Rows(i)("prodsetid")
                Dim vprodsetqty As Object = dt.Rows(i)("qty")
                Dim dtset As New DataTable
                JsonSpecial("select * from ax_productset a, ax_productset_detail b where (a.prodsetid = b.prodsetid) and (a.prodsetid = '" & SqlText(vprodsetid.ToString) & "') and (b.status = '')", dtset)
                For c = 0 To dtset.Rows.Count - 1
                    dt1.Rows.Add()
                    Dim vrowcount As Integer = dt1.Rows.Count - 1
                    dt1.Rows(vrowcount)("prodtype") = "PRODUCT"
                    dt1.Rows(vrowcount)("prodid") = dtset.Rows(c)("prodid")
                    dt1.Rows(vrowcount)("prodname") = dtset.Rows(c)("prodname")
                    ' A component's quantity is its quantity per set multiplied by the number of
                    ' sets. For example, 2 per set with 3 sets ordered sends 6.
                    dt1.Rows(vrowcount)("qty") = dtset.Rows(c)("qty") * vprodsetqty

                Next
                'Ambil Detail dari Paket
            ElseIf dt.Rows(i)("prodtype") = "PRODUCT" Then

                Dim vprodid As Object = dt.Rows(i)("prodid")
                Dim vprodname As Object = dt.Rows(i)("prodname")
                Dim vprodqty As Object = dt.Rows(i)("qty")
                dt1.Rows.Add()
                Dim vrowcount As Integer = dt1.Rows.Count - 1
                dt1.Rows(vrowcount)("prodtype") = "PRODUCT"
                dt1.Rows(vrowcount)("prodid") = vprodid
                dt1.Rows(vrowcount)("prodname") = vprodname
                dt1.Rows(vrowcount)("qty") = vprodqty
            End If
        Next

        Dim vcount As Integer = 1
        Dim VJsonString(vcount) As String
        Dim VParamSet(1, 2) As String
        ReDim TempCol(5)
        TempCol(1) = "orderid"
        TempCol(2) = "ordercode"
        TempCol(3) = "outletid"
        TempCol(4) = "outletname"
        TempCol(5) = "createdname"

        ReDim TempVal(5)
        TempVal(1) = VTransID
        TempVal(2) = VTransCode

        TempVal(3) = VOutID
        TempVal(4) = VOutName
        TempVal(5) = VUserName

        'Kolom Item Pesanan
        ReDim TempCol2(6)
        ReDim TempVal2(6)

        TempCol2(1) = "prodtranstype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        'End Of Dtl Pesanan

        VJsonString(vcount) = QInstJSON("bx_delivorder", TempCol, TempVal, "", "")

        For i = 0 To dt1.Rows.Count - 1

            vcount = vcount + 1

            ReDim Preserve VJsonString(vcount)

            Dim vProdTransType As String = dt1.Rows(i)("prodtype")
            Dim vProdID As String = dt1.Rows(i)("prodid")
            Dim vProdName As String = dt1.Rows(i)("prodname")

            TempVal2(1) = vProdTransType
            TempVal2(2) = vProdID
            TempVal2(3) = vProdName
            TempVal2(4) = "0"
            TempVal2(5) = ""
            TempVal2(6) = dt1.Rows(i)("qty")
            If dt1.Rows.Count = 1 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "]")
            ElseIf i = 0 Then
                VJsonString(vcount) = QInstJSON("bx_delivorderdetail", TempCol2, TempVal2, "[", "")
            ElseIf i = dt1.Rows.Count - 1 Then
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "]")
            Else
                VJsonString(vcount) = QInstJSON("", TempCol2, TempVal2, "", "")
            End If

        Next
        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "wh_warrantyadddigitalnew"
        QExecuteJSON_POS(VJsonString, VParamSet, MVariable.dt, "{", "}")
        If DValid = "" Then
        End If
    End Sub
    ''' <summary>
    ''' Refuses to run without a selected order. BtnAdd is disabled while the save runs, so a second
    ''' click cannot submit the same order twice, and it is re-enabled once AddNewTransaction
    ''' returns.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If OrderData(1) = "" Or OrderData(1) = "0" Then
            SMessage("Order Belum Dipilih")
            Exit Sub
        End If
        BtnAdd.Enabled = False
        AddNewTransaction()
        BtnAdd.Enabled = True
    End Sub

    Private Sub GBPriceList_Enter(sender As Object, e As EventArgs) Handles GBPriceList.Enter

    End Sub

    ''' <summary>
    ''' Only a click in the ColSelb column loads an order. SetDataOrder runs first, so
    ''' GetDetailOrder and any later save see the new OrderData.
    ''' </summary>
    Private Sub DGV2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellClick

        If e.RowIndex = -1 Then Exit Sub
        If DGV2.Columns(DGV2.CurrentCell.ColumnIndex).Name = "ColSelb" Then
            Dim VOrderID As String = DGV2.CurrentRow.Cells("orderidb").Value.ToString
            Dim VOrderCode As String = DGV2.CurrentRow.Cells("ordercodeb").Value.ToString
            SetDataOrder(VOrderID, VOrderCode)
            GetDetailOrder(OrderData(1))

        End If

    End Sub

    Private Sub DGV2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub


    ''' <summary>
    ''' LockNumber filters the key first. On Enter, CalculatePrice reads the shipping text as typed,
    ''' and the box is then reformatted with FNin.
    ''' </summary>
    Private Sub tbongkir_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbongkir.KeyPress
        LockNumber(e)
        If e.KeyChar = ChrW(13) Then
            CalculatePrice()
            tbongkir.Text = FNin(tbongkir.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box recomputes totals and reformats it, so totals always reflect the shipping
    ''' value shown.
    ''' </summary>
    Private Sub tbongkir_LostFocus(sender As Object, e As EventArgs) Handles tbongkir.LostFocus
        CalculatePrice()
        tbongkir.Text = FNin(tbongkir.Text, 0)
    End Sub

    ''' <summary>
    ''' The packing checkbox becomes "T" or "F" for GetPendingOrder, and the type and keyword are
    ''' taken as they appear in the boxes.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Dim vIsPacking As String = "F"
        If cboxIsPacking.Checked Then
            vIsPacking = "T"
        End If
        GetPendingOrder(cbcusttype.Text, vIsPacking, tbsearch.Text)
    End Sub

    ''' <summary>
    ''' This sub has no Handles clause, so pressing Enter reaches it only if it is attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            Dim vIsPacking As String = "F"
            If cboxIsPacking.Checked Then
                vIsPacking = "T"
            End If
            GetPendingOrder(cbcusttype.Text, vIsPacking, tbsearch.Text)
            ' Marking the key as handled keeps the Enter key from being processed further by the
            ' text box.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every key press is swallowed, so a customer type can only be chosen from the list, not
    ''' typed.
    ''' </summary>
    Private Sub cbcusttype_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbcusttype.KeyPress
        e.Handled = True
    End Sub
End Class
