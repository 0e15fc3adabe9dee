''' <summary>STOCK - REPRINT: the stock documents of a date and type, each printed again on click.</summary>
Public Class FStockInOutReprint

    ''' <summary>
    ''' GetStock adds rows by position: stockid, stockcode, stockdate, remarks. So the PRINT column
    ''' must stay last and these four must keep this order.
    ''' </summary>
    Sub PreformatDGVA()
        Dim ColSel = New DataGridViewImageColumn()
        ColSel.HeaderText = "PRINT"
        ColSel.Name = "ColSel"
        ColSel.Image = My.Resources.printer_16
        ColSel.ImageLayout = DataGridViewImageCellLayout.NotSet

        DGV1.Columns.Add("stockid", "id")
        DGV1.Columns.Add("stockcode", "Nomor")
        DGV1.Columns.Add("stockdate", "Tanggal")
        DGV1.Columns.Add("remarks", "Keterangan")
        DGV1.Columns.Add(ColSel)

        DGV1.Columns("stockid").Visible = False
        DGV1.Columns("stockcode").Width = 120
        DGV1.Columns("stockdate").Width = 150
        DGV1.Columns("remarks").Width = 300
        DGV1.Columns("ColSel").Width = 50
    End Sub

    Sub GetStock()
        Dim dt As New DataTable
        ' date(stockdate) compares only the calendar day, so documents from any time on the picked
        ' day match. The type is the combo box's text, and only documents with status '' are
        ' listed.
        MConnJSON.JsonSpecialPrm("select stockid, stockcode, stockdate, remarks from sx_stock where date(stockdate) = @stockdate and stocktype = @stocktype and status = '' order by stockid", dt, "stockdate", Format(DTP1.Value, "yyyy-MM-dd"), "stocktype", cbtype.Text)

        DGV1.Rows.Clear()

        For i = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add(dt.Rows(i)("stockid"), dt.Rows(i)("stockcode"), dt.Rows(i)("stockdate"), dt.Rows(i)("remarks"))
        Next
    End Sub

    Private Sub FStockInOutReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        ' The first type is preselected so that the first search has a type to send. Nothing is
        ' loaded until Search is pressed.
        cbtype.SelectedIndex = 0

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetStock()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            ' This uses the same Shared print routine as a new document, so the reprint looks the
            ' same as the original printout.
            FStockIN.PrintStock(DGV1.CurrentRow.Cells("stockid").Value.ToString)
        End If
    End Sub

End Class
