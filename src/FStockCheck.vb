''' <summary>CHECK: the stock on hand of each product, with a search by name.</summary>
Public Class FStockCheck

    ''' <summary>
    ''' GetStock fills cells by position, so this column order must match the order of the select
    ''' list.
    ''' </summary>
    Sub PreformatDGVA()
        DGV1.Columns.Add("prodid", "id")
        DGV1.Columns.Add("prodname", "Produk")
        DGV1.Columns.Add("produnit", "Satuan")
        DGV1.Columns.Add("prodcategory", "Kategori")
        DGV1.Columns.Add("qtyin", "IN")
        DGV1.Columns.Add("qtyout", "OUT")
        DGV1.Columns.Add("qtysold", "INVOICE")
        DGV1.Columns.Add("qtyonhand", "STOCK")

        DGV1.Columns("prodid").Visible = False
        DGV1.Columns("prodname").Width = 250
        DGV1.Columns("prodcategory").Width = 150
    End Sub

    ''' <summary>
    ''' Reads v_stockonhand, the one stock on hand (in, less out, less what invoices took) that the
    ''' order's stock check reads too.
    ''' </summary>
    Sub GetStock(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' The keyword is matched as one substring, so "red cup" matches only names that contain
        ' that exact run of text.
        MConnJSON.JsonSpecialPrm("select prodid, prodname, produnit, prodcategory, qtyin, qtyout, qtysold, qtyonhand from v_stockonhand where prodname like concat('%', @keyword, '%') order by prodname", dt, "keyword", vkeyword)

        DGV1.Rows.Clear()

        For i = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add()
            For c = 0 To dt.Columns.Count - 1
                ' The first four columns (prodid to prodcategory) are copied as they are. The
                ' quantity columns, qtyin to qtyonhand, go through FNin with no decimals, so 1500
                ' shows as "1,500".
                DGV1.Rows(i).Cells(c).Value = If(c < 4, dt.Rows(i)(c), FNin(dt.Rows(i)(c), 0))
            Next
        Next
    End Sub

    Private Sub FStockCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        Me.WindowState = FormWindowState.Maximized

        ' The list is filled at load with the current text of the search box. An empty box matches
        ' every name.
        GetStock(tbsearch.Text)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetStock(tbsearch.Text)
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        ' Enter triggers the same search as the button.
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub

End Class
