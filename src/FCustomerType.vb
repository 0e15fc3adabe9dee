''' <summary>
''' CUSTOMER - TIPE: the customer types with the default price list, payment type and plafon a
''' new customer of the type gets. A type is added here; its defaults are changed in
''' FCustomerTypeEdit.
''' </summary>
Public Class FCustomerType

    ''' <summary>
    ''' Only the id column is hidden; ColSel opens the editor and ColDel deletes, both read by
    ''' DGV1_CellClick.
    ''' </summary>
    Sub PreformatDGVA()
        DGV1.Columns.Add("custtypeid", "id")
        DGV1.Columns.Add("custtypename", "Tipe")
        DGV1.Columns.Add("defpricelistname", "Pricelist")
        DGV1.Columns.Add("defpaymenttype", "Pembayaran")
        DGV1.Columns.Add("defplafon", "Plafon")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("custtypeid").Visible = False
        DGV1.Columns("custtypename").Width = 120
        DGV1.Columns("defpricelistname").Width = 110
        DGV1.Columns("defpaymenttype").Width = 80
        DGV1.Columns("defplafon").Width = 80
        ' defplafon arrives as formatted text, so it is right-aligned to read like a number.
        DGV1.Columns("defplafon").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Sub GetCustomerType(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' MySQL's format(defplafon, 0) rounds to no decimals and adds thousands separators, so
        ' 1500000 is listed as "1,500,000".
        MConnJSON.JsonSpecialPrm("select custtypeid, custtypename, defpricelistname, defpaymenttype, format(defplafon, 0) as defplafon from ax_customertype where (custtypename like concat('%', @keyword, '%')) and (status = '') order by custtypename", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    ''' <summary>
    ''' Only adds happen on this form, so clearing just resets the inputs to their defaults; there
    ''' is no picked id to reset.
    ''' </summary>
    Public Sub ClearData()
        tbcusttype.Text = ""
        cbpricelist.SelectedIndex = 0
        cbpaymenttype.Text = "CASH"
        tbplafon.Text = "0"
    End Sub

    Private Sub FCustomerType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Global_GetPriceList(cbpricelist)

        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        GetCustomerType(tbsearch.Text)
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        ' The name goes through MQ once, and that same value is checked for emptiness and
        ' duplicates and then inserted.
        Dim VName As String = MQ(tbcusttype.Text)
        If VName = "" Then
            SMessage("Isi Tipe Customer")
            tbcusttype.Focus()
        ElseIf PickedValue(cbpricelist, "plid") = "" Then
            SMessage("Pilih Pricelist")
        ElseIf IsTaken("ax_customertype", "custtypename", VName, "custtypeid", "") Then
            SMessage("Tipe Customer SUDAH TERDAFTAR")
        Else
            ' The price list's name is stored next to its id so the grid lists it without a join;
            ' the plafon is turned back from its display form with FNout and 0.
            RunSql("insert into ax_customertype (custtypename, defpricelistid, defpricelistname, defpaymenttype, defplafon, status, createddate, createdname, lastmoddate, lastmodname) values (@name, @plid, @plname, @payment, @plafon, '', now(), @user, now(), @user)",
                   "name", VName, "plid", PickedValue(cbpricelist, "plid"), "plname", PickedValue(cbpricelist, "plname"),
                   "payment", cbpaymenttype.Text, "plafon", FNout(tbplafon.Text, 0), "user", VUserName)
            ' The list is reloaded with the current search and the inputs reset for the next type.
            GetCustomerType(tbsearch.Text)
            ClearData()
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim VID As String = DGV1.CurrentRow.Cells("custtypeid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            ' SetDataEdit must run before the modal ShowDialog; the list is reloaded after the
            ' dialog closes, however it was closed.
            Dim FE As New FCustomerTypeEdit
            FE.SetDataEdit(VID)
            FE.ShowDialog()
            GetCustomerType(tbsearch.Text)
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Tipe Customer?")
            If ResConf = "1" Then
                ' Only ax_customertype is touched; customers already of this type keep the
                ' custtypeid and custtypename stored on them.
                SoftDelete("ax_customertype", "custtypeid", VID)
                GetCustomerType(tbsearch.Text)
            End If
        End If
    End Sub

    Private Sub cbpaymenttype_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbpaymenttype.KeyPress, cbpricelist.KeyPress
        ' Typing is swallowed in both combo boxes, so their values come only from their lists.
        e.Handled = True
    End Sub

    Private Sub tbplafon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbplafon.KeyPress
        LockNumber(e)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetCustomerType(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        ' Enter in the search box runs the same search as the button.
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
