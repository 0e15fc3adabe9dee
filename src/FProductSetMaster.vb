''' <summary>
''' PRODUCT SET MASTER: the sets (packages) and their components in ax_productset_detail, each a
''' product and its qty in one set. FViewDetailSet shows the same components.
''' </summary>
Public Class FProductSetMaster

    ''' <summary>
    ''' The prodsetid of the set picked with SLCT, whose components DGV2 shows and BtnAddItem adds
    ''' to; empty means no set is picked.
    ''' </summary>
    Private SetID As String

    Sub PreformatDGVA()
        DGV1.Columns.Add("prodsetid", "id")
        DGV1.Columns.Add("prodsetname", "Paket")
        DGV1.Columns.Add("prodcategory", "Kategori")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("prodsetid").Visible = False
        DGV1.Columns("prodsetname").Width = 180

        ' The hidden id is the detail row's own id, which a delete click in DGV2 sends to the
        ' update.
        DGV2.Columns.Add("id", "id")
        DGV2.Columns.Add("prodname", "Product")
        DGV2.Columns.Add("qty", "Qty")
        AddImageColumn(DGV2, "ColDel")

        DGV2.Columns("id").Visible = False
        DGV2.Columns("prodname").Width = 250
        DGV2.Columns("qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Sub GetProductSet(ByVal vkeyword As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select prodsetid, prodsetname, prodcategory from ax_productset where (prodsetname like concat('%', @keyword, '%')) and (status = '') order by prodsetname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    ''' <summary>Shows the components of the picked set.</summary>
    Sub GetDetail()
        Dim dt As New DataTable
        ' Only active components of the picked set are shown, in id order; qty is formatted by
        ' MySQL for display.
        MConnJSON.JsonSpecialPrm("select id, prodname, format(qty, 0) as qty from ax_productset_detail where (prodsetid = @id) and (status = '') order by id", dt, "id", SetID)
        FillGrid(DGV2, dt)
    End Sub

    Private Sub FProductSetMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Global_GetProdCategory(cbprodcategory)
        Dim dt As New DataTable
        ' The product combo lists active products; its rows carry both prodid and prodname, which
        ' BtnAddItem reads from the picked entry.
        MConnJSON.JsonSpecial("select prodid, prodname from ax_product where status = '' order by prodname", dt)
        cbproduct.DataSource = dt
        cbproduct.DisplayMember = "prodname"

        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        MView.DGVView(DGV2, DGV2, DGV2, DGV2)
        PreformatDGVA()

        ' No set is picked when the form opens, so BtnAddItem and BtnView refuse until SLCT is
        ' used.
        SetID = ""
        GetProductSet(tbsearch.Text)
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim VName As String = MQ(tbprodsetname.Text)
        If VName = "" Then
            SMessage("Isi Nama Paket")
            tbprodsetname.Focus()
        ElseIf IsTaken("ax_productset", "prodsetname", VName, "prodsetid", "") Then
            SMessage("Paket SUDAH TERDAFTAR")
        Else
            RunSql("insert into ax_productset (prodsetname, prodcategory, status, createddate, createdname, lastmoddate, lastmodname) values (@name, @category, '', now(), @user, now(), @user)",
                   "name", VName, "category", MQ(cbprodcategory.Text), "user", VUserName)
            GetProductSet(tbsearch.Text)
            tbprodsetname.Text = ""
            cbprodcategory.Text = ""
        End If
    End Sub

    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        ' An empty result means no product is picked in the combo.
        Dim VProdID As String = PickedValue(cbproduct, "prodid")
        If SetID = "" Then
            SMessage("Paket Belum Dipilih")
        ElseIf VProdID = "" Then
            SMessage("Pilih Product")
        ElseIf Val(tbqty.Text) <= 0 Then
            SMessage("Isi Qty")
            tbqty.Focus()
        ElseIf Val(MConnJSON.JsonSpecialScalarPrm("select count(*) from ax_productset_detail where prodsetid = @setid and prodid = @prodid and status = ''", "setid", SetID, "prodid", VProdID)) > 0 Then
            SMessage("Product Sudah Ada Di Paket")
        Else
            RunSql("insert into ax_productset_detail (prodsetid, prodid, prodname, qty, status, createddate, createdname) values (@setid, @prodid, @prodname, @qty, '', now(), @user)",
                   "setid", SetID, "prodid", VProdID, "prodname", PickedValue(cbproduct, "prodname"), "qty", Val(tbqty.Text).ToString, "user", VUserName)
            GetDetail()
            ' The qty box goes back to 1 while the picked product stays, ready for the next
            ' component.
            tbqty.Text = "1"
        End If
    End Sub

    Private Sub BtnView_Click(sender As Object, e As EventArgs) Handles BtnView.Click
        If SetID = "" Then
            SMessage("Paket Belum Dipilih")
            Exit Sub
        End If
        Dim FV As New FViewDetailSet
        ' The view form gets the picked set's id before it is shown modally.
        FV.ViewDataFromMaster(SetID)
        FV.ShowDialog()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim VID As String = DGV1.CurrentRow.Cells("prodsetid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            SetID = VID
            tbsetname.Text = DGV1.CurrentRow.Cells("prodsetname").Value.ToString
            GetDetail()
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Paket?")
            If ResConf = "1" Then
                SoftDelete("ax_productset", "prodsetid", VID)
                GetProductSet(tbsearch.Text)
                ' When the deleted set is the one picked, the pick and its component list are
                ' cleared, so no component can be added to a deleted set.
                If SetID = VID Then
                    SetID = ""
                    tbsetname.Text = ""
                    DGV2.Rows.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub DGV2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If DGV2.Columns(DGV2.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Isi Paket?")
            If ResConf = "1" Then
                ' A component is soft-deleted by setting its status to 'D', which GetDetail and
                ' the duplicate check then skip.
                RunSql("update ax_productset_detail set status = 'D' where id = @id", "id", DGV2.CurrentRow.Cells("id").Value.ToString)
                GetDetail()
            End If
        End If
    End Sub

    Private Sub cbproduct_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbproduct.KeyPress
        ' Typing in the product combo is swallowed, so a product can only be chosen from the list.
        e.Handled = True
    End Sub

    Private Sub tbqty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbqty.KeyPress
        LockNumber(e)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetProductSet(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
