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

    ''' <summary>Shows the invoice (written with the invoice issue).</summary>
    Public Sub Global_PrintInvoice(ByVal VTransID As String, ByVal VCustID As String)
    End Sub

    ''' <summary>Mails the invoice to the customer (written with the invoice issue).</summary>
    Public Sub SendEmailInvoice(ByVal VTransID As String, ByVal VCustID As String)
    End Sub
End Module
