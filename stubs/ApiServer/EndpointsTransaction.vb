' Stand-in endpoints of the invoices: FTransactionAdd.AddNewTransaction posts cy_addtransaction
' (WH path); AddNewKGProduct and AddNewKGPaket forward the invoice of a customer linked to a POS
' outlet as a delivery order (POS path).
Module EndpointsTransaction
    Public Sub Register_Transaction()
        Endpoints("cy_addtransaction") = AddressOf AddTransaction
        Endpoints("wh_warrantyadddigitalnew") = AddressOf AddDelivOrder
        Endpoints("wh_warrantyadddigitalPaketnew") = AddressOf AddDelivOrder
    End Sub

    ''' <summary>
    ''' [{"cy_addtrans": {header}, "cy_addtransdetail": [{line}, ...]}]: the invoice of an order that
    ''' is not yet invoiced. The header takes the order's customer, type, price list and payment, the
    ''' customer's category and legacy (outlet) fields and the settings' tax; each line is valued
    ''' (price - price * discp / 100 - discn) * qty with bpamount = bppercentage of that value and
    ''' the product's or set's category. Subtotal, tax on subtotal + delivery fee - discinvoice, and
    ''' grand total follow; the order is marked invoiced. Answers transid, custid, legacysource.
    ''' </summary>
    Function AddTransaction(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)("cy_addtrans")
        Dim lines As JArray = If(TryCast(request(0)("cy_addtransdetail"), JArray), New JArray())
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Dim o = Rows(conn, "select o.custid, c.legacysource from cy_order o left join ax_customer c on c.custid = o.custid" &
                         " where o.orderid = @orderid and o.status = '' and o.invoicestatus = '' for update",
                         Prm("orderid", Field(h, "orderid")), tx)
            If o.Count = 0 Then Return Answer("0")
            Exec(conn, tx, "insert into cy_transaction (transdate, orderid, ordercode, custid, custname, custtypeid, custtypename, custcategory," &
                 " plid, plname, orderpayment, orderremarks, addrtoname, addrtoaddress, invoicetoname, invoicetoaddress, invoicetonoktp," &
                 " invoicetonpwp, transremarks, deliverywith, deliveryfee, discinvoice, isneworder, taxinvoice, legacysource, legacyid," &
                 " legacycode, legacyname, createddate, createdname)" &
                 " select @transdate, o.orderid, o.ordercode, o.custid, o.custname, o.custtypeid, o.custtypename, ifnull(c.custcategory, '')," &
                 " o.plid, o.plname, o.orderpayment, o.orderremarks, @addrtoname, @addrtoaddress, @invoicetoname, @invoicetoaddress," &
                 " @invoicetonoktp, @invoicetonpwp, @transremarks, @deliverywith, @deliveryfee, @discinvoice, @isneworder," &
                 " ifnull((select tax from x_settings order by settingid limit 1), 0), ifnull(c.legacysource, ''), ifnull(c.legacyid, '')," &
                 " ifnull(c.legacycode, ''), ifnull(c.legacyname, ''), now(), @createdname" &
                 " from cy_order o left join ax_customer c on c.custid = o.custid where o.orderid = @orderid",
                 "transdate", Field(h, "transdate"), "addrtoname", Field(h, "addrtoname"), "addrtoaddress", Field(h, "addrtoaddress"),
                 "invoicetoname", Field(h, "invoicetoname"), "invoicetoaddress", Field(h, "invoicetoaddress"),
                 "invoicetonoktp", Field(h, "invoicetonoktp"), "invoicetonpwp", Field(h, "invoicetonpwp"),
                 "transremarks", Field(h, "transremarks"), "deliverywith", Field(h, "deliverywith"),
                 "deliveryfee", Val(Field(h, "deliveryfee")), "discinvoice", Val(Field(h, "discinvoice")),
                 "isneworder", If(Field(h, "isneworder") = "T", "T", "F"), "createdname", Field(h, "createdname"), "orderid", Field(h, "orderid"))
            Dim transid As String = Scalar(conn, tx, "select last_insert_id()")
            Dim subtotal As Double = 0
            For Each l As JToken In lines
                Dim price As Double = Val(Field(l, "price")), qty As Double = Val(Field(l, "qty"))
                Dim value As Double = (price - price * Val(Field(l, "discp")) / 100 - Val(Field(l, "discn"))) * qty
                subtotal += value
                Exec(conn, tx, "insert into cy_transactiondetail (transid, prodtranstype, prodid, prodname, prodsetid, prodsetname, prodcategory," &
                     " qtytrans, price, discp, discn, subtotal, bppercentage, bpamount, prodbuywith, produnit) values (@transid, @type, @prodid," &
                     " @prodname, @prodsetid, @prodsetname, ifnull(if(@type = 'SET', (select prodcategory from ax_productset where prodsetid = @prodsetid)," &
                     " (select prodcategory from ax_product where prodid = @prodid)), ''), @qty, @price, @discp, @discn, @value, @bp, @bp * @value / 100," &
                     " @prodbuywith, @produnit)",
                     "transid", transid, "type", Field(l, "prodtranstype"), "prodid", Val(Field(l, "prodid")), "prodname", Field(l, "prodname"),
                     "prodsetid", Val(Field(l, "prodsetid")), "prodsetname", Field(l, "prodsetname"), "qty", qty, "price", price,
                     "discp", Val(Field(l, "discp")), "discn", Val(Field(l, "discn")), "value", value, "bp", Val(Field(l, "bppercentage")),
                     "prodbuywith", Field(l, "prodbuywith"), "produnit", Field(l, "produnit"))
            Next
            Exec(conn, tx, "update cy_transaction set subtotal = @subtotal, taxamount = round((@subtotal + deliveryfee - discinvoice) * taxinvoice / 100, 2)," &
                 " grandtotal = @subtotal + deliveryfee - discinvoice + taxamount, transcode = concat('INV', date_format(transdate, '%y%m'), lpad(transid, 5, '0'))" &
                 " where transid = @transid", "subtotal", subtotal, "transid", transid)
            Exec(conn, tx, "update cy_order set invoicestatus = 'DONE' where orderid = @orderid", "orderid", Field(h, "orderid"))
            tx.Commit()
            Return Answer("1", "transid", transid, "custid", o(0)("custid"), "legacysource", o(0)("legacysource"))
        End Using
    End Function

    ''' <summary>
    ''' [{"bx_delivorder": {orderid, ordercode, outletid, outletname, createdname},
    ''' "bx_delivorderdetail": [{prodtranstype, prodid, prodname, prodsetid, prodsetname, qty}, ...]}]:
    ''' the outlet's delivery order of an invoice (its products, or its sets).
    ''' </summary>
    Function AddDelivOrder(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)("bx_delivorder")
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Exec(conn, tx, "insert into bx_delivorder (orderid, ordercode, outletid, outletname, createddate, createdname)" &
                 " values (@orderid, @ordercode, @outletid, @outletname, now(), @createdname)",
                 "orderid", Field(h, "orderid"), "ordercode", Field(h, "ordercode"), "outletid", Field(h, "outletid"),
                 "outletname", Field(h, "outletname"), "createdname", Field(h, "createdname"))
            Dim id As String = Scalar(conn, tx, "select last_insert_id()")
            For Each l As JToken In If(TryCast(request(0)("bx_delivorderdetail"), JArray), New JArray())
                Exec(conn, tx, "insert into bx_delivorderdetail (delivorderid, prodtranstype, prodid, prodname, prodsetid, prodsetname, qty)" &
                     " values (@id, @prodtranstype, @prodid, @prodname, @prodsetid, @prodsetname, @qty)",
                     "id", id, "prodtranstype", Field(l, "prodtranstype"), "prodid", Field(l, "prodid"), "prodname", Field(l, "prodname"),
                     "prodsetid", Field(l, "prodsetid"), "prodsetname", Field(l, "prodsetname"), "qty", Val(Field(l, "qty")))
            Next
            tx.Commit()
        End Using
        Return Answer("1")
    End Function
End Module
