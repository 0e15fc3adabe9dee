''' <summary>
''' PRODUCT MASTER: the products with their unit and category. A saved product keeps its name
''' (price lists, sets and orders carry it); its unit and category can be changed.
''' </summary>
Public Class FProductMaster

    ''' <summary>
    ''' The prodid of the product loaded with SLCT; it is empty while a new product is being
    ''' entered, and BtnEdit refuses to save then.
    ''' </summary>
    Private EditID As String

    Sub PreformatDGVA()
        DGV1.Columns.Add("prodid", "id")
        DGV1.Columns.Add("prodname", "Product")
        DGV1.Columns.Add("produnit", "Satuan")
        DGV1.Columns.Add("prodcategory", "Kategori")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("prodid").Visible = False
        DGV1.Columns("prodname").Width = 200
    End Sub

    Sub GetProduct(ByVal vkeyword As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select prodid, prodname, produnit, prodcategory from ax_product where (prodname like concat('%', @keyword, '%')) and (status = '') order by prodname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    ''' <summary>
    ''' Puts the form back into add mode: the fields are empty, the name is editable again and the
    ''' edit button is hidden.
    ''' </summary>
    Public Sub ClearData()
        EditID = ""
        tbprodname.Text = ""
        tbprodname.ReadOnly = False
        tbprodunit.Text = ""
        cbprodcategory.Text = ""
        BtnEdit.Visible = False
    End Sub

    Private Sub FProductMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills the category combo before the grid is built.
        Global_GetProdCategory(cbprodcategory)

        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        EditID = ""
        GetProduct(tbsearch.Text)
    End Sub

    ''' <summary>Refuses an empty name or unit; True when the fields may be saved.</summary>
    Function CheckData() As Boolean
        ' The category is not checked, so a product may be saved with an empty one.
        If MQ(tbprodname.Text) = "" Then
            SMessage("Isi Nama Product")
            tbprodname.Focus()
        ElseIf MQ(tbprodunit.Text) = "" Then
            SMessage("Isi Satuan")
            tbprodunit.Focus()
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If Not CheckData() Then Exit Sub
        ' Only an add checks the name for duplicates; an edit never changes the name, so it needs
        ' no such check.
        If IsTaken("ax_product", "prodname", MQ(tbprodname.Text), "prodid", "") Then
            SMessage("Product SUDAH TERDAFTAR")
            Exit Sub
        End If
        ' Every field goes through MQ before it is stored, the same way CheckData tested it.
        RunSql("insert into ax_product (prodname, produnit, prodcategory, status, createddate, createdname, lastmoddate, lastmodname) values (@name, @unit, @category, '', now(), @user, now(), @user)",
               "name", MQ(tbprodname.Text), "unit", MQ(tbprodunit.Text), "category", MQ(cbprodcategory.Text), "user", VUserName)
        GetProduct(tbsearch.Text)
        ClearData()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If EditID = "" Then
            SMessage("Product Belum Dipilih")
            Exit Sub
        End If
        If Not CheckData() Then Exit Sub
        ' prodname is absent from the update, which is how a saved product keeps its name.
        RunSql("update ax_product set produnit = @unit, prodcategory = @category, lastmoddate = now(), lastmodname = @user where prodid = @id",
               "unit", MQ(tbprodunit.Text), "category", MQ(cbprodcategory.Text), "user", VUserName, "id", EditID)
        GetProduct(tbsearch.Text)
        ' Clearing after the save returns the form to add mode, so the next click on BtnAdd makes
        ' a new product.
        ClearData()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' VID is read before the column is checked, so both the SLCT and the delete branch use the
        ' clicked row's prodid.
        Dim VID As String = DGV1.CurrentRow.Cells("prodid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            EditID = VID
            tbprodname.Text = DGV1.CurrentRow.Cells("prodname").Value.ToString
            ' The name is locked while editing because BtnEdit does not save it.
            tbprodname.ReadOnly = True
            tbprodunit.Text = DGV1.CurrentRow.Cells("produnit").Value.ToString
            cbprodcategory.Text = DGV1.CurrentRow.Cells("prodcategory").Value.ToString
            ' The edit button appears only once a product is loaded.
            BtnEdit.Visible = True
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Product?")
            If ResConf = "1" Then
                SoftDelete("ax_product", "prodid", VID)
                GetProduct(tbsearch.Text)
                ' The form is cleared after any delete, so a product loaded for editing is no
                ' longer shown once its row is removed.
                ClearData()
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetProduct(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
