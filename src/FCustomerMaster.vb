''' <summary>
''' CUSTOMER - MASTER: the customers with everything the order, invoice and search screens read
''' of them. Picking a type fills in its defaults (price list, payment type, plafon); the
''' customer keeps what is saved even when the type's defaults change later.
''' </summary>
Public Class FCustomerMaster

    ''' <summary>
    ''' EditID is empty while adding, and is set only after a ColSel click has loaded the customer;
    ''' BtnEdit is shown only while it is set.
    ''' </summary>
    Private EditID As String

    Sub PreformatDGVA()
        DGV1.Columns.Add("custid", "id")
        DGV1.Columns.Add("custname", "Customer")
        DGV1.Columns.Add("custtypename", "Tipe")
        DGV1.Columns.Add("plname", "Pricelist")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("custid").Visible = False
        DGV1.Columns("custname").Width = 130
        DGV1.Columns("custtypename").Width = 80
        DGV1.Columns("plname").Width = 80
    End Sub

    Sub GetCustomer(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' The search matches the name only, among active customers.
        MConnJSON.JsonSpecialPrm("select custid, custname, custtypename, plname from ax_customer where (custname like concat('%', @keyword, '%')) and (status = '') order by custname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    ''' <summary>The text boxes of the fields, by the ax_customer column each one holds.</summary>
    Function FieldBoxes() As Dictionary(Of String, Control)
        ' This one map drives ClearData, the load on ColSel and SaveCustomer, so each key must be
        ' a real ax_customer column: it is pasted into the SQL as a column name and also used as a
        ' parameter name and as a DataRow column.
        Return New Dictionary(Of String, Control) From {
            {"custname", tbcustname}, {"custpaymenttype", cbpaymenttype}, {"custplafon", tbplafon},
            {"custcategory", cbcustcategory}, {"custemail", tbcustemail}, {"custphone", tbcustphone},
            {"addrtoname", tbaddrtoname}, {"addrtoaddress", tbaddrtoaddress}, {"invtoname", tbinvtoname},
            {"invtoaddress", tbinvtoaddress}, {"invtononpwp", tbinvtononpwp}, {"invtonoktp", tbinvtonoktp}}
    End Function

    Public Sub ClearData()
        EditID = ""
        ' Setting cbcusttype can raise SelectedIndexChanged and load that type's defaults, but the
        ' lines after it overwrite them, so a cleared form always shows the first price list, CASH
        ' and 0.
        For Each Box In FieldBoxes().Values
            Box.Text = ""
        Next
        cbcusttype.SelectedIndex = 0
        cbpricelist.SelectedIndex = 0
        cbpaymenttype.Text = "CASH"
        tbplafon.Text = "0"
        ' Hiding BtnEdit means a cleared form can only add.
        BtnEdit.Visible = False
    End Sub

    Private Sub FCustomerMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Global_GetCustomerType(cbcusttype)
        Global_GetPriceList(cbpricelist)
        Global_GetCustomerCategory(cbcustcategory)

        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        EditID = ""
        GetCustomer(tbsearch.Text)
    End Sub

    ''' <summary>A picked type brings its defaults into the customer's fields.</summary>
    Private Sub cbcusttype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbcusttype.SelectedIndexChanged
        ' With no type row picked there are no defaults to copy, so the fields stay as they are.
        If PickedValue(cbcusttype, "custtypeid") = "" Then Exit Sub
        PickRow(cbpricelist, "plid", PickedValue(cbcusttype, "defpricelistid"))
        cbpaymenttype.Text = PickedValue(cbcusttype, "defpaymenttype")
        ' The default plafon is shown through FNin with 0, the same way as on loading a customer,
        ' and SaveCustomer reads it back with FNout.
        tbplafon.Text = FNin(PickedValue(cbcusttype, "defplafon"), 0)
    End Sub

    ''' <summary>Refuses an empty name, type or price list, and a name another customer has.</summary>
    Function CheckData(ByVal VID As String) As Boolean
        ' The checks run in order and the first one that fails shows its message and returns
        ' False; True comes back only when all of them pass.
        If MQ(tbcustname.Text) = "" Then
            SMessage("Isi Nama Customer")
            tbcustname.Focus()
        ElseIf PickedValue(cbcusttype, "custtypeid") = "" Then
            SMessage("Pilih Tipe Customer")
        ElseIf PickedValue(cbpricelist, "plid") = "" Then
            SMessage("Pilih Pricelist")
        ElseIf IsTaken("ax_customer", "custname", MQ(tbcustname.Text), "custid", VID) Then
            SMessage("Customer SUDAH TERDAFTAR")
        Else
            Return True
        End If
        Return False
    End Function

    ''' <summary>Adds the customer (VID empty) or saves customer VID.</summary>
    Sub SaveCustomer(ByVal VID As String)
        ' Prm is a flat list of name and value pairs; "user" and "id" are always added, even
        ' though the insert never uses @id.
        Dim Prm As New List(Of String) From {
            "custtypeid", PickedValue(cbcusttype, "custtypeid"), "custtypename", PickedValue(cbcusttype, "custtypename"),
            "plid", PickedValue(cbpricelist, "plid"), "plname", PickedValue(cbpricelist, "plname"), "user", VUserName, "id", VID}
        Dim Cols As New List(Of String) From {"custtypeid", "custtypename", "plid", "plname"}
        ' Cols and Prm grow together from FieldBoxes, so every column gets a parameter of the same
        ' name.
        For Each Box In FieldBoxes()
            Cols.Add(Box.Key)
            Prm.Add(Box.Key)
            ' The plafon is turned back from its display form with FNout; every other box goes
            ' through MQ.
            Prm.Add(If(Box.Key = "custplafon", FNout(Box.Value.Text, 0), MQ(Box.Value.Text)))
        Next
        If VID = "" Then
            ' With the 4 fixed columns and the 12 boxes, Cols holds 16 names, and "@" plus a join
            ' on ", @" gives "@custtypeid, @custtypename, …, @invtonoktp" to match "custtypeid,
            ' custtypename, …, invtonoktp".
            RunSql("insert into ax_customer (" & String.Join(", ", Cols) & ", status, createddate, createdname, lastmoddate, lastmodname) values (@" & String.Join(", @", Cols) & ", '', now(), @user, now(), @user)", Prm.ToArray())
        Else
            ' Each column becomes "col = @col" (for example "plid = @plid"), so a save rewrites
            ' the same 16 columns and leaves the status and created fields alone.
            RunSql("update ax_customer set " & String.Join(", ", Cols.Select(Function(c) c & " = @" & c)) & ", lastmoddate = now(), lastmodname = @user where custid = @id", Prm.ToArray())
        End If
        ' Reloading and then clearing empties EditID and hides BtnEdit after both an add and a
        ' save.
        GetCustomer(tbsearch.Text)
        ClearData()
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If CheckData("") Then SaveCustomer("")
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If EditID = "" Then
            SMessage("Customer Belum Dipilih")
        ElseIf CheckData(EditID) Then
            SaveCustomer(EditID)
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim VID As String = DGV1.CurrentRow.Cells("custid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            Dim dt As New DataTable
            ' select * returns every column, so each FieldBoxes key must exist in the row, or
            ' reading it fails.
            MConnJSON.JsonSpecialPrm("select * from ax_customer where custid = @id", dt, "id", VID)
            ' Anything other than exactly one row leaves the form and EditID as they were.
            If dt.Rows.Count = 1 Then
                ' The type goes first: picking it fills in its defaults, which the saved values replace.
                PickRow(cbcusttype, "custtypeid", dt.Rows(0)("custtypeid").ToString)
                PickRow(cbpricelist, "plid", dt.Rows(0)("plid").ToString)
                For Each Box In FieldBoxes()
                    Box.Value.Text = dt.Rows(0)(Box.Key).ToString
                Next
                ' The raw plafon from the row is reformatted with FNin, so it looks the same as a
                ' plafon set by picking a type.
                tbplafon.Text = FNin(tbplafon.Text, 0)
                EditID = VID
                BtnEdit.Visible = True
            End If
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Customer?")
            If ResConf = "1" Then
                ' After the delete the list is reloaded and the form cleared, which also drops a
                ' customer that was being edited.
                SoftDelete("ax_customer", "custid", VID)
                GetCustomer(tbsearch.Text)
                ClearData()
            End If
        End If
    End Sub

    Private Sub cbcusttype_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbcusttype.KeyPress, cbpricelist.KeyPress, cbpaymenttype.KeyPress
        ' Typing is swallowed in the three combo boxes, so their values come only from their lists
        ' or from code.
        e.Handled = True
    End Sub

    Private Sub tbplafon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbplafon.KeyPress
        LockNumber(e)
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
