' Stock documents, written by FStockIN and FStockOUT.
Module EndpointsStock
    Public Sub Register_Stock()
        Endpoints("sx_addstock") = AddressOf AddStock
    End Sub

    ''' <summary>
    ''' Body [{"sx_addstock": {stocktype, stockdate, remarks, createdname}, "sx_addstockdetail":
    ''' [{prodid, prodname, qty}, ...]}]. Stores the document and its lines in one transaction and
    ''' numbers it from its id (IN-000012). An OUT document that would leave a product of its lines
    ''' below zero on hand (v_stockonhand, none for an unknown product) is not stored: status "0", itemnostock names those
    ''' products. Answers stockid and stockcode.
    ''' </summary>
    Function AddStock(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim head As JToken = request(0)("sx_addstock")
        Dim stockType As String = Field(head, "stocktype")
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Exec(conn, tx, "insert into sx_stock (stocktype, stockdate, remarks, status, createddate, createdname) values (@t, @d, @r, '', now(), @n)",
                 "t", stockType, "d", Field(head, "stockdate"), "r", Field(head, "remarks"), "n", Field(head, "createdname"))
            Dim id As String = Scalar(conn, tx, "select last_insert_id()")
            Dim code As String = stockType & "-" & id.PadLeft(6, "0"c)
            Exec(conn, tx, "update sx_stock set stockcode = @c where stockid = @id", "c", code, "id", id)
            For Each line As JToken In request(0)("sx_addstockdetail")
                Exec(conn, tx, "insert into sx_stockdetail (stockid, prodid, prodname, qty, status) values (@id, @p, @pn, @q, '')",
                     "id", id, "p", Field(line, "prodid"), "pn", Field(line, "prodname"), "q", Field(line, "qty"))
            Next
            If stockType = "OUT" Then
                Dim noStock = Rows(conn, "select distinct d.prodname from sx_stockdetail d left join v_stockonhand v on v.prodid = d.prodid where d.stockid = @id and ifnull(v.qtyonhand, -1) < 0",
                                   Prm("id", id), tx)
                If noStock.Count > 0 Then
                    tx.Rollback()
                    Return Answer("0", "stockid", "", "stockcode", "", "itemnostock", String.Join(vbCrLf, noStock.Select(Function(r) r("prodname"))))
                End If
            End If
            tx.Commit()
            Return Answer("1", "stockid", id, "stockcode", code, "itemnostock", "")
        End Using
    End Function
End Module
