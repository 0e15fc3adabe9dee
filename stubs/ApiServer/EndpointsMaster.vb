' Endpoints of the master data dialogs: FCustomerTypeEdit (ax_editcustomertype),
' FPriceListMasterEdit (ax_editpricelist) and FPricelistSetPrice (pl_priceproduct). Each body is
' [ {fields} ], the fields as the caller's TempCol names them.
Module EndpointsMaster
    Public Sub Register_Master()
        Endpoints("ax_editcustomertype") = AddressOf EditCustomerType
        Endpoints("ax_editpricelist") = AddressOf EditPriceList
        Endpoints("pl_priceproduct") = AddressOf PriceProduct
    End Sub

    ''' <summary>A number field as sent ("" counts as 0).</summary>
    Private Function Num(ByVal item As JToken, ByVal name As String) As String
        Dim v As String = Field(item, name).Replace(",", "")
        Return If(v = "", "0", v)
    End Function

    ''' <summary>New defaults of a customer type. Customers already saved keep their own.</summary>
    Function EditCustomerType(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)
        Dim n As Long = Exec(conn, Nothing, "update ax_customertype set defpricelistid = @plid, defpricelistname = @plname, defpaymenttype = @payment, defplafon = @plafon, lastmoddate = now(), lastmodname = @user where custtypeid = @id and status = ''",
                             "plid", Field(h, "defpricelistid"), "plname", Field(h, "defpricelistname"), "payment", Field(h, "defpaymenttype"),
                             "plafon", Num(h, "defplafon"), "user", Field(h, "createdname"), "id", Field(h, "custtypeid"))
        Return Answer(If(n = 1, "1", "0"))
    End Function

    ''' <summary>Whether orders of the price list may change its discounts (caneditdisc T/F).</summary>
    Function EditPriceList(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)
        Dim n As Long = Exec(conn, Nothing, "update ax_pricelist set caneditdisc = @canedit, lastmoddate = now(), lastmodname = @user where plid = @id and status = ''",
                             "canedit", Field(h, "caneditdisc"), "user", Field(h, "createdname"), "id", Field(h, "plid"))
        Return Answer(If(n = 1, "1", "0"))
    End Function

    ''' <summary>
    ''' Adds or updates the price list's row of a product (pltype PRODUCT: prodid, prodname) or a
    ''' set (SET: prodsetid, prodsetname); the other id of the row stays 0. isactive F is Unset.
    ''' </summary>
    Function PriceProduct(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim h As JToken = request(0)
        Dim IsSet As Boolean = Field(h, "pltype") = "SET"
        Dim IdCol As String = If(IsSet, "prodsetid", "prodid")
        Dim NameCol As String = If(IsSet, "prodsetname", "prodname")
        Dim Prm As New List(Of Object) From {
            "plid", Field(h, "plid"), "plcode", Field(h, "plcode"), "plname", Field(h, "plname"), "pltype", Field(h, "pltype"),
            "id", Field(h, "prodorsetid"), "name", Field(h, "prodorsetname"), "defprice", Num(h, "defprice"),
            "defdiscp", Num(h, "defdiscp"), "defdiscn", Num(h, "defdiscn"), "isactive", Field(h, "isactive"),
            "isgetbp", Field(h, "isgetbp"), "percentagebp", Num(h, "percentagebp"), "prodmultiplier", Num(h, "prodmultiplier"),
            "user", Field(h, "createdname")}
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Dim RowID As String = Scalar(conn, tx, "select id from pl_pricelist where plid = @plid and pltype = @pltype and " & IdCol & " = @id and status = '' limit 1", Prm.ToArray())
            If RowID = "" Then
                Exec(conn, tx, "insert into pl_pricelist (plid, plcode, plname, pltype, " & IdCol & ", " & NameCol & ", defprice, defdiscp, defdiscn, isactive, isgetbp, percentagebp, prodmultiplier, status, createddate, createdname) " &
                     "values (@plid, @plcode, @plname, @pltype, @id, @name, @defprice, @defdiscp, @defdiscn, @isactive, @isgetbp, @percentagebp, @prodmultiplier, '', now(), @user)", Prm.ToArray())
            Else
                Prm.AddRange({"rowid", RowID})
                Exec(conn, tx, "update pl_pricelist set plcode = @plcode, plname = @plname, " & NameCol & " = @name, defprice = @defprice, defdiscp = @defdiscp, defdiscn = @defdiscn, isactive = @isactive, " &
                     "isgetbp = @isgetbp, percentagebp = @percentagebp, prodmultiplier = @prodmultiplier, lastmoddate = now(), lastmodname = @user where id = @rowid", Prm.ToArray())
            End If
            tx.Commit()
        End Using
        Return Answer("1")
    End Function
End Module
