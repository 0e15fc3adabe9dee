''' <summary>
''' BUDGET PROMOSI: a customer's promotion budget per product category: earned by the lines of
''' active invoices (bpamount, their bppercentage of the line value), claimed, adjusted and what is
''' left. A claim (right 71) takes a positive amount, at most what is left in its category; an
''' adjustment (right 72) adds a plus or minus amount. Both go to bp_transaction with remarks.
''' </summary>
Public Class FPromotionalBudget

    ''' <summary>
    ''' The customer picked through SetCustomerData; SaveBP refuses while it is empty, and the
    ''' budget query and the inserts filter and store by it.
    ''' </summary>
    Private CustID As String = ""
    Private CustName As String = ""

    Sub PreformatDGVA()
        Dim ColSel = New DataGridViewImageColumn()
        ColSel.HeaderText = "SLCT"
        ColSel.Name = "ColSel"
        ColSel.Image = My.Resources.arrow_16
        ColSel.ImageLayout = DataGridViewImageCellLayout.NotSet

        DGV1.Columns.Add("prodcategory", "Kategori")
        DGV1.Columns.Add("earned", "Budget")
        DGV1.Columns.Add("claimed", "Claim")
        DGV1.Columns.Add("adjusted", "Adjust")
        DGV1.Columns.Add("balance", "Sisa")
        DGV1.Columns.Add(ColSel)

        DGV1.Columns("prodcategory").Width = 150
        DGV1.Columns("ColSel").Width = 40
    End Sub

    ''' <summary>FSearchCustomer hands over the customer picked (VarSearchCustomer "FPromotionalBudget").</summary>
    Public Sub SetCustomerData(ByVal VCustID As String, ByVal VCustName As String, ByVal VCustType As String)
        CustID = VCustID
        CustName = VCustName
        tbcustname.Text = VCustName
        tbcusttype.Text = VCustType
        GetBudget()
    End Sub

    ''' <summary>Fills the grid (one row per category) and the totals; gives the rows.</summary>
    Function GetBudget() As DataTable
        Dim dt As New DataTable
        ' UNION ALL stacks the earned amounts from active invoice lines with the claims and
        ' adjustments from bp_transaction in one derived table, which is summed per category;
        ' balance is earned minus claimed plus adjusted, so earned 500,000, claimed 200,000 and
        ' adjusted -50,000 give 250,000.
        MConnJSON.JsonSpecialPrm("select prodcategory, sum(earned) earned, sum(claimed) claimed, sum(adjusted) adjusted, sum(earned - claimed + adjusted) balance from (" &
            "select t.prodcategory, t.bpamount earned, 0 claimed, 0 adjusted from cy_transaction h join cy_transactiondetail t on t.transid = h.transid where h.custid = @custid and h.status = '' and t.status = '' and t.bpamount <> 0 " &
            "union all select prodcategory, 0, if(bptype = 'CLAIM', amount, 0), if(bptype = 'ADJUST', amount, 0) from bp_transaction where custid = @custid and status = '') x group by prodcategory order by prodcategory", dt, "custid", CustID)

        ' Totals and Sum follow the order of query columns 1 to 4, which is also the order of grid
        ' columns 1 to 4 after the category.
        Dim Totals() As TextBox = {tbearned, tbclaimed, tbadjusted, tbbalance}
        Dim Sum(3) As Double
        DGV1.Rows.Clear()
        For i = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add()
            DGV1.Rows(i).Cells("prodcategory").Value = dt.Rows(i)("prodcategory")
            For c = 0 To 3
                ' Grid cells get formatted values, while the totals are summed from the raw query
                ' values rather than from the formatted text.
                DGV1.Rows(i).Cells(c + 1).Value = FNin(dt.Rows(i)(c + 1), 0)
                Sum(c) += Val(dt.Rows(i)(c + 1).ToString)
            Next
        Next
        For c = 0 To 3
            Totals(c).Text = FNin(Sum(c), 0)
        Next
        Return dt
    End Function

    Sub SaveBP(ByVal VType As String)
        ' Val reads a leading number with a dot as the decimal mark, so an empty box gives 0 and
        ' "-50000" gives -50000.
        Dim VAmount As Double = Val(tbamount.Text)
        If CustID = "" Then
            MCommon.SMessage("Customer Belum Dipilih")
            Exit Sub
        ElseIf cbcategory.Text = "" Then
            MCommon.SMessage("Pilih Kategori")
            Exit Sub
        ElseIf VAmount = 0 OrElse (VType = "CLAIM" AndAlso VAmount < 0) Then
            MCommon.SMessage("Isi Jumlah")
            tbamount.Focus()
            Exit Sub
        End If

        If VType = "CLAIM" Then
            Dim VBalance As Double = 0
            ' The budget is read again just before a claim, so the check uses current rows and the
            ' grid is refreshed as well; a category with no row keeps a balance of 0, so any claim
            ' in it is refused.
            For Each R As DataRow In GetBudget().Rows
                If R("prodcategory").ToString = cbcategory.Text Then VBalance = Val(R("balance").ToString)
            Next
            ' A claim equal to the balance is allowed and leaves 0; one unit more is refused.
            If VAmount > VBalance Then
                MCommon.SMessage("BUDGET TIDAK CUKUP" & vbCrLf & "Sisa " & cbcategory.Text & " : " & FNin(VBalance, 0))
                Exit Sub
            End If
        End If

        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("insert into bp_transaction (custid, custname, bptype, prodcategory, amount, remarks, bpdate, status, createddate, createdname) values (@custid, @custname, @bptype, @prodcategory, @amount, @remarks, now(), '', now(), @createdname)", dt,
            "custid", CustID, "custname", CustName, "bptype", VType, "prodcategory", cbcategory.Text, "amount", VAmount.ToString(Globalization.CultureInfo.InvariantCulture), "remarks", MQ(tbremarks.Text), "createdname", VUserName)

        tbamount.Text = ""
        tbremarks.Text = ""
        ' Reloading shows the new claim or adjustment in its category row and in the totals.
        GetBudget()
        ShowPopUpResult(Color.Green, "Data Disimpan")
    End Sub

    Private Sub FPromotionalBudget_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        Global_GetProdCategory(cbcategory, "T")

        ' Each button shows only when the user has the matching right, so without right 71 no
        ' claim can be made here.
        BtnClaim.Visible = VRight(71) = "1"
        BtnAdjust.Visible = VRight(72) = "1"

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnCustomer_Click(sender As Object, e As EventArgs) Handles BtnCustomer.Click
        VarSearchCustomer = "FPromotionalBudget"
        Dim FS As New FSearchCustomer
        FS.ShowDialog()
    End Sub

    Private Sub BtnClaim_Click(sender As Object, e As EventArgs) Handles BtnClaim.Click
        SaveBP("CLAIM")
    End Sub

    Private Sub BtnAdjust_Click(sender As Object, e As EventArgs) Handles BtnAdjust.Click
        SaveBP("ADJUST")
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            cbcategory.Text = DGV1.CurrentRow.Cells("prodcategory").Value.ToString
        End If
    End Sub

    ''' <summary>Digits, and the minus of an adjustment.</summary>
    Private Sub tbamount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbamount.KeyPress
        ' The minus passes unfiltered so an adjustment can be negative; SaveBP still refuses a
        ' negative claim.
        If e.KeyChar <> "-"c Then LockNumber(e)
    End Sub

End Class
