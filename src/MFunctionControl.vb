''' <summary>
''' What several screens share: the settings row, the pick lists of price lists, customer types
''' and categories, and the invoice's print and mail.
''' </summary>
Module MFunctionControl
    ''' <summary>Fills GlobalTax and the company lines of the invoices from the settings row.</summary>
    Public Sub Global_GetSettings()
        Dim dt As New DataTable
        MConnJSON.JsonSpecial("select tax, companyname, companyaddress, invoicefooter from x_settings order by settingid limit 1", dt)
        If dt.Rows.Count = 0 Then Exit Sub
        GlobalTax = Val(dt.Rows(0)("tax").ToString)
        GlobalCompanyName = dt.Rows(0)("companyname").ToString
        GlobalCompanyAddress = dt.Rows(0)("companyaddress").ToString
        GlobalInvoiceFooter = dt.Rows(0)("invoicefooter").ToString
    End Sub

    ''' <summary>Reads the logged-in user's row again into LoginUser: name, first name, rights, type.</summary>
    Public Sub Global_GetAllData()
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select username, userfirstname, userright, usertype from u_user where username = @username and status = ''", dt, "username", VUserName)
        If dt.Rows.Count <> 1 Then Exit Sub
        For i = 0 To 3
            LoginUser(i + 1) = dt.Rows(0)(i).ToString
        Next
    End Sub

    ''' <summary>Binds the rows to the box; unless NoBlankRow is "T" a blank first row comes first.</summary>
    Private Sub FillList(ByVal cb As ComboBox, ByVal VQuery As String, ByVal VDisplay As String, ByVal NoBlankRow As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecial(VQuery, dt)
        If Not NoBlankRow = "T" Then
            Dim newRow As DataRow = dt.NewRow()
            newRow(VDisplay) = ""
            dt.Rows.InsertAt(newRow, 0)
        End If
        cb.DataSource = dt
        cb.DisplayMember = VDisplay
    End Sub

    Public Sub Global_GetPriceList(ByVal cb As ComboBox, Optional ByVal NoBlankRow As String = "")
        FillList(cb, "select plid, plname, caneditdisc from ax_pricelist where status = '' order by plname", "plname", NoBlankRow)
    End Sub

    Public Sub Global_GetCustomerType(ByVal cb As ComboBox, Optional ByVal NoBlankRow As String = "")
        FillList(cb, "select custtypeid, custtypename, defpricelistid, defpricelistname, defpaymenttype, defplafon from ax_customertype where status = '' order by custtypename", "custtypename", NoBlankRow)
    End Sub

    ''' <summary>A user bound to a customer type sees only that type: the box is fixed to it.</summary>
    Public Sub Global_CheckCustomerType(ByVal cb As ComboBox)
        If VarUserCustType = "" Then Exit Sub
        cb.Enabled = False
        cb.Text = VarUserCustType
    End Sub

    Public Sub Global_GetCustomerCategory(ByVal cb As ComboBox, Optional ByVal NoBlankRow As String = "")
        FillList(cb, "select distinct custcategory from ax_customer where status = '' and custcategory <> '' order by custcategory", "custcategory", NoBlankRow)
    End Sub

    Public Sub Global_GetProdCategory(ByVal cb As ComboBox, Optional ByVal NoBlankRow As String = "")
        FillList(cb, "select distinct prodcategory from ax_product where status = '' and prodcategory <> '' order by prodcategory", "prodcategory", NoBlankRow)
    End Sub

    ''' <summary>
    ''' The invoice as one table, a row per line: the invoice's header, its customer and the tax it
    ''' was made with (taxinvoice, the settings' tax then; "0" for an invoice without tax).
    ''' </summary>
    Private Function GetInvoice(ByVal VTransID As String, ByVal VCustID As String) As DataTable
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select a.transid, a.transcode, date_format(a.transdate, '%d/%m/%Y') as `transdate`, a.ordercode, a.custid, c.custcode," &
            " a.custname, a.custtypename, c.custphone, a.orderpayment, a.addrtoname, a.addrtoaddress, a.invoicetoname, a.invoicetoaddress," &
            " a.invoicetonoktp, a.invoicetonpwp, a.transremarks, a.deliverywith, a.deliveryfee, a.discinvoice, a.subtotal," &
            " cast(a.taxinvoice as double) as `taxinvoice`, a.taxamount, a.grandtotal, b.prodtranstype," &
            " if(b.prodtranstype = 'SET', b.prodsetname, b.prodname) as `prodname`, b.qtytrans, b.produnit, b.price, b.discp, b.discn," &
            " b.subtotal as `linetotal` from cy_transaction a join cy_transactiondetail b on b.transid = a.transid" &
            " left join ax_customer c on c.custid = @custid where a.transid = @transid and a.status = '' and b.status = '' order by b.id",
            dt, "transid", VTransID, "custid", VCustID)
        Return dt
    End Function

    ''' <summary>Shows the invoice in FTransactionInvoicePrint (CRInvoice, or CRInvoiceNonTax without tax).</summary>
    Public Sub Global_PrintInvoice(ByVal VTransID As String, ByVal VCustID As String)
        Dim F As New FTransactionInvoicePrint
        F.InsertData(GetInvoice(VTransID, VCustID))
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Exports the invoice as FTransactionInvoicePrint builds it and mails the file to the
    ''' customer's custemail through the settings row's SMTP server. No address, no mail.
    ''' </summary>
    Public Sub SendEmailInvoice(ByVal VTransID As String, ByVal VCustID As String)
        Dim VEmail As String = MConnJSON.JsonSpecialScalarPrm("select custemail from ax_customer where custid = @custid", "custid", VCustID).Trim
        If VEmail = "" Then Exit Sub
        Dim dt As DataTable = GetInvoice(VTransID, VCustID)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim VCode As String = dt.Rows(0)("transcode").ToString
        Dim VFile As String = IO.Path.Combine(IO.Path.GetTempPath(), VCode & ".pdf")
        Dim F As New FTransactionInvoicePrint
        F.InsertData(dt)
        F.Print()
        MReport.ExpRep(F.CRV1.ReportSource, 1, VFile)
        F.CRV1.ReportSource.Dispose()
        F.Dispose()
        Dim dts As New DataTable
        MConnJSON.JsonSpecial("select smtphost, smtpport, smtpfrom from x_settings order by settingid limit 1", dts)
        Try
            Using Mail As New Net.Mail.MailMessage(dts.Rows(0)("smtpfrom").ToString, VEmail, "Invoice " & VCode, "Terlampir invoice " & VCode & "." & vbCrLf & GlobalCompanyName)
                Mail.Attachments.Add(New Net.Mail.Attachment(VFile))
                Using Smtp As New Net.Mail.SmtpClient(dts.Rows(0)("smtphost").ToString, Val(dts.Rows(0)("smtpport").ToString))
                    Smtp.Send(Mail)
                End Using
            End Using
        Catch ex As Exception
            SMessage(ShowError(ex.Message))
        End Try
    End Sub
End Module
