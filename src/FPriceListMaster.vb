''' <summary>
''' PRICELIST - MASTER: the price lists and whether an order may change their discounts. A price
''' list is added here; FPriceListMasterEdit changes its discount right.
''' </summary>
Public Class FPriceListMaster

    Sub PreformatDGVA()
        ' The names match the column aliases in GetPriceList; plid is hidden but is read on every
        ' row click.
        DGV1.Columns.Add("plid", "id")
        DGV1.Columns.Add("plname", "Pricelist")
        DGV1.Columns.Add("caneditdisc", "Ubah Diskon")
        AddImageColumn(DGV1, "ColSel")
        AddImageColumn(DGV1, "ColDel")

        DGV1.Columns("plid").Visible = False
        DGV1.Columns("plname").Width = 200
    End Sub

    Sub GetPriceList(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' caneditdisc is stored as 'T' or 'F' and shown as YA or TIDAK; soft-deleted price lists
        ' are left out because only rows with status '' are selected.
        MConnJSON.JsonSpecialPrm("select plid, plname, if(caneditdisc = 'T', 'YA', 'TIDAK') as caneditdisc from ax_pricelist where (plname like concat('%', @keyword, '%')) and (status = '') order by plname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    Private Sub FPriceListMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        GetPriceList(tbsearch.Text)
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim VName As String = MQ(tbplname.Text)
        If VName = "" Then
            SMessage("Isi Nama Pricelist")
            tbplname.Focus()
        ElseIf IsTaken("ax_pricelist", "plname", VName, "plid", "") Then
            SMessage("Pricelist SUDAH TERDAFTAR")
        Else
            RunSql("insert into ax_pricelist (plname, caneditdisc, status, createddate, createdname, lastmoddate, lastmodname) values (@name, @canedit, '', now(), @user, now(), @user)",
                   "name", VName, "canedit", If(rbyes.Checked, "T", "F"), "user", VUserName)
            GetPriceList(tbsearch.Text)
            tbplname.Text = ""
            ' Resets the radio buttons to the no-discount-change choice for the next price list.
            rbno.Checked = True
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Dim VID As String = DGV1.CurrentRow.Cells("plid").Value.ToString

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            Dim FE As New FPriceListMasterEdit
            FE.SetDataEdit(VID)
            ' The edit form is modal, so the list reloads only after it closes and then shows the
            ' changed discount right.
            FE.ShowDialog()
            GetPriceList(tbsearch.Text)
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            SDialog("Hapus Pricelist?")
            If ResConf = "1" Then
                ' The row stays in ax_pricelist, but the reload no longer lists it.
                SoftDelete("ax_pricelist", "plid", VID)
                GetPriceList(tbsearch.Text)
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetPriceList(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub
End Class
