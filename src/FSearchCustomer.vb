' A customer lookup dialog. On load it fills the customer-type combo and builds the grid columns,
' and if VarUserCustType is set it locks the combo to that type. A search, started by the button
' or by Enter in the keyword box, queries customers by name keyword and type and refills the grid.
' Clicking the SEL image cell of a row passes that customer back to the form named by
' VarSearchCustomer and closes the dialog.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Text

Public Class FSearchCustomer

    Sub PreformatDGVA()
        Dim btn As DataGridViewImageColumn = New DataGridViewImageColumn
        btn.HeaderText = "SEL"
        btn.Name = "ColSel"
        btn.Image = My.Resources.Resources.arrow_16
        btn.ImageLayout = DataGridViewImageCellLayout.NotSet
        Me.DGV1.Columns.Add(btn)
        AddHandler DGV1.CellFormatting, AddressOf MView.ImageCellFormatting
        ' The hidden custid column holds the id that SetCustomerData passes back. SearchCustomer
        ' and SetCustomerData look up all these cells by column name.
        DGV1.Columns.Add("custid", "Empid")
        DGV1.Columns.Add("custname", "Customer")
        DGV1.Columns.Add("custtype", "Type Cust")
        DGV1.Columns.Add("plname", "Price List")

        DGV1.Columns("custid").Visible = False
        DGV1.Columns("ColSel").Width = 30
        DGV1.Columns("custname").Width = 250

        DGV1.RowTemplate.MinimumHeight = 30
    End Sub

    Private Sub FSearchCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Sub CheckCustType()
        If VarUserCustType = "" Then
            Exit Sub
        End If
        cbsearchcusttype.Enabled = False
        cbsearchcusttype.Text = VarUserCustType
    End Sub

    Private Sub FSearchCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Global_GetCustomerType(cbsearchcusttype, "F")
        Call PreformatDGVA()
        ' PreformatDGVA must run before any search, because SearchCustomer writes into cells by
        ' column name.
        Call CheckCustType()
    End Sub

    Sub SearchCustomer(ByVal vCustType As String, ByVal vkeyword As String)
        Dim dt As New DataTable

        vCustType = SqlText(vCustType)
        vkeyword = SqlText(vkeyword)

        ' Spaces in the keyword become % wildcards, so "ab cd" matches any name containing "ab"
        ' followed later by "cd". An empty type yields custtypename like '%%', which matches any
        ' non-null type. Any other type must match exactly. Only rows whose status is '' are
        ' returned.
        Dim SQLQuery As String = "SELECT custid, custtypeid, custtypename, custname, plid, plname FROM ax_customer where (custname like '%" + vkeyword.Replace(" ", "%") + "%')  and if('" & vCustType & "' = '',(custtypename like '%" & vCustType & "%'),(custtypename = '" & vCustType & "')) and (status = '')"


        JsonSpecial(SQLQuery, dt)

        DGV1.Rows.Clear()
        ' The grid was just cleared, so the row added at step a has index a.
        For a = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add()
            DGV1.Rows(a).Cells("custid").Value = dt.Rows(a).Item("custid").ToString
            DGV1.Rows(a).Cells("custname").Value = dt.Rows(a).Item("custname").ToString
            DGV1.Rows(a).Cells("custtype").Value = dt.Rows(a).Item("custtypename").ToString
            DGV1.Rows(a).Cells("plname").Value = dt.Rows(a).Item("plname").ToString
        Next

    End Sub

    ''' <summary>
    ''' VOpener names the form that opened the dialog; any other value selects nothing and leaves the
    ''' dialog open.
    ''' </summary>
    Sub SetCustomerData(ByVal indx As Integer, ByVal VOpener As String)
        ' These two checks are independent, and each one closes the dialog after handing over the
        ' data.
        If VOpener = "FTransactionAddOrder" Then
            FOrderAdd.SetCustomerData(DGV1.Rows(indx).Cells("custid").Value.ToString)
            Me.Close()
        End If


        If VOpener = "FPromotionalBudget" Then
            FPromotionalBudget.SetCustomerData(DGV1.Rows(indx).Cells("custid").Value.ToString, DGV1.Rows(indx).Cells("custname").Value.ToString, DGV1.Rows(indx).Cells("custtype").Value.ToString)
            Me.Close()
        End If
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Call SearchCustomer(cbsearchcusttype.Text, tbkeyword.Text)
    End Sub

    Private Sub tbkeyword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbkeyword.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            BtnSearch.PerformClick()
            ' Marking the key handled keeps the Enter character from reaching the text box.
            e.Handled = True
        End If
    End Sub

    Private Sub lbexit_Click(sender As Object, e As EventArgs) Handles lbexit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' A header click reports RowIndex -1 and is ignored here.
        If e.RowIndex < 0 OrElse DGV1.CurrentCell Is Nothing Then
            Exit Sub
        End If
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            Call SetCustomerData(DGV1.CurrentRow.Index, VarSearchCustomer)
        End If
    End Sub
End Class
