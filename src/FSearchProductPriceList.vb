''' <summary>
''' Picks a product or a set from one price list and hands it, with a quantity, back to the form
''' that opened it. The opener has to call SetPLData, and set ShowStock if it wants that column,
''' before the form loads. Load builds the grid with PreformatDGVA and then runs SearchProduct with
''' the keyword box, and that search reads PLID and the stock column's visibility. A click on the
''' SEL column sends the row to AddProductData. That method forwards the row to
''' FOrderAdd.AddProductData only when VarSearchProductPriceList is "FTransactionAddOrder".
''' </summary>
Public Class FSearchProductPriceList
    ''' <summary>"T" shows the stock on hand column (a set: how many whole sets its components make).</summary>
    Public ShowStock As String
    Private PLID As String

    ''' <summary>
    ''' SearchProduct writes cells by column name, so these names must match the query's column
    ''' aliases.
    ''' </summary>
    Sub PreformatDGVA()
        Dim btn As DataGridViewImageColumn = New DataGridViewImageColumn
        btn.HeaderText = "SEL"
        btn.Name = "ColSel"
        btn.Image = My.Resources.Resources.arrow_16
        btn.ImageLayout = DataGridViewImageCellLayout.NotSet
        Me.DGV1.Columns.Add(btn)
        DGV1.Columns.Add("id", "id")
        DGV1.Columns.Add("pltype", "Type")
        DGV1.Columns.Add("prodid", "ID")
        DGV1.Columns.Add("prodname", "Product")
        DGV1.Columns.Add("produnit", "Unit")
        DGV1.Columns.Add("defprice", "Harga")
        DGV1.Columns.Add("prodmultiplier", "Kelipatan")
        DGV1.Columns.Add("stock", "Stock")

        DGV1.Columns("id").Visible = False
        DGV1.Columns("prodid").Visible = False
        ' The stock cell is filled for every row, but the column is shown only when ShowStock is
        ' exactly "T" at load time.
        DGV1.Columns("stock").Visible = (ShowStock = "T")
        DGV1.Columns("ColSel").Width = 30
        DGV1.Columns("prodname").Width = 200
        DGV1.Columns("pltype").Width = 70
        DGV1.Columns("produnit").Width = 50
        DGV1.Columns("defprice").Width = 70
        DGV1.Columns("prodmultiplier").Width = 70
        DGV1.Columns("stock").Width = 60

        DGV1.RowTemplate.MinimumHeight = 30
    End Sub

    ''' <summary>The price list whose rows are listed; called by the opener before ShowDialog.</summary>
    Public Sub SetPLData(ByVal VPLID As String, ByVal VPLName As String)
        PLID = VPLID
        lbpricelist.Text = VPLName
    End Sub

    Private Sub FSearchProductPriceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGVView(DGV1, DGV1, DGV1, DGV1)
        ' The columns have to exist before SearchProduct writes into cells by name, so this call
        ' must come before the search.
        Call PreformatDGVA()
        Call SearchProduct(tbkeyword.Text)
    End Sub

    Private Sub FSearchProductPriceList_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The active rows (isactive 'T', status '') of the price list whose product or set name holds
    ''' the keyword's words in order; the stock is v_stockonhand, for a set the fewest whole sets
    ''' its components give.
    ''' </summary>
    Sub SearchProduct(ByVal vkeyword As String)
        Dim dt As New DataTable
        ' Spaces in the keyword become wildcards, so "red cup" is sent as "%red%cup%" and matches
        ' "red big cup". For a set, each component gives floor(on hand / qty) whole sets and the
        ' smallest of these wins: components needing 2 and 3 with 7 and 5 on hand give min(3, 1) =
        ' 1. A component with no stock row counts as 0, d.qty > 0 keeps zero quantities out of the
        ' division, and a set with no component rows shows 0.
        JsonSpecialPrm("select a.id, a.pltype, if(a.pltype = 'SET', a.prodsetid, a.prodid) as prodid, if(a.pltype = 'SET', a.prodsetname, a.prodname) as prodname, " &
                       "if(a.pltype = 'SET', 'PKT', ifnull(p.produnit, '')) as produnit, a.defprice, a.prodmultiplier, " &
                       "if(a.pltype = 'SET', (select ifnull(min(floor(ifnull(s.qtyonhand, 0) / d.qty)), 0) from ax_productset_detail d left join v_stockonhand s on s.prodid = d.prodid where d.prodsetid = a.prodsetid and d.status = '' and d.qty > 0), " &
                       "ifnull((select s.qtyonhand from v_stockonhand s where s.prodid = a.prodid), 0)) as stock " &
                       "from pl_pricelist a left join ax_product p on (a.pltype = 'PRODUCT' and p.prodid = a.prodid) " &
                       "where a.plid = @plid and a.isactive = 'T' and a.status = '' and a.pltype in ('PRODUCT', 'SET') " &
                       "and if(a.pltype = 'SET', a.prodsetname, a.prodname) like @keyword order by prodname", dt,
                       "plid", PLID, "keyword", "%" & vkeyword.Replace(" ", "%") & "%")

        ' The grid is rebuilt from an empty state, so grid row a always matches row a of dt.
        DGV1.Rows.Clear()
        For a = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add()
            For Each c In {"id", "pltype", "prodid", "prodname", "produnit", "prodmultiplier"}
                DGV1.Rows(a).Cells(c).Value = dt.Rows(a).Item(c).ToString
            Next
            ' The price and stock are stored as display text with thousands separators and no
            ' decimals, so 12500 shows as "12,500".
            DGV1.Rows(a).Cells("defprice").Value = FNin(dt.Rows(a).Item("defprice"), 0)
            DGV1.Rows(a).Cells("stock").Value = FNin(dt.Rows(a).Item("stock"), 0)
        Next
    End Sub

    ''' <summary>
    ''' Gives the picked row with the qty box (in multiples of prodmultiplier) to the form that
    ''' VOpener names and closes; any other value adds nothing.
    ''' </summary>
    Sub AddProductData(ByVal indx As Integer, ByVal VOpener As String)
        ' Val returns 0 for an empty box, so a missing quantity stops here. LockNumber lets only
        ' digits into the box.
        If Val(tbqty.Text) < 1 Then
            SMessage("Qty Belum Diisi")
            Exit Sub
        End If
        If VOpener = "FTransactionAddOrder" Then
            ' CInt(Val(...)) normalises the text, so "007" is sent as "7". The form closes only
            ' after the row has been handed over. With any other opener it stays open.
            FOrderAdd.AddProductData(DGV1.Rows(indx).Cells("id").Value, DGV1.Rows(indx).Cells("pltype").Value, DGV1.Rows(indx).Cells("prodid").Value, CInt(Val(tbqty.Text)).ToString)
            Me.Close()
        End If
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Call SearchProduct(tbkeyword.Text)
    End Sub

    Private Sub tbkeyword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbkeyword.KeyPress
        ' Return runs the search through the button, and Handled keeps the Return character out of
        ' the box.
        If e.KeyChar = ChrW(Keys.Return) Then
            BtnSearch.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub tbqty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbqty.KeyPress
        LockNumber(e)
    End Sub

    Private Sub lbexit_Click(sender As Object, e As EventArgs) Handles lbexit.Click
        Me.Close()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' A click on the header row (index -1), or a click with no current cell, is ignored.
        If e.RowIndex < 0 OrElse DGV1.CurrentCell Is Nothing Then
            Exit Sub
        End If
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            Call AddProductData(DGV1.CurrentRow.Index, VarSearchProductPriceList)
        End If
    End Sub
End Class
