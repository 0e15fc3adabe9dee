' The endpoint of order approval (FOrderApproveOrder): body [{"reqid": ..., "createdname": ...}].
Module EndpointsOrderProcess
    Public Sub Register_OrderProcess()
        Endpoints("cy_approveorderreq") = AddressOf ApproveOrderReq
    End Sub

    ''' <summary>
    ''' Files a waiting request as cy_addorder files an order (the request's header and lines, by
    ''' its maker), and marks it APPROVED with the new orderid. A request no longer waiting is
    ''' refused (status "0").
    ''' </summary>
    Function ApproveOrderReq(ByVal request As JArray, ByVal conn As MySqlConnection) As String
        Dim reqid As String = Field(request(0), "reqid")
        Using tx As MySqlTransaction = conn.BeginTransaction()
            Dim req = Rows(conn, "select * from cy_orderreq where reqid = @r and reqstatus = '' and status = '' for update", Prm("r", reqid), tx)
            If req.Count = 0 Then Return Answer("0")
            Dim lines = Rows(conn, "select * from cy_orderreqdetail where reqid = @r and status = '' order by id", Prm("r", reqid), tx)
            Dim code As String = InsertOrder(conn, tx, JObject.FromObject(req(0)), lines.Select(Function(l) CType(JObject.FromObject(l), JToken)).ToList(), CInt(reqid))
            Exec(conn, tx, "update cy_orderreq set reqstatus = 'APPROVED', orderid = (select orderid from cy_order where ordercode = @c), lastmoddate = now(), lastmodname = @u where reqid = @r",
                 "c", code, "u", Field(request(0), "createdname"), "r", reqid)
            tx.Commit()
            Return Answer("1", "ordercode", code)
        End Using
    End Function
End Module
