''' <summary>CUSTOMER - EDIT KODE: changes a customer's code; a code another customer has is refused.</summary>
Public Class FCustomerEditCustCode

    ''' <summary>
    ''' EditID holds the custid picked with ColSel; it is empty when none is picked, and a save
    ''' empties it again.
    ''' </summary>
    Private EditID As String

    Sub PreformatDGVA()
        DGV1.Columns.Add("custid", "id")
        DGV1.Columns.Add("custcode", "Kode")
        DGV1.Columns.Add("custname", "Customer")
        DGV1.Columns.Add("custtypename", "Tipe")
        AddImageColumn(DGV1, "ColSel")

        DGV1.Columns("custid").Visible = False
        DGV1.Columns("custname").Width = 150
    End Sub

    Sub GetCustomer(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' The keyword is matched against both the name and the code, among active customers only.
        MConnJSON.JsonSpecialPrm("select custid, custcode, custname, custtypename from ax_customer where ((custname like concat('%', @keyword, '%')) or (custcode like concat('%', @keyword, '%'))) and (status = '') order by custname", dt, "keyword", vkeyword)
        FillGrid(DGV1, dt)
    End Sub

    Private Sub FCustomerEditCustCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        EditID = ""
        GetCustomer(tbsearch.Text)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        ' The code goes through MQ once, and that same value is checked and written.
        Dim VCode As String = MQ(tbcustcode.Text)
        If EditID = "" Then
            SMessage("Customer Belum Dipilih")
        ElseIf VCode = "" Then
            SMessage("Isi Kode Customer")
            tbcustcode.Focus()
        ElseIf IsTaken("ax_customer", "custcode", VCode, "custid", EditID) Then
            SMessage("Kode Customer SUDAH TERDAFTAR")
        Else
            ' After the update the list is reloaded and the pick cleared, so the next change needs
            ' a new ColSel click.
            RunSql("update ax_customer set custcode = @code, lastmoddate = now(), lastmodname = @user where custid = @id", "code", VCode, "user", VUserName, "id", EditID)
            GetCustomer(tbsearch.Text)
            EditID = ""
            tbcustname.Text = ""
            tbcustcode.Text = ""
        End If
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' A click on the header row (index -1) is ignored.
        If e.RowIndex = -1 Then Exit Sub
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            EditID = DGV1.CurrentRow.Cells("custid").Value.ToString
            tbcustname.Text = DGV1.CurrentRow.Cells("custname").Value.ToString
            tbcustcode.Text = DGV1.CurrentRow.Cells("custcode").Value.ToString
        End If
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
