''' <summary>
''' CEK PAYMENT: the invoices not yet paid. Confirming one marks cy_transaction.paymentstatus
''' 'PAID' with the date and the user; an unpacked CASH order goes on to packing after this.
''' </summary>
Public Class FPaymentTransCheck

    ''' <summary>
    ''' Holds the transid of the invoice picked with SLCT; an empty value means none is picked,
    ''' which BtnConfirm refuses, and ClearData resets it after each confirmation.
    ''' </summary>
    Private EditID As String = ""

    Sub PreformatDGVA()
        Dim ColSel = New DataGridViewImageColumn()
        ColSel.HeaderText = "SLCT"
        ColSel.Name = "ColSel"
        ColSel.Image = My.Resources.arrow_16
        ColSel.ImageLayout = DataGridViewImageCellLayout.NotSet

        ' The column names match the column aliases in GetUnpaid; transid stays hidden but is what
        ' a click reads into EditID.
        DGV1.Columns.Add("transid", "id")
        DGV1.Columns.Add("transdate", "Tgl. Invoice")
        DGV1.Columns.Add("transcode", "No. Invoice")
        DGV1.Columns.Add("custname", "Nama Customer")
        DGV1.Columns.Add("orderpayment", "Pembayaran")
        DGV1.Columns.Add("grandtotal", "Total")
        DGV1.Columns.Add(ColSel)

        DGV1.Columns("transid").Visible = False
        DGV1.Columns("transdate").Width = 80
        DGV1.Columns("transcode").Width = 120
        DGV1.Columns("custname").Width = 180
        DGV1.Columns("orderpayment").Width = 80
        DGV1.Columns("grandtotal").Width = 100
        DGV1.Columns("ColSel").Width = 40
    End Sub

    Sub GetUnpaid()
        Dim dt As New DataTable
        ' Lists only active invoices with an empty paymentstatus whose customer name contains the
        ' search text; grandtotal comes back already formatted by MySQL with thousands separators,
        ' so it is for display only.
        MConnJSON.JsonSpecialPrm("select transid, date_format(transdate, '%d/%m/%y') as `transdate`, transcode, custname, orderpayment, format(grandtotal, 0) as `grandtotal`" &
            " from cy_transaction where (paymentstatus = '') and (custname like concat('%', @keyword, '%')) and (status = '') order by transdate, transid",
            dt, "keyword", MQ(tbsearch.Text))
        FillGrid(DGV1, dt)
    End Sub

    Sub ClearData()
        EditID = ""
        tbtranscode.Text = ""
        tbcustname.Text = ""
        tbgrandtotal.Text = ""
    End Sub

    Private Sub FPaymentTransCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        GetUnpaid()
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        GetUnpaid()
    End Sub

    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            BtnSearch.PerformClick()
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' Only the SLCT column loads the row into the fields; clicks elsewhere leave the current
        ' pick unchanged.
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            EditID = DGV1.CurrentRow.Cells("transid").Value.ToString
            tbtranscode.Text = DGV1.CurrentRow.Cells("transcode").Value
            tbcustname.Text = DGV1.CurrentRow.Cells("custname").Value
            tbgrandtotal.Text = DGV1.CurrentRow.Cells("grandtotal").Value
        End If
    End Sub

    Private Sub BtnConfirm_Click(sender As Object, e As EventArgs) Handles BtnConfirm.Click
        If EditID = "" Then
            SMessage("Invoice Belum Dipilih")
            Exit Sub
        End If
        SDialog("Konfirmasi Pembayaran" & vbCrLf & tbtranscode.Text & "?")
        If ResConf <> "1" Then Exit Sub

        Dim dt As New DataTable
        ' The paymentstatus and status conditions keep an invoice paid or cancelled after the list
        ' was loaded from being updated again, so its first payment date and name stay.
        MConnJSON.JsonSpecialPrm("update cy_transaction set paymentstatus = 'PAID', paymentdate = now(), paymentname = @username" &
            " where (transid = @transid) and (paymentstatus = '') and (status = '')", dt, "username", VUserName, "transid", EditID)
        ShowPopUpResult(Color.Green, "Pembayaran Dikonfirmasi")
        ClearData()
        ' Reloading drops the confirmed invoice from the list, since its paymentstatus is no
        ' longer empty.
        GetUnpaid()
    End Sub
End Class
