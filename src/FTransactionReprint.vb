''' <summary>
''' REPRINT INVOICE: the invoices of a date range whose customer name holds the keyword; the print
''' column shows one again through Global_PrintInvoice.
''' </summary>
Public Class FTransactionReprint

    ''' <summary>
    ''' transid and custid are hidden, but the print click still reads them from the row.
    ''' </summary>
    Sub PreformatDGVA()
        Dim ColSel = New DataGridViewImageColumn()
        ColSel.HeaderText = "PRINT"
        ColSel.Name = "ColSel"
        ColSel.Image = My.Resources.printer_16
        ColSel.ImageLayout = DataGridViewImageCellLayout.NotSet

        DGV1.Columns.Add("transid", "id")
        DGV1.Columns.Add("custid", "custid")
        DGV1.Columns.Add("transdate", "Tgl. Invoice")
        DGV1.Columns.Add("transcode", "No. Invoice")
        DGV1.Columns.Add("custname", "Nama Customer")
        DGV1.Columns.Add("grandtotal", "Total")
        DGV1.Columns.Add(ColSel)

        DGV1.Columns("transid").Visible = False
        DGV1.Columns("custid").Visible = False
        DGV1.Columns("transdate").Width = 80
        DGV1.Columns("transcode").Width = 120
        DGV1.Columns("custname").Width = 260
        DGV1.Columns("grandtotal").Width = 100
        DGV1.Columns("ColSel").Width = 40
    End Sub

    Sub GetInvoice()
        Dim dt As New DataTable
        ' The date and the total are formatted by the database: transdate as dd/mm/yy and
        ' grandtotal with thousands separators and no decimals, for example "1,250,000". date()
        ' makes both ends of the range include their whole day. The keyword is trimmed by MQ and
        ' matched as one substring of the customer name.
        MConnJSON.JsonSpecialPrm("select transid, custid, date_format(transdate, '%d/%m/%y') as `transdate`, transcode, custname, format(grandtotal, 0) as `grandtotal`" &
            " from cy_transaction where (date(transdate) between @datefrom and @dateto) and (custname like concat('%', @keyword, '%'))" &
            " and (status = '') order by transdate, transid",
            dt, "datefrom", Format(DTP1A.Value, "yyyy-MM-dd"), "dateto", Format(DTP1B.Value, "yyyy-MM-dd"), "keyword", MQ(tbsearch.Text))
        FillGrid(DGV1, dt)
    End Sub

    Private Sub FTransactionReprint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid is set up at load, but it stays empty until Search is pressed.
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        GetInvoice()
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        ' Enter triggers the same search as the button.
        If e.KeyChar = Chr(13) Then
            BtnSearch.PerformClick()
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' A click on the header row (index -1) is ignored.
        If e.RowIndex = -1 Then Exit Sub
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            ' Only the PRINT column prints. The invoice id and the customer id from the hidden
            ' cells are passed to Global_PrintInvoice.
            Global_PrintInvoice(DGV1.CurrentRow.Cells("transid").Value.ToString, DGV1.CurrentRow.Cells("custid").Value.ToString)
        End If
    End Sub
End Class
