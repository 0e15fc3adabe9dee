''' <summary>
''' CUSTOMER - LINK ke POS: links a customer to a POS outlet, found by its code on the POS path.
''' The link is the customer's legacysource 'SCUTOPOSOUTLET' with the outlet's id, code and name
''' in legacyid, legacycode and legacyname, which the order and invoice screens send to the POS.
''' </summary>
Public Class FCustomerAuthCode

    ''' <summary>
    ''' EditID is the custid picked with ColSel; it is empty while no customer is picked, and
    ''' SaveLink empties it again after every write.
    ''' </summary>
    Private EditID As String

    ''' <summary>
    ''' DGV1_CellClick reads cells by these column names, so they must keep matching the names
    ''' selected in GetCustomer.
    ''' </summary>
    Sub PreformatDGVA()
        DGV1.Columns.Add("custid", "id")
        DGV1.Columns.Add("custname", "Customer")
        DGV1.Columns.Add("custtypename", "Tipe")
        DGV1.Columns.Add("legacycode", "Kode Outlet")
        DGV1.Columns.Add("legacyname", "Outlet POS")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("custid").Visible = False
        DGV1.Columns("custname").Width = 120
        DGV1.Columns("custtypename").Width = 70
        DGV1.Columns("legacycode").Width = 80
        DGV1.Columns("legacyname").Width = 120
    End Sub

    Sub GetCustomer(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' Only active customers are listed, by name alone; an empty keyword matches every name.
        MConnJSON.JsonSpecialPrm("select custid, custname, custtypename, legacycode, legacyname from ax_customer where (custname like concat('%', @keyword, '%')) and (status = '') order by custname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    ''' <summary>Writes the customer's link; empty values unlink it.</summary>
    Sub SaveLink(ByVal VCustID As String, ByVal VSource As String, ByVal VOutletID As String, ByVal VOutletCode As String, ByVal VOutletName As String)
        RunSql("update ax_customer set legacysource = @source, legacyid = @outletid, legacycode = @outletcode, legacyname = @outletname, lastmoddate = now(), lastmodname = @user where custid = @id",
               "source", VSource, "outletid", VOutletID, "outletcode", VOutletCode, "outletname", VOutletName, "user", VUserName, "id", VCustID)
        ' After the write the list is reloaded with the current search and the pick is cleared, so
        ' another link needs a fresh ColSel click.
        GetCustomer(tbsearch.Text)
        EditID = ""
        tbcustname.Text = ""
        tboutletcode.Text = ""
    End Sub

    Private Sub FCustomerAuthCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        EditID = ""
        GetCustomer(tbsearch.Text)
    End Sub

    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click
        If EditID = "" Then
            SMessage("Customer Belum Dipilih")
            Exit Sub
        End If
        ' A customer must be picked and an outlet code typed before the POS is queried.
        If MQ(tboutletcode.Text) = "" Then
            SMessage("Isi Kode Outlet")
            tboutletcode.Focus()
            Exit Sub
        End If

        Dim dt As New DataTable
        ' The outlet is looked up on the POS side by its exact code among active outlets; the link
        ' is refused unless exactly one row comes back, so both no match and several matches stop
        ' here.
        MConnJSONPOS.JsonSpecialPrm_POS("select outletid, outletcode, outletname from pos_outlet where (outletcode = @code) and (status = '')", dt, "code", MQ(tboutletcode.Text))
        If dt.Rows.Count <> 1 Then
            SMessage("Outlet Tidak Ditemukan")
            Exit Sub
        End If
        ' The outlet's id, code and name are taken from the POS row, not from the typed text, so
        ' the stored code is the POS's own.
        SaveLink(EditID, "SCUTOPOSOUTLET", dt.Rows(0)("outletid").ToString, dt.Rows(0)("outletcode").ToString, dt.Rows(0)("outletname").ToString)
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' The id comes from the current row before the column check, so both the pick and the
        ' unlink act on the clicked customer.
        Dim VID As String = DGV1.CurrentRow.Cells("custid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            EditID = VID
            tbcustname.Text = DGV1.CurrentRow.Cells("custname").Value.ToString
            ' The current outlet code is filled in so an existing link can be changed by editing
            ' it.
            tboutletcode.Text = DGV1.CurrentRow.Cells("legacycode").Value.ToString
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Link POS?")
            If ResConf = "1" Then
                ' Unlinking writes empty values for the clicked row, whether or not any customer
                ' is picked, and SaveLink then clears the pick.
                SaveLink(VID, "", "", "", "")
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetCustomer(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        ' Enter in the search box runs the same search as the button.
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
