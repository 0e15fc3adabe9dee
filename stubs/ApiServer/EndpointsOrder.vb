' The endpoints of order entry (FOrderAdd). The order calls come as QExecuteJSON builds them with
' brackets: [{"cy_addorder": {header}, "cy_addorderdetail": [{line}, ...]}], the detail missing
' when the grid is empty. A line carries prodtype PRODUCT (prodid, prodname) or SET (prodsetid,
' prodsetname), qty (the grid qty), price, discp and, for saving, discn and produnit.
Imports System.Globalization

Module EndpointsOrder
    Public Sub Register_Order()
        Endpoints("cy_checkorderstock") = AddressOf CheckOrderStock
        Endpoints("cy_checkorderreq") = AddressOf CheckOrderReq
        Endpoints("cy_checkcanreq") = AddressOf CheckCanReq
        Endpoints("cy_addorder") = AddressOf AddOrder
        Endpoints("cy_saveorderreq") = AddressOf SaveOrderReq
        Endpoints("cy_transordertemplate") = AddressOf TransOrderTemplate
    End Sub

    Function Num(ByVal s As String) As Decimal
        Dim d As Decimal
        Decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d)
        Return d
    End Function

    Function Txt(ByVal d As Decimal) As String
        Return d.ToString("#,0.##", CultureInfo.InvariantCulture)
    End Function

    Function Head(ByVal request As JArray) As JToken
        Return request(0)("cy_addorder")
    End Function

    Function Lines(ByVal request As JArray) As List(Of JToken)
        Dim d As JToken = request(0)("cy_addorderdetail")
        Return If(d Is Nothing, New List(Of JToken), d.ToList())
    End Function

    Function Prm(ByVal ParamArray nameValue() As Object) As Dictionary(Of String, Object)
        Dim p As New Dictionary(Of String, Object)
        For i As Integer = 0 To nameValue.Length - 2 Step 2
            p(nameValue(i).ToString()) = nameValue(i + 1)
        Next
        Return p
    End Function

    ''' <summary>The components of a set: prodid, prodname and qty in one set.</summary>
    Function SetParts(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal prodsetid As String) As List(Of Dictionary(Of String, String))
        Return Rows(conn, "select prodid, prodname, qty from ax_productset_detail where prodsetid = @s and status = ''", Prm("s", prodsetid), tx)
    End Function

    ''' <summary>
    ''' Every product the lines take (a set through its components), summed per product, against
    ''' v_stockonhand. itemnostock names each product short of stock. No budget is taken by an
    ''' order, so cansavebp is always "T".
    ''' </summary>
    Function CheckOrderStock(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim need As New Dictionary(Of String, Decimal)
        Dim Take = Sub(prodid As String, qty As Decimal) need(prodid) = If(need.ContainsKey(prodid), need(prodid), 0D) + qty
        For Each l In Lines(request)
            If Field(l, "prodtype") = "SET" Then
                For Each c In SetParts(conn, Nothing, Field(l, "prodsetid"))
                    Take(c("prodid"), Num(c("qty")) * Num(Field(l, "qty")))
                Next
            Else
                Take(Field(l, "prodid"), Num(Field(l, "qty")))
            End If
        Next
        Dim missing As New List(Of String)
        For Each p In need
            Dim r = Rows(conn, "select p.prodname, ifnull(s.qtyonhand, 0) as qtyonhand from ax_product p left join v_stockonhand s on s.prodid = p.prodid where p.prodid = @p", Prm("p", p.Key))
            Dim onhand As Decimal = If(r.Count = 0, 0D, Num(r(0)("qtyonhand")))
            If p.Value > onhand Then missing.Add(If(r.Count = 0, "ID " & p.Key, r(0)("prodname")) & " : STOCK " & Txt(onhand) & ", ORDER " & Txt(p.Value))
        Next
        Dim stock As String = If(missing.Count = 0, "T", "F")
        If need.Count = 0 Then missing.Add("PRODUCT BELUM DIPILIH")
        Return Answer("1", "cansaveorder", If(missing.Count = 0, "T", "F"), "cansavestock", stock, "cansavebp", "T", "itemnostock", String.Join(vbCrLf, missing))
    End Function

    ''' <summary>
    ''' Why the order needs the office's approval, "" when it may be filed directly: a CREDIT
    ''' customer's unpaid invoices plus this order (lines net of discounts, with the settings' tax)
    ''' must stay within custplafon.
    ''' </summary>
    Function ReqReason(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal request As JArray) As String
        Dim custid As String = Field(Head(request), "custid")
        Dim c = Rows(conn, "select custpaymenttype, custplafon from ax_customer where custid = @c", Prm("c", custid), tx)
        If c.Count = 0 Then Return "CUSTOMER TIDAK DITEMUKAN"
        If c(0)("custpaymenttype").ToUpperInvariant() <> "CREDIT" Then Return ""
        Dim unpaid As Decimal = Num(Scalar(conn, tx, "select ifnull(sum(grandtotal), 0) from cy_transaction where custid = @c and paymentstatus = '' and status = ''", "c", custid))
        Dim tax As Decimal = Num(Scalar(conn, tx, "select tax from x_settings order by settingid limit 1"))
        Dim order As Decimal = 0
        For Each l In Lines(request)
            Dim price As Decimal = Num(Field(l, "price"))
            order += (price - price * Num(Field(l, "discp")) / 100 - Num(Field(l, "discn"))) * Num(Field(l, "qty"))
        Next
        order = Math.Round(order * (1 + tax / 100), 0)
        Dim plafon As Decimal = Num(c(0)("custplafon"))
        If unpaid + order <= plafon Then Return ""
        Return "LIMIT PLAFON : PIUTANG " & Txt(unpaid) & " + ORDER " & Txt(order) & " > PLAFON " & Txt(plafon)
    End Function

    Function CheckOrderReq(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim why As String = ReqReason(conn, Nothing, request)
        Return Answer("1", "resfinal", If(why = "", "T", "F"), "resremarks", why)
    End Function

    ''' <summary>Body [{"custid": ...}]: "T" when the customer has no request still waiting.</summary>
    Function CheckCanReq(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim waiting As String = Scalar(conn, Nothing, "select count(*) from cy_orderreq where custid = @c and reqstatus = '' and status = ''", "c", Field(request(0), "custid"))
        Return Answer("1", "result", If(waiting = "0", "T", "F"))
    End Function

    Function AddOrder(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Dim code As String = InsertOrder(conn, tx, Head(request), Lines(request), 0)
            tx.Commit()
            Return Answer("1", "ordercode", code)
        End Using
    End Function

    ''' <summary>
    ''' Files an order: cy_order (ordercode 'ORD' + yyyyMMdd + '-' + orderid; orderdate "AUTO" or
    ''' empty means now), its cy_orderdetail lines (a SET line followed by its components as
    ''' DETAILSET lines of qty set qty * component qty and price 0; bppercentage and prodbuywith
    ''' from the price list row) and a cy_orderstatus row. Also for filing an approved request
    ''' (reqid). Gives the order code.
    ''' </summary>
    Public Function InsertOrder(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal h As JToken, ByVal lines As List(Of JToken), ByVal reqid As Integer) As String
        Dim orderdate As String = Field(h, "orderdate")
        If orderdate = "" OrElse orderdate = "AUTO" Then orderdate = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Exec(conn, tx, "insert into cy_order (orderdate, custtypeid, custtypename, plid, plname, custid, custname, orderfrom, orderremarks, orderpayment, discinvoice, reqid, createddate, createdname) " &
             "values (@d, @ti, @tn, @pi, @pn, @ci, @cn, @f, @r, @p, @di, @q, now(), @u)",
             "d", orderdate, "ti", Field(h, "custtypeid"), "tn", Field(h, "custtypename"), "pi", Field(h, "plid"), "pn", Field(h, "plname"),
             "ci", Field(h, "custid"), "cn", Field(h, "custname"), "f", Field(h, "orderfrom"), "r", Field(h, "orderremarks"),
             "p", Field(h, "orderpayment"), "di", Num(Field(h, "discinvoice")), "q", reqid, "u", Field(h, "createdname"))
        Dim orderid As String = Scalar(conn, tx, "select last_insert_id()")
        Dim code As String = "ORD" & DateTime.Parse(orderdate, CultureInfo.InvariantCulture).ToString("yyyyMMdd") & "-" & orderid
        Exec(conn, tx, "update cy_order set ordercode = @c where orderid = @o", "c", code, "o", orderid)
        Const Line As String = "insert into cy_orderdetail (orderid, prodtype, prodid, prodname, prodsetid, prodsetname, qtyorder, price, discp, discn, plid, plname, bppercentage, prodbuywith, produnit, createddate, createdname) " &
            "values (@o, @t, @pi, @pn, @si, @sn, @q, @pr, @dp, @dn, @pl, @pln, @bp, @bw, @un, now(), @u)"
        For Each l In lines
            Dim isSet As Boolean = Field(l, "prodtype") = "SET"
            Dim pl = Rows(conn, "select percentagebp, prodbuywith from pl_pricelist where plid = @pl and pltype = @t and if(@t = 'SET', prodsetid, prodid) = @id and status = '' order by id desc limit 1",
                          Prm("pl", Field(h, "plid"), "t", Field(l, "prodtype"), "id", Field(l, If(isSet, "prodsetid", "prodid"))), tx)
            Dim qty As Decimal = Num(Field(l, "qty"))
            Exec(conn, tx, Line, "o", orderid, "t", Field(l, "prodtype"), "pi", If(isSet, 0, Num(Field(l, "prodid"))), "pn", If(isSet, "", Field(l, "prodname")),
                 "si", If(isSet, Num(Field(l, "prodsetid")), 0), "sn", If(isSet, Field(l, "prodsetname"), ""), "q", qty, "pr", Num(Field(l, "price")),
                 "dp", Num(Field(l, "discp")), "dn", Num(Field(l, "discn")), "pl", Field(h, "plid"), "pln", Field(h, "plname"),
                 "bp", If(pl.Count = 0, 0D, Num(pl(0)("percentagebp"))), "bw", If(pl.Count = 0, "", pl(0)("prodbuywith")), "un", Field(l, "produnit"), "u", Field(h, "createdname"))
            If isSet Then
                For Each c In SetParts(conn, tx, Field(l, "prodsetid"))
                    Exec(conn, tx, Line, "o", orderid, "t", "DETAILSET", "pi", c("prodid"), "pn", c("prodname"), "si", Field(l, "prodsetid"), "sn", Field(l, "prodsetname"),
                         "q", qty * Num(c("qty")), "pr", 0, "dp", 0, "dn", 0, "pl", Field(h, "plid"), "pln", Field(h, "plname"), "bp", 0, "bw", "",
                         "un", Scalar(conn, tx, "select produnit from ax_product where prodid = @p", "p", c("prodid")), "u", Field(h, "createdname"))
                Next
            End If
        Next
        Exec(conn, tx, "insert into cy_orderstatus (orderid, createddate, createdname) values (@o, now(), @u)", "o", orderid, "u", Field(h, "createdname"))
        Return code
    End Function

    ''' <summary>
    ''' Keeps the order for the office's approval: cy_orderreq (reqstatus '' while waiting, the
    ''' reason cy_checkorderreq gives in reqremarks) and a cy_orderreqdetail row per grid line.
    ''' </summary>
    Function SaveOrderReq(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = Head(request)
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Exec(conn, tx, "insert into cy_orderreq (reqdate, custtypeid, custtypename, plid, plname, custid, custname, orderfrom, orderremarks, orderpayment, reqremarks, createddate, createdname) " &
                 "values (now(), @ti, @tn, @pi, @pn, @ci, @cn, @f, @r, @p, @why, now(), @u)",
                 "ti", Field(h, "custtypeid"), "tn", Field(h, "custtypename"), "pi", Field(h, "plid"), "pn", Field(h, "plname"),
                 "ci", Field(h, "custid"), "cn", Field(h, "custname"), "f", Field(h, "orderfrom"), "r", Field(h, "orderremarks"),
                 "p", Field(h, "orderpayment"), "why", ReqReason(conn, tx, request), "u", Field(h, "createdname"))
            Dim reqid As String = Scalar(conn, tx, "select last_insert_id()")
            For Each l In Lines(request)
                Dim isSet As Boolean = Field(l, "prodtype") = "SET"
                Exec(conn, tx, "insert into cy_orderreqdetail (reqid, prodtype, prodid, prodname, prodsetid, prodsetname, qty, price, discp, discn, produnit) values (@r, @t, @pi, @pn, @si, @sn, @q, @pr, @dp, @dn, @un)",
                     "r", reqid, "t", Field(l, "prodtype"), "pi", If(isSet, 0, Num(Field(l, "prodid"))), "pn", If(isSet, "", Field(l, "prodname")),
                     "si", If(isSet, Num(Field(l, "prodsetid")), 0), "sn", If(isSet, Field(l, "prodsetname"), ""), "q", Num(Field(l, "qty")),
                     "pr", Num(Field(l, "price")), "dp", Num(Field(l, "discp")), "dn", Num(Field(l, "discn")), "un", Field(l, "produnit"))
            Next
            tx.Commit()
            Return Answer("1", "reqid", reqid)
        End Using
    End Function

    ''' <summary>
    ''' Body [{"templateheader": {tempnumber, username, custid, plid, createdname}, "templatedetail":
    ''' [{prodplid, prodtype, prodid, qty}, ...]}]: the slot's x_templateorder rows are replaced.
    ''' </summary>
    Function TransOrderTemplate(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)("templateheader")
        Dim d As JToken = request(0)("templatedetail")
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Exec(conn, tx, "delete from x_templateorder where tempnumber = @n and username = @u and custid = @c and plid = @p",
                 "n", Field(h, "tempnumber"), "u", Field(h, "username"), "c", Field(h, "custid"), "p", Field(h, "plid"))
            For Each l In If(d Is Nothing, New List(Of JToken), d.ToList())
                Exec(conn, tx, "insert into x_templateorder (tempnumber, username, custid, plid, prodplid, prodtype, prodid, qty, createddate, createdname) values (@n, @u, @c, @p, @pp, @t, @pi, @q, now(), @cr)",
                     "n", Field(h, "tempnumber"), "u", Field(h, "username"), "c", Field(h, "custid"), "p", Field(h, "plid"), "pp", Field(l, "prodplid"),
                     "t", Field(l, "prodtype"), "pi", Field(l, "prodid"), "q", Num(Field(l, "qty")), "cr", Field(h, "createdname"))
            Next
            tx.Commit()
        End Using
        Return Answer("1")
    End Function
End Module
