' A Windows Forms order-entry screen for one customer: it builds a product grid priced from the
' customer's price list, totals it with tax, saves and reloads the grid in five per-user template
' slots, and posts the order to a JSON service. Data flows from the customer lookup
' (SetCustomerData) into the price list (SetPLData), then into grid rows (AddProductData), and
' every grid change ends in CalculatePrice. The form-level PLData and CustData arrays are the
' shared state that every payload builder reads by position. The grid columns must exist before
' anything else runs, so Load formats the grid first. A customer must be chosen before products,
' because each added row copies the current price list into its hidden cells. Saving first asks
' the server about stock, then about approval, and only then posts either a normal order or an
' approval request.
Imports Telerik.WinControls.UI

Public Class FOrderAdd
    ''' <summary>
    ''' Holds the current price list: slot 1 is its id and slot 2 its name, and slot 0 is never
    ''' used. Both slots are Nothing until SetPLData first runs. VB string equality treats Nothing
    ''' as "", so Button2's empty check also blocks before any customer is loaded.
    ''' </summary>
    Private PLData(2) As String
    ''' <summary>
    ''' Slots 1 to 8 hold custid, custname, custtypeid, custtypename, plid, plname, custpaymenttype
    ''' and custplafon, in the order SetCustomerData fills them, and slot 0 is unused. The order
    ''' builders read slots 1, 2, 3, 4 and 7 by position, so changing this order means changing
    ''' every builder.
    ''' </summary>
    Private CustData(8) As String

    ''' <summary>
    ''' Creates the grid columns by name. Every other method addresses cells by these names, so this
    ''' must run before any row is added or any column is locked or unlocked.
    ''' </summary>
    Sub PreformatDGVA()
        Dim ColBtnSelect As New DataGridViewImageColumn
        With ColBtnSelect
            .HeaderText = ""
            .Name = "ColSel"
            .Image = My.Resources.arrow_16
            .ImageLayout = DataGridViewImageCellLayout.NotSet
        End With

        Dim ColBtnRemove As New DataGridViewImageColumn
        With ColBtnRemove
            .HeaderText = "DEL"
            .Name = "ColDel"
            .Image = My.Resources.delete_16_gray
            .ImageLayout = DataGridViewImageCellLayout.NotSet
        End With

        ' The hidden columns id, prodid, plid, plname, prodname and prodmultiplier carry the keys
        ' and raw values that the payload builders and the quantity rule read back from each row.
        DGV1.Columns.Add("id", "id")
        DGV1.Columns.Add("prodtype", "Type")
        DGV1.Columns.Add("prodid", "ID")
        DGV1.Columns.Add("prodname", "Product")
        ' prodnameview is the name the user sees and may gain a suffix for sets, while the hidden
        ' prodname keeps the plain name that is sent to the server.
        DGV1.Columns.Add("prodnameview", "Product")
        DGV1.Columns.Add("plid", "Pricelist ID")
        DGV1.Columns.Add("plname", "Pricelist")
        DGV1.Columns.Add("defprice", "Harga")
        DGV1.Columns.Add("defdiscp", "Disc (%)")
        DGV1.Columns.Add("defdiscn", "Disc (Rp)")
        DGV1.Columns.Add("qty", "Qty")
        DGV1.Columns.Add("produnit", "Unit")
        DGV1.Columns.Add("prodmultiplier", "multiplier")
        DGV1.Columns.Add(ColBtnRemove)

        DGV1.Columns("id").Visible = False
        DGV1.Columns("prodid").Visible = False
        DGV1.Columns("plid").Visible = False
        DGV1.Columns("plname").Visible = False
        DGV1.Columns("prodname").Visible = False
        DGV1.Columns("prodmultiplier").Visible = False

        DGV1.Columns("prodname").Width = 220
        DGV1.Columns("prodnameview").Width = 220
        DGV1.Columns("qty").Width = 60
        DGV1.Columns("plname").Width = 80
        DGV1.Columns("produnit").Width = 60

        DGV1.Columns("ColDel").Width = 30
        DGV1.Columns("defprice").Width = 70
        DGV1.Columns("defdiscp").Width = 40
        DGV1.Columns("defdiscn").Width = 60

        DGV1.Columns("prodtype").Width = 80

        ' Everything is locked first and then only qty is reopened. SetPLData may later unlock
        ' price and both discount columns, depending on the price list.
        For i = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(i).ReadOnly = True
        Next
        'Order Qty
        DGV1.Columns("qty").ReadOnly = False

        DGVAutoSize(DGV1)
    End Sub

    ''' <summary>
    ''' Rebuilds the subtotal, tax and total boxes from scratch by walking every grid row. It holds
    ''' no running total, so it can be called after any add, edit, delete or clear.
    ''' </summary>
    Sub CalculatePrice()
        Dim AllTotalPrice As Double
        Dim RowPrice, RowPriceOrg, RowDiscP, RowDiscN, RowPQty As Double
        For i = 0 To DGV1.Rows.Count - 1
            ' Price and the Rp discount are stored through FNin, so they are read back through
            ' FNout. The percent discount and qty are read as raw cell values.
            RowPrice = FNout(DGV1.Rows(i).Cells.Item("defprice").Value, 0)
            RowDiscP = DGV1.Rows(i).Cells.Item("defdiscp").Value
            RowDiscN = FNout(DGV1.Rows(i).Cells.Item("defdiscn").Value, 0)

            RowPQty = DGV1.Rows(i).Cells.Item("qty").Value

            ' The percent discount applies to the unit price, the Rp discount is taken per unit,
            ' and the result is multiplied by qty. For example, price 10000 with 10% and 500 Rp
            ' off and qty 2 gives (10000 - 1000 - 500) * 2 = 17000.
            RowPriceOrg = ((RowPrice) - (((RowDiscP / 100) * RowPrice)) - RowDiscN) * RowPQty
            AllTotalPrice += RowPriceOrg
        Next

        tbsubtotal.Text = FNin(AllTotalPrice, 0)
        ' Tax is a flat GlobalTax percent of the subtotal. With a subtotal of 17000 and GlobalTax
        ' 11, tax is 1870 and the total is 18870. The label is rebuilt each time, so it follows
        ' any change to GlobalTax.
        tbppn.Text = FNin(AllTotalPrice * (GlobalTax / 100), 0)
        tbtotal.Text = FNin(Val(AllTotalPrice) + Val(AllTotalPrice * (GlobalTax / 100)), 0)
        lbppn.Text = "PPN " & GlobalTax & "%"
    End Sub

    ''' <summary>
    ''' Records the chosen price list and decides from the database whether its price and discounts
    ''' may be edited in the grid. SetCustomerData calls it with "" to clear the selection.
    ''' </summary>
    Sub SetPLData(vplid As String, vplname As String)
        PLData(1) = vplid
        PLData(2) = vplname

        'Set Textbox
        tbcustpricelist.Text = PLData(2)
        lbpricelist.Text = PLData(2)

        ' Only the exact value "T" unlocks price, percent discount and Rp discount. Any other
        ' answer, including one for an empty id, locks all three again, so switching customers
        ' never leaves a previous unlock in place.
        Dim vCanEditDisc As String = JsonSpecialScalar("select caneditdisc from ax_pricelist where plid = '" & SqlText(vplid) & "'", False)
        If vCanEditDisc = "T" Then
            DGV1.Columns("defdiscp").ReadOnly = False
            DGV1.Columns("defdiscn").ReadOnly = False
            DGV1.Columns("defprice").ReadOnly = False
        Else
            DGV1.Columns("defdiscp").ReadOnly = True
            DGV1.Columns("defdiscn").ReadOnly = True
            DGV1.Columns("defprice").ReadOnly = True
        End If


    End Sub

    ''' <summary>
    ''' Adds one priced line for a price-list row (PLAutoID), a type, an item id and a quantity
    ''' counted in buying multiples. Both the product search dialog and LoadTemplate reach the grid
    ''' through this method.
    ''' </summary>
    Sub AddProductData(PLAutoID As String, VProdType As String, VProdId As String, VQTy As String)
        Dim vexists As Boolean = False
        ' A row counts as a duplicate when both type and id match. The loop keeps scanning after a
        ' match. A duplicate is not merged: the existing row and its qty stay unchanged.
        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(i).Cells.Item("prodtype").Value = VProdType _
                And DGV1.Rows(i).Cells.Item("prodid").Value = VProdId Then
                vexists = True
            End If
        Next

        If vexists = False Then
            Dim dt As New DataTable

            ' Only the types PRODUCT and SET are queried. Any other type leaves dt empty, so no
            ' row is added.
            If VProdType = "PRODUCT" Then
                JsonSpecial("select a.id, a.prodid as `prodid`, a.pltype as `prodtype`, a.prodname as `prodname`, a.defprice, a.defdiscp, a.defdiscn, b.produnit as `produnit` , prodmultiplier " &
                            "from pl_pricelist a, ax_product b " &
                            "where (a.prodid = b.prodid) and a.id = '" & SqlText(PLAutoID) & "' and a.pltype = '" & SqlText(VProdType) & "' and a.prodid = '" & SqlText(VProdId) & "' ", dt)
            ElseIf VProdType = "SET" Then
                ' Sets are read from the price list alone, with no product table join, so their
                ' unit is fixed to "PKT". Their set id and set name are aliased to prodid and
                ' prodname so both types fill the same columns.
                JsonSpecial("select a.id, a.prodsetid as `prodid`, a.pltype as `prodtype`, a.prodsetname as `prodname`, a.defprice, a.defdiscp, a.defdiscn, 'PKT' as `produnit` , prodmultiplier " &
                            "from pl_pricelist a  where a.id = '" & SqlText(PLAutoID) & "' and a.pltype = '" & SqlText(VProdType) & "' and a.prodsetid = '" & SqlText(VProdId) & "' ", dt)
            End If

            ' A row is added only when the lookup returns exactly one record. Zero or several
            ' matches add nothing.
            If dt.Rows.Count = 1 Then
                DGV1.Rows.Add()
                Dim VRow As Integer = DGV1.Rows.Count - 1

                DGV1.Rows(VRow).Cells("id").Value = dt.Rows(0).Item("id")
                DGV1.Rows(VRow).Cells("prodid").Value = dt.Rows(0).Item("prodid")
                DGV1.Rows(VRow).Cells("prodname").Value = dt.Rows(0).Item("prodname")
                DGV1.Rows(VRow).Cells("prodnameview").Value = dt.Rows(0).Item("prodname")
                DGV1.Rows(VRow).Cells("prodtype").Value = dt.Rows(0).Item("prodtype")

                ' Price and the Rp discount are stored through FNin so that CalculatePrice and the
                ' order builders can read them back through FNout.
                DGV1.Rows(VRow).Cells("defprice").Value = FNin(dt.Rows(0).Item("defprice"), 0)
                DGV1.Rows(VRow).Cells("defdiscp").Value = dt.Rows(0).Item("defdiscp")
                DGV1.Rows(VRow).Cells("defdiscn").Value = FNin(dt.Rows(0).Item("defdiscn"), 0)

                ' The row takes the form's current PLData rather than a value from the query, so a
                ' customer and price list must already be set.
                DGV1.Rows(VRow).Cells("plid").Value = PLData(1)
                DGV1.Rows(VRow).Cells("plname").Value = PLData(2)

                DGV1.Rows(VRow).Cells("produnit").Value = dt.Rows(0).Item("produnit")
                DGV1.Rows(VRow).Cells("prodmultiplier").Value = dt.Rows(0).Item("prodmultiplier")
                ' The incoming quantity counts multiples. With prodmultiplier 6 and VQTy "2", the
                ' grid shows qty 12, and CellEndEdit then keeps qty a multiple of 6.
                DGV1.Rows(VRow).Cells("qty").Value = dt.Rows(0).Item("prodmultiplier") * VQTy

                ' For sets, the visible name gets a second line that invites a click.
                ' CellContentClick opens the set detail when that cell is clicked.
                If dt.Rows(0).Item("prodtype") = "SET" Then
                    DGV1.Rows(VRow).Cells("prodnameview").Value = DGV1.Rows(VRow).Cells("prodnameview").Value & vbCrLf & "(View Isi Paket) "
                End If

            End If
        End If

        ' Totals are recalculated even when nothing was added, for example a duplicate or a failed
        ' lookup.
        CalculatePrice()
    End Sub

    ''' <summary>
    ''' Loads a customer into CustData and applies that customer's price list. An empty id clears
    ''' both.
    ''' </summary>
    Sub SetCustomerData(VCustID As String)
        If VCustID = "" Then
            CustData(1) = ""
            CustData(2) = ""
            CustData(3) = ""
            CustData(4) = ""
            CustData(5) = ""
            CustData(6) = ""
            CustData(7) = ""
            CustData(8) = ""


            ' Clearing the customer also clears the price list, which locks the price and discount
            ' columns again.
            SetPLData("", "")
        Else
            Dim dt As New DataTable
            JsonSpecial("select * from ax_customer where custid = '" & SqlText(VCustID) & "'", dt)

            ' When the lookup does not return exactly one record, CustData keeps the previous
            ' customer's values, and those values are shown again below.
            If dt.Rows.Count = 1 Then
                CustData(1) = dt.Rows(0).Item("custid")
                CustData(2) = dt.Rows(0).Item("custname")
                CustData(3) = dt.Rows(0).Item("custtypeid")
                CustData(4) = dt.Rows(0).Item("custtypename")
                CustData(5) = dt.Rows(0).Item("plid")
                CustData(6) = dt.Rows(0).Item("plname")
                CustData(7) = dt.Rows(0).Item("custpaymenttype")
                CustData(8) = dt.Rows(0).Item("custplafon")

                ' The customer's own plid and plname become the active price list, so the grid
                ' columns are locked or unlocked to match it.
                SetPLData(dt.Rows(0).Item("plid"), dt.Rows(0).Item("plname"))

            End If
        End If

        ' The text boxes are refreshed on every path, including the clearing path.
        tbcustname.Text = CustData(2)
        tbcusttype.Text = CustData(4)
        tbpaymenttype.Text = CustData(7)
    End Sub

    Sub PrintInvoice()
    End Sub

    ''' <summary>
    ''' Sets up the grid by calling DGVView and then PreformatDGVA. All later handlers depend on the
    ''' named columns this creates. It then gives the ten template buttons a uniform look.
    ''' </summary>
    Private Sub FOrderAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGVView(DGV1, DGV1, DGV1, DGV1)

        PreformatDGVA()

        BtnSave01.BackColor = Color.WhiteSmoke
        BtnLoad01.BackColor = Color.WhiteSmoke
        BtnSave02.BackColor = Color.WhiteSmoke
        BtnLoad02.BackColor = Color.WhiteSmoke
        BtnSave03.BackColor = Color.WhiteSmoke
        BtnLoad03.BackColor = Color.WhiteSmoke
        BtnSave04.BackColor = Color.WhiteSmoke
        BtnLoad04.BackColor = Color.WhiteSmoke
        BtnSave05.BackColor = Color.WhiteSmoke
        BtnLoad05.BackColor = Color.WhiteSmoke

        BtnSave01.ForeColor = Color.Black
        BtnLoad01.ForeColor = Color.Black
        BtnSave02.ForeColor = Color.Black
        BtnLoad02.ForeColor = Color.Black
        BtnSave03.ForeColor = Color.Black
        BtnLoad03.ForeColor = Color.Black
        BtnSave04.ForeColor = Color.Black
        BtnLoad04.ForeColor = Color.Black
        BtnSave05.ForeColor = Color.Black
        BtnLoad05.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Handles clicks on grid cells. The column is taken from CurrentCell, and only the set-name
    ''' cell and the delete cell react.
    ''' </summary>
    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' A click on the header row has index -1 and must not touch row cells.
        If (e.RowIndex = -1) Then
            Exit Sub
        End If
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
        End If

        ' Only set rows open the detail dialog. The hidden prodid, which holds the set id for
        ' sets, is what the dialog loads.
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "prodnameview" Then
            If DGV1.CurrentRow.Cells("prodtype").Value = "SET" Then
                Dim vProdId As String = DGV1.CurrentRow.Cells("prodid").Value
                Dim FV As New FViewDetailSet
                FV.ViewDataFromMaster(vProdId)
                FV.ShowDialog()
            End If
        End If

        ' Deleting a row must be followed by a recalculation, because the totals are never
        ' adjusted incrementally.
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            CalculatePrice()
        End If
    End Sub

    ''' <summary>
    ''' Stores the current grid under a numbered slot for this user, customer and price list, as one
    ''' header object plus a list of detail rows.
    ''' </summary>
    Sub SaveTemplate(VTempNUmber As String, VCustID As String, VPLID As String)
        ' These guards test only for Nothing, which is the value CustData and PLData hold before
        ' any customer has been loaded.
        If IsNothing(VCustID) Then
            SMessage("Customer Belum Dipilih")
            Exit Sub
        End If

        If IsNothing(VPLID) Then
            SMessage("Customer / PL Belum Dipilih")
            Exit Sub
        End If

        ' An empty grid is refused, so at least one detail element always follows the header.
        If DGV1.Rows.Count = 0 Then
            SMessage("Product Belum Dipilih")
            Exit Sub
        End If


        ' VJsonString is 1-based. Element 1 is the header, and each grid row appends one more
        ' element through ReDim Preserve.
        Dim VCountRow As Integer = 1

        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String


        ' TempCol, TempVal, TempCol2 and TempVal2 are shared arrays that are re-dimensioned on
        ' every call. Slot 0 stays unused, and the column names and values pair up by index.
        ReDim TempCol(5)

        TempCol(1) = "tempnumber"
        TempCol(2) = "username"
        TempCol(3) = "custid"
        TempCol(4) = "plid"
        TempCol(5) = "createdname"

        TempVal = New String(5) {}

        TempVal(1) = VTempNUmber
        TempVal(2) = VUserName
        TempVal(3) = VCustID
        TempVal(4) = VPLID
        TempVal(5) = VUserName

        ReDim TempCol2(4)
        TempVal2 = New String(4) {}

        TempCol2(1) = "prodplid"
        TempCol2(2) = "prodtype"
        TempCol2(3) = "prodid"
        TempCol2(4) = "qty"

        ' The header is built with no brackets. QExecuteJSON wraps the whole set in "{" and "}".
        VJsonString(VCountRow) = QInstJSON("templateheader", TempCol, TempVal, "", "")

        Dim VProdId, VID, VProdType, VQTy As String
        For i = 0 To DGV1.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            VID = DGV1.Rows(i).Cells("id").Value
            VProdId = DGV1.Rows(i).Cells("prodid").Value
            VProdType = DGV1.Rows(i).Cells("prodtype").Value
            ' Kept in multiples of prodmultiplier, as LoadTemplate gives it back to AddProductData.
            VQTy = DGV1.Rows(i).Cells("qty").Value / DGV1.Rows(i).Cells("prodmultiplier").Value

            ' The pricelist row id is saved as prodplid, and LoadTemplate passes it back as
            ' PLAutoID. The quantity goes out as multiples, so qty 12 with multiplier 6 is stored
            ' as 2.
            TempVal2(1) = VID
            TempVal2(2) = VProdType
            TempVal2(3) = VProdId
            TempVal2(4) = VQTy

            ' Only the first detail passes the detail name and "[", and only the last passes "]".
            ' A single row passes both, so the list is opened and closed exactly once around all
            ' detail rows.
            If DGV1.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("templatedetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("templatedetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = DGV1.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next


        ' The elements are sent as a POST to the template endpoint. The result table dt and the
        ' status DValid come back through shared variables.
        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_transordertemplate"
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")

        ' An empty DValid is treated as success. Otherwise no confirmation is shown here.
        If DValid = "" Then
            ShowPopUpResult(Color.Green, "Data Disimpan")
        End If
    End Sub

    ''' <summary>
    ''' Refills the grid from a saved slot. A slot matches only the current user, slot number, price
    ''' list and customer, and only if it was saved within the last two days.
    ''' </summary>
    Sub LoadTemplate(VTempNUmber As String, VCustID As String, VPLID As String)
        Dim DT As New DataTable
        ' DATEDIFF counts whole days, so a template saved two calendar days ago still loads, but
        ' one saved three days ago does not.
        JsonSpecial("select * from x_templateorder where " &
                    "(username = '" & SqlText(VUserName) & "') and (tempnumber = '" & SqlText(VTempNUmber) & "') " &
                    "and (plid ='" & SqlText(VPLID) & "') and (custid = '" & SqlText(VCustID) & "') " &
                    "and (DATEDIFF(now(), createddate) <= 2)", DT)

        If DT.Rows.Count = 0 Then
            ShowPopUpResult(Color.Green, "Template Tidak Ditemukan")
        Else
            ' The user is asked to confirm only when the grid already has rows. Any answer other
            ' than "1" leaves the grid untouched.
            If DGV1.Rows.Count > 0 Then
                SDialog("Load Data?" & vbCrLf & "Data dipilih akan hilang")
                If ResConf <> "1" Then Exit Sub
            End If

            ' The grid is cleared before re-adding. Each AddProductData call recalculates the
            ' totals and stamps the current PLData onto its row.
            DGV1.Rows.Clear()
            For i = 0 To DT.Rows.Count - 1
                ' The stored qty counts multiples, and AddProductData multiplies it back by
                ' prodmultiplier. Duplicate entries in the saved slot collapse to one row.
                AddProductData(DT.Rows(i).Item("prodplid"), DT.Rows(i).Item("prodtype"), DT.Rows(i).Item("prodid"), DT.Rows(i).Item("qty"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared VarSearchCustomer marker and then opens the customer search as a modal
    ''' dialog.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        VarSearchCustomer = "FTransactionAddOrder"
        Dim FS As New FSearchCustomer
        FS.ShowDialog()
    End Sub

    ''' <summary>
    ''' Refuses to open the product search until a price list is known. Nothing, "" and "0" all
    ''' count as unset.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If PLData(1) = "" Or PLData(1) = "0" Then
            SMessage("Customer / Price List Belum Ditentukan")
            Exit Sub
        End If

        VarSearchProductPriceList = "FTransactionAddOrder"
        Dim FS As New FSearchProductPriceList
        ' The search is asked to show stock and is limited to the current price list, so the rows
        ' it returns match what AddProductData looks up.
        FS.ShowStock = "T"
        FS.SetPLData(PLData(1), PLData(2))
        FS.ShowDialog()
    End Sub

    Private Sub tbongkir_KeyPress(sender As Object, e As KeyPressEventArgs)
        LockNumber(e)
    End Sub

    Private Sub tbongkir_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Validates and reformats a cell after the user edits it, then recalculates. The column is
    ''' identified through CurrentCell.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        ' Reading the cells into Integer variables converts the quantity text to a whole number
        ' before the multiple check.
        Dim VRowQty, VRowPMultiplier As Integer
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "qty" Then
            VRowQty = DGV1.CurrentRow.Cells("qty").Value
            VRowPMultiplier = DGV1.CurrentRow.Cells("prodmultiplier").Value

            ' With multiplier 6, a qty of 12 gives 12 Mod 6 = 0 and is kept. A qty of 10 gives 4,
            ' shows the buying-multiple message and resets qty to 6, which is one multiple.
            If VRowQty Mod VRowPMultiplier = 0 Then
                DGV1.CurrentRow.Cells("qty").Value = CInt(DGV1.CurrentRow.Cells("qty").Value)
                CalculatePrice()
            Else
                SMessage("Kelipatan Beli : " & VRowPMultiplier)
                DGV1.CurrentRow.Cells("qty").Value = VRowPMultiplier
                CalculatePrice()
            End If
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "defdiscp" Then
            ' A percent discount above 100 is replaced by 0 after a message, so a row can never
            ' have its price cut by more than 100%.
            If DGV1.CurrentRow.Cells("defdiscp").Value > 100 Then
                SMessage("Disc Error")
                DGV1.CurrentRow.Cells("defdiscp").Value = 0
            End If

            CalculatePrice()
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "defdiscn" Then
            ' Edited amounts are passed through FNin again so they stay in the format that FNout
            ' expects in CalculatePrice and the payload builders.
            DGV1.CurrentRow.Cells("defdiscn").Value = FNin(DGV1.CurrentRow.Cells("defdiscn").Value, 0)
            CalculatePrice()
        End If

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "defprice" Then
            DGV1.CurrentRow.Cells("defprice").Value = FNin(DGV1.CurrentRow.Cells("defprice").Value, 0)
            CalculatePrice()
        End If
    End Sub

    ''' <summary>
    ''' Posts the grid as a finished order. The header is built from the customer and price list,
    ''' and each grid row becomes one detail element. BtnAdd calls this only after the server has
    ''' approved both stock and the request.
    ''' </summary>
    Sub AddNewOrder()
        Dim VgrandTotalInvoice As String = 0
        Dim VCountRow As Integer = 1

        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String


        ReDim TempCol(13)

        TempCol(1) = "ordercode"
        TempCol(2) = "orderdate"
        TempCol(3) = "custtypeid"
        TempCol(4) = "custtypename"
        TempCol(5) = "plid"
        TempCol(6) = "plname"
        TempCol(7) = "custid"
        TempCol(8) = "custname"
        TempCol(9) = "orderfrom"
        TempCol(10) = "orderremarks"
        TempCol(11) = "orderpayment"
        TempCol(12) = "discinvoice"
        TempCol(13) = "createdname"

        TempVal = New String(13) {}

        TempVal(1) = ""
        ' The order date combines the date picker's day with the current clock time, for example
        ' "2024-01-31 14:05:09" when a day is picked and the save happens at that time.
        TempVal(2) = Format(DTP1A.Value, "yyyy-MM-dd") & " " & Format(Now, "HH:mm:ss")
        TempVal(3) = CustData(3)
        TempVal(4) = CustData(4)
        TempVal(5) = PLData(1)
        TempVal(6) = PLData(2)
        TempVal(7) = CustData(1)
        TempVal(8) = CustData(2)
        TempVal(9) = "MANUAL WH"
        TempVal(10) = tbremarks.Text
        TempVal(11) = CustData(7)
        ' The invoice discount is always sent as "0". The ordercode is sent empty.
        TempVal(12) = VgrandTotalInvoice
        TempVal(13) = VUserName

        ReDim TempCol2(10)
        TempVal2 = New String(10) {}

        TempCol2(1) = "prodtype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"
        TempCol2(9) = "discn"
        TempCol2(10) = "produnit"

        VJsonString(VCountRow) = QInstJSON("cy_addorder", TempCol, TempVal, "", "")

        Dim VProdType, VProdId, VProdName, VProdSetID, VProdSetName, VProdUnit As String
        For i = 0 To DGV1.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            VProdType = DGV1.Rows(i).Cells("prodtype").Value
            VProdId = DGV1.Rows(i).Cells("prodid").Value
            VProdName = DGV1.Rows(i).Cells("prodname").Value
            VProdUnit = DGV1.Rows(i).Cells("produnit").Value
            ' Assigning 0 to these strings makes them "0", so product rows send "0" as their set
            ' id and set name.
            VProdSetID = 0
            VProdSetName = 0

            ' Set rows move their id and name into the set fields and send prodid "0" with an
            ' empty name, so the two kinds of line are told apart by which fields are filled.
            If VProdType = "SET" Then
                VProdSetID = VProdId
                VProdSetName = VProdName
                VProdId = "0"
                VProdName = ""
            End If

            TempVal2(1) = VProdType
            TempVal2(2) = VProdId
            TempVal2(3) = VProdName
            TempVal2(4) = VProdSetID
            TempVal2(5) = VProdSetName
            ' Qty is sent as shown in the grid, already multiplied. Price and the Rp discount are
            ' converted back through FNout.
            TempVal2(6) = DGV1.Rows(i).Cells("qty").Value
            TempVal2(7) = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            TempVal2(8) = DGV1.Rows(i).Cells("defdiscp").Value
            TempVal2(9) = FNout(DGV1.Rows(i).Cells("defdiscn").Value, 0)
            TempVal2(10) = VProdUnit

            If DGV1.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = DGV1.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next


        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_addorder"
        ' The order goes to the cy_addorder endpoint, wrapped in braces like the template payload.
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")

        ' On success the grid, the remarks and the totals are reset so the form is ready for the
        ' next order.
        If DValid = "" Then
            DGV1.Rows.Clear()
            tbremarks.Text = ""
            CalculatePrice()
            ShowPopUpResult(Color.Green, "Data Disimpan")
        End If
    End Sub


    ''' <summary>
    ''' Builds the same order payload as AddNewOrder but posts it as an approval request. It differs
    ''' in its date "AUTO", its isdirectsend "T", its remarks field and its endpoint.
    ''' </summary>
    Sub AddNewRequest()
        Dim VgrandTotalInvoice As String = 0
        Dim VCountRow As Integer = 1

        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String


        ReDim TempCol(14)

        TempCol(1) = "ordercode"
        TempCol(2) = "orderdate"
        TempCol(3) = "custtypeid"
        TempCol(4) = "custtypename"
        TempCol(5) = "plid"
        TempCol(6) = "plname"
        TempCol(7) = "custid"
        TempCol(8) = "custname"
        TempCol(9) = "orderfrom"
        TempCol(10) = "isdirectsend"
        TempCol(11) = "orderpayment"
        TempCol(12) = "discinvoice"
        TempCol(13) = "createdname"
        TempCol(14) = "orderremarks"

        TempVal = New String(14) {}

        TempVal(1) = ""
        ' The literal "AUTO" replaces the picked date here, while AddNewOrder sends a real
        ' timestamp.
        TempVal(2) = "AUTO"
        TempVal(3) = CustData(3)
        TempVal(4) = CustData(4)
        TempVal(5) = PLData(1)
        TempVal(6) = PLData(2)
        TempVal(7) = CustData(1)
        TempVal(8) = CustData(2)
        TempVal(9) = "MANUAL WH"
        TempVal(10) = "T"
        TempVal(11) = CustData(7)
        TempVal(12) = VgrandTotalInvoice
        TempVal(13) = VUserName
        TempVal(14) = tbremarks.Text

        ReDim TempCol2(10)
        TempVal2 = New String(10) {}

        TempCol2(1) = "prodtype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"
        TempCol2(9) = "discn"
        TempCol2(10) = "produnit"

        VJsonString(VCountRow) = QInstJSON("cy_addorder", TempCol, TempVal, "", "")

        Dim VProdType, VProdId, VProdName, VProdSetID, VProdSetName, VProdUnit As String
        For i = 0 To DGV1.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            VProdType = DGV1.Rows(i).Cells("prodtype").Value
            VProdId = DGV1.Rows(i).Cells("prodid").Value
            VProdName = DGV1.Rows(i).Cells("prodname").Value
            VProdUnit = DGV1.Rows(i).Cells("produnit").Value
            VProdSetID = 0
            VProdSetName = 0

            If VProdType = "SET" Then
                VProdSetID = VProdId
                VProdSetName = VProdName
                VProdId = "0"
                VProdName = ""
            End If

            TempVal2(1) = VProdType
            TempVal2(2) = VProdId
            TempVal2(3) = VProdName
            TempVal2(4) = VProdSetID
            TempVal2(5) = VProdSetName
            TempVal2(6) = DGV1.Rows(i).Cells("qty").Value
            TempVal2(7) = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            TempVal2(8) = DGV1.Rows(i).Cells("defdiscp").Value
            TempVal2(9) = FNout(DGV1.Rows(i).Cells("defdiscn").Value, 0)
            TempVal2(10) = VProdUnit

            If DGV1.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = DGV1.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next


        VParamSet(1, 1) = "POST"
        ' Requests go to cy_saveorderreq instead of cy_addorder. On success the screen is reset
        ' the same way.
        VParamSet(1, 2) = "cy_saveorderreq"
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")

        If DValid = "" Then
            DGV1.Rows.Clear()
            tbremarks.Text = ""

            CalculatePrice()
            ShowPopUpResult(Color.Green, "Request Order Dikirimkan Ke Office")
        End If
    End Sub


    ''' <summary>
    ''' Asks the server whether the grid can be saved against stock, without saving anything, and
    ''' returns four flags through ByRef. It sends the same header as the save paths, but the
    ''' details carry only eight fields, with no Rp discount or unit.
    ''' </summary>
    Sub CheckOrderStock(ByRef VCanSaveOrder As String, ByRef VCanSaveBP As String, ByRef VCanSaveStock As String, ByRef VItemNoStock As String)
        Dim VgrandTotalInvoice As String = 0
        Dim VCountRow As Integer = 1

        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String


        ReDim TempCol(13)

        TempCol(1) = "ordercode"
        TempCol(2) = "orderdate"
        TempCol(3) = "custtypeid"
        TempCol(4) = "custtypename"
        TempCol(5) = "plid"
        TempCol(6) = "plname"
        TempCol(7) = "custid"
        TempCol(8) = "custname"
        TempCol(9) = "orderfrom"
        TempCol(10) = "isdirectsend"
        TempCol(11) = "orderpayment"
        TempCol(12) = "discinvoice"
        TempCol(13) = "createdname"

        TempVal = New String(13) {}

        TempVal(1) = ""
        TempVal(2) = "AUTO"
        TempVal(3) = CustData(3)
        TempVal(4) = CustData(4)
        TempVal(5) = PLData(1)
        TempVal(6) = PLData(2)
        TempVal(7) = CustData(1)
        TempVal(8) = CustData(2)
        ' The check payload uses orderfrom "MANUAL", while both save paths send "MANUAL WH".
        TempVal(9) = "MANUAL"
        TempVal(10) = "T"
        TempVal(11) = CustData(7)
        TempVal(12) = VgrandTotalInvoice
        TempVal(13) = VUserName

        ReDim TempCol2(8)
        TempVal2 = New String(8) {}

        TempCol2(1) = "prodtype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"

        VJsonString(VCountRow) = QInstJSON("cy_addorder", TempCol, TempVal, "", "")

        Dim VProdType, VProdId, VProdName, VProdSetID, VProdSetName As String
        For i = 0 To DGV1.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            VProdType = DGV1.Rows(i).Cells("prodtype").Value
            VProdId = DGV1.Rows(i).Cells("prodid").Value
            VProdName = DGV1.Rows(i).Cells("prodname").Value
            VProdSetID = 0
            VProdSetName = 0

            If VProdType = "SET" Then
                VProdSetID = VProdId
                VProdSetName = VProdName
                VProdId = "0"
                VProdName = ""
            End If

            TempVal2(1) = VProdType
            TempVal2(2) = VProdId
            TempVal2(3) = VProdName
            TempVal2(4) = VProdSetID
            TempVal2(5) = VProdSetName
            TempVal2(6) = DGV1.Rows(i).Cells("qty").Value
            TempVal2(7) = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            TempVal2(8) = DGV1.Rows(i).Cells("defdiscp").Value

            If DGV1.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = DGV1.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next


        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_checkorderstock"
        ' The check posts to cy_checkorderstock. The caller reads its answer from the shared dt
        ' result table.
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")

        ' Only the first result row is read. cansaveorder decides the flow in BtnAdd, and
        ' itemnostock supplies the text of the shortage message.
        VCanSaveOrder = dt.Rows(0).Item("cansaveorder")
        VCanSaveStock = dt.Rows(0).Item("cansavestock")
        VCanSaveBP = dt.Rows(0).Item("cansavebp")
        VItemNoStock = dt.Rows(0).Item("itemnostock")
    End Sub

    ''' <summary>
    ''' Sends the same check payload to a second endpoint that decides whether the order may be
    ''' saved directly. It returns resfinal and resremarks through ByRef.
    ''' </summary>
    Sub CheckOrderRequest(ByRef VResRequest As String, ByRef VResRemarks As String)
        Dim VgrandTotalInvoice As String = 0
        Dim VCountRow As Integer = 1

        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String


        ReDim TempCol(13)

        TempCol(1) = "ordercode"
        TempCol(2) = "orderdate"
        TempCol(3) = "custtypeid"
        TempCol(4) = "custtypename"
        TempCol(5) = "plid"
        TempCol(6) = "plname"
        TempCol(7) = "custid"
        TempCol(8) = "custname"
        TempCol(9) = "orderfrom"
        TempCol(10) = "isdirectsend"
        TempCol(11) = "orderpayment"
        TempCol(12) = "discinvoice"
        TempCol(13) = "createdname"

        TempVal = New String(13) {}

        TempVal(1) = ""
        TempVal(2) = "AUTO"
        TempVal(3) = CustData(3)
        TempVal(4) = CustData(4)
        TempVal(5) = PLData(1)
        TempVal(6) = PLData(2)
        TempVal(7) = CustData(1)
        TempVal(8) = CustData(2)
        TempVal(9) = "MANUAL"
        TempVal(10) = "T"
        TempVal(11) = CustData(7)
        TempVal(12) = VgrandTotalInvoice
        TempVal(13) = VUserName

        ReDim TempCol2(8)
        TempVal2 = New String(8) {}

        TempCol2(1) = "prodtype"
        TempCol2(2) = "prodid"
        TempCol2(3) = "prodname"
        TempCol2(4) = "prodsetid"
        TempCol2(5) = "prodsetname"
        TempCol2(6) = "qty"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"

        VJsonString(VCountRow) = QInstJSON("cy_addorder", TempCol, TempVal, "", "")

        Dim VProdType, VProdId, VProdName, VProdSetID, VProdSetName As String
        For i = 0 To DGV1.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            VProdType = DGV1.Rows(i).Cells("prodtype").Value
            VProdId = DGV1.Rows(i).Cells("prodid").Value
            VProdName = DGV1.Rows(i).Cells("prodname").Value
            VProdSetID = 0
            VProdSetName = 0

            If VProdType = "SET" Then
                VProdSetID = VProdId
                VProdSetName = VProdName
                VProdId = "0"
                VProdName = ""
            End If

            TempVal2(1) = VProdType
            TempVal2(2) = VProdId
            TempVal2(3) = VProdName
            TempVal2(4) = VProdSetID
            TempVal2(5) = VProdSetName
            TempVal2(6) = DGV1.Rows(i).Cells("qty").Value
            TempVal2(7) = FNout(DGV1.Rows(i).Cells("defprice").Value, 0)
            TempVal2(8) = DGV1.Rows(i).Cells("defdiscp").Value

            If DGV1.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("cy_addorderdetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = DGV1.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next


        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_checkorderreq"
        QExecuteJSON(VJsonString, VParamSet, dt, "{", "}")

        ' A resfinal of "T" means the order can be saved without approval.
        VResRequest = dt.Rows(0).Item("resfinal")
        VResRemarks = dt.Rows(0).Item("resremarks")
    End Sub

    ''' <summary>
    ''' Asks the server whether an approval request may be raised for this customer, and returns the
    ''' "result" field of the first row as an untyped value.
    ''' </summary>
    Function CheckCanReq(VCustID As String)
        ReDim TempCol(1)

        TempCol(1) = "custid"

        ReDim TempVal(1)

        TempVal(1) = VCustID

        Dim VJsonString(1) As String
        Dim VParamSet(1, 2) As String

        ' The payload is a single bare object holding only custid, with no header name and no
        ' brackets.
        VJsonString(1) = QInstJSON("", TempCol, TempVal, "", "")

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "cy_checkcanreq"

        ' Unlike the other calls, the outer wrappers are empty and the answer lands in
        ' dtResultJson rather than dt.
        QExecuteJSON(VJsonString, VParamSet, dtResultJson, "", "")

        Return dtResultJson.Rows(0).Item("result")
    End Function

    ''' <summary>
    ''' Runs the save flow. First the stock check must answer cansaveorder "T". Then a request check
    ''' of "T" saves the order directly. Otherwise, if the customer may raise requests and the user
    ''' confirms, an approval request is sent instead.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        Dim VCanSaveOrder, VCanSaveBP, VCanSaveStock, VItemNoStock As String
        VCanSaveOrder = ""
        VCanSaveBP = ""
        VCanSaveStock = ""
        VItemNoStock = ""


        ' The flags start empty, so anything the server does not set to "T" is treated as a
        ' refusal.
        CheckOrderStock(VCanSaveOrder, VCanSaveBP, VCanSaveStock, VItemNoStock)

        If VCanSaveOrder = "T" Then
            Dim VResRequest, VResRemarks As String
            VResRequest = ""
            VResRemarks = ""

            CheckOrderRequest(VResRequest, VResRemarks)

            If VResRequest = "T" Then

                AddNewOrder()
            Else
                ' CustData slot 1 is the customer id. This check runs only when the order cannot
                ' be saved directly.
                Dim VCanReq As String = CheckCanReq(CustData(1))

                If VCanReq = "T" Then
                    ' The user must confirm with "1" before a request is sent. Any other answer
                    ' only reports that the order was cancelled.
                    SDialog("ORDERAN TIDAK DAPAT DILANJUTKAN" & vbCrLf & "PROSES APPROVAL KE OFFICE?")
                    If ResConf = "1" Then
                        AddNewRequest()
                    Else
                        SMessage("Orderan Dibatalkan")
                    End If

                Else
                    SMessage("ORDERAN TIDAK DAPAT DILANJUTKAN**" & vbCrLf & "PENDING APPROVAL / LIMIT APPROVAL")

                End If
            End If
        Else
            ' A stock refusal lists the items the server reported as short, on the line after the
            ' heading.
            MessageBox.Show("STOCK / BP TIDAK CUKUP" & vbCrLf & VItemNoStock, "Info", MessageBoxButtons.OK)
        End If

    End Sub

    Sub AddToPOS_NOUSE(VCustID As String, VOrderCode As String, VOrderDate As String)
        Dim dtitem As DataTable = New DataTable
        dtitem.Columns.Add("itemid")
        dtitem.Columns.Add("itemname")
        dtitem.Columns.Add("qty")
        dtitem.Columns.Add("price")
        dtitem.Columns.Add("discp")
        dtitem.Columns.Add("discn")
        dtitem.Columns.Add("nett")
        dtitem.Columns.Add("subtotal")
        dtitem.Columns.Add("mattype")
        dtitem.Columns.Add("parentid")
        dtitem.Columns.Add("sharediscp")
        dtitem.Columns.Add("tshare")
        dtitem.Columns.Add("paymenttype")
        dtitem.Columns.Add("tcorder")

        Dim vrow As Integer = 0
        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(i).Cells("prodtype").Value = "PRODUCT" Or
                DGV1.Rows(i).Cells("prodtype").Value = "SET" Then

                dtitem.Rows.Add()
                vrow = dtitem.Rows.Count - 1
                If DGV1.Rows(i).Cells("prodtype").Value = "PRODUCT" Then
                    dtitem.Rows(vrow).Item("itemid") = DGV1.Rows(i).Cells("prodid").Value
                    dtitem.Rows(vrow).Item("itemname") = DGV1.Rows(i).Cells("prodname").Value
                Else
                    dtitem.Rows(vrow).Item("itemid") = "0"
                    dtitem.Rows(vrow).Item("itemname") = DGV1.Rows(i).Cells("prodname").Value
                End If
                dtitem.Rows(vrow).Item("qty") = DGV1.Rows(i).Cells("qty").Value
                dtitem.Rows(vrow).Item("price") = DGV1.Rows(i).Cells("defprice").Value
                dtitem.Rows(vrow).Item("discp") = DGV1.Rows(i).Cells("defdiscp").Value
                dtitem.Rows(vrow).Item("discn") = "0"
                dtitem.Rows(vrow).Item("nett") = "0"
                dtitem.Rows(vrow).Item("subtotal") = "0"
                dtitem.Rows(vrow).Item("mattype") = ""
                dtitem.Rows(vrow).Item("parentid") = DGV1.Rows(i).Cells("prodid").Value
                dtitem.Rows(vrow).Item("sharediscp") = "0"
                dtitem.Rows(vrow).Item("tshare") = "0"
                dtitem.Rows(vrow).Item("paymenttype") = ""
                dtitem.Rows(vrow).Item("tcorder") = ""

            End If
            If DGV1.Rows(i).Cells("prodtype").Value = "SET" Then
                Dim vprodid, vqty As String
                vprodid = DGV1.Rows(i).Cells("prodid").Value
                vqty = DGV1.Rows(i).Cells("qty").Value
                Dim dt As New DataTable
                JsonSpecial("select * " &
                            "from ax_productset a, ax_productset_detail b " &
                            "where (a.prodsetid = b.prodsetid) and (a.prodsetid = '" & SqlText(vprodid) & "') and (b.status = '')", dt)
                For j = 0 To dt.Rows.Count - 1
                    dtitem.Rows.Add()
                    vrow = dtitem.Rows.Count - 1
                    dtitem.Rows(vrow).Item("itemid") = dt.Rows(j).Item("prodid")
                    dtitem.Rows(vrow).Item("itemname") = dt.Rows(j).Item("prodname")
                    dtitem.Rows(vrow).Item("qty") = dt.Rows(j).Item("qty") * vqty
                    dtitem.Rows(vrow).Item("price") = "0"
                    dtitem.Rows(vrow).Item("discp") = "0"
                    dtitem.Rows(vrow).Item("discn") = "0"
                    dtitem.Rows(vrow).Item("nett") = "0"
                    dtitem.Rows(vrow).Item("subtotal") = "0"
                    dtitem.Rows(vrow).Item("mattype") = ""
                    dtitem.Rows(vrow).Item("parentid") = vprodid
                    dtitem.Rows(vrow).Item("sharediscp") = "0"
                    dtitem.Rows(vrow).Item("tshare") = "0"
                    dtitem.Rows(vrow).Item("paymenttype") = ""
                    dtitem.Rows(vrow).Item("tcorder") = ""

                Next
            End If
        Next

        Dim dts As DataTable = New DataTable
        JsonSpecial("select * from ax_customer where custid = '" & SqlText(VCustID) & "' and legacysource = 'SCUTOPOSOUTLET'", dts)

        If dts.Rows.Count <> 1 Then
            SMessage("DATA to POS Gagal")
            Exit Sub
        End If

        Dim VCountRow As Integer = 1
        Dim VtcOrder As String = ""
        Dim VNow As String = GetNow()
        Dim VJsonString(VCountRow) As String

        Dim VParamSet(1, 2) As String

        ReDim TempCol(8)

        TempCol(1) = "outletid"
        TempCol(2) = "outletname"
        TempCol(3) = "ordercode"
        TempCol(4) = "orderdate"
        TempCol(5) = "orderremarks"
        TempCol(6) = "orderstatus"
        TempCol(7) = "status"
        TempCol(8) = "createdname"

        TempVal = New String(9) {}

        TempVal(1) = dts.Rows(0).Item("legacyid")
        TempVal(2) = dts.Rows(0).Item("legacyname")
        TempVal(3) = VOrderCode
        TempVal(4) = VOrderDate
        TempVal(5) = ""
        TempVal(6) = ""
        TempVal(7) = ""
        TempVal(8) = VUserName


        ReDim TempCol2(20)

        TempCol2(1) = "orderid"
        TempCol2(2) = "ordercode"
        TempCol2(3) = "matid"
        TempCol2(4) = "matname"
        TempCol2(5) = "qtyorder"
        TempCol2(6) = "qtyacc"
        TempCol2(7) = "price"
        TempCol2(8) = "discp"
        TempCol2(9) = "discn"
        TempCol2(10) = "nett"
        TempCol2(11) = "subtotal"
        TempCol2(12) = "mattype"
        TempCol2(13) = "parentid"
        TempCol2(14) = "mktgsharep"
        TempCol2(15) = "mktgsharetotal"
        TempCol2(16) = "paymenttype"
        TempCol2(17) = "tcorder"
        TempCol2(18) = "status"
        TempCol2(19) = "lastmoddate"
        TempCol2(20) = "lastmodname"

        VJsonString(VCountRow) = QInstJSON("by_materialorder", TempCol, TempVal, "", "")


        For i = 0 To dtitem.Rows.Count - 1
            VCountRow += 1
            ReDim Preserve VJsonString(VCountRow)
            TempVal2 = New String(20) {}
            TempVal2(1) = "AL-INDEX"
            TempVal2(2) = VtcOrder
            TempVal2(3) = dtitem.Rows(i).Item("itemid").ToString
            TempVal2(4) = dtitem.Rows(i).Item("itemname").ToString
            TempVal2(5) = dtitem.Rows(i).Item("qty").ToString
            TempVal2(6) = "0"
            TempVal2(7) = FNout(dtitem.Rows(i).Item("price").ToString, 0)
            TempVal2(8) = dtitem.Rows(i).Item("discp").ToString
            TempVal2(9) = FNout(dtitem.Rows(i).Item("discn").ToString, 0)
            TempVal2(10) = FNout(dtitem.Rows(i).Item("nett").ToString, 0)
            TempVal2(11) = FNout(dtitem.Rows(i).Item("subtotal").ToString, 0)
            TempVal2(12) = dtitem.Rows(i).Item("mattype").ToString
            TempVal2(13) = dtitem.Rows(i).Item("parentid").ToString
            TempVal2(14) = dtitem.Rows(i).Item("sharediscp").ToString
            TempVal2(15) = FNout(dtitem.Rows(i).Item("tshare").ToString, 0)
            TempVal2(16) = dtitem.Rows(i).Item("paymenttype").ToString
            TempVal2(17) = dtitem.Rows(i).Item("tcorder").ToString
            TempVal2(18) = ""
            TempVal2(19) = VNow
            TempVal2(20) = VUserName

            If dtitem.Rows.Count = 1 Then
                VJsonString(VCountRow) = QInstJSON("by_materialorderdetail", TempCol2, TempVal2, "[", "]")
            Else
                If i = 0 Then
                    VJsonString(VCountRow) = QInstJSON("by_materialorderdetail", TempCol2, TempVal2, "[", "")
                Else
                    If i = dtitem.Rows.Count - 1 Then
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "]")
                    Else
                        VJsonString(VCountRow) = QInstJSON("", TempCol2, TempVal2, "", "")
                    End If
                End If
            End If
        Next

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "wh_addorder"
        QExecuteJSON_POS(VJsonString, VParamSet, dt, "{", "}")

        If DValid = "" Then

        Else
            SMessage("Error")
        End If
    End Sub

    ''' <summary>
    ''' Each save button writes the grid to its own slot, numbered 1 to 5, for the current customer
    ''' and price list.
    ''' </summary>
    Private Sub BtnSave01_Click(sender As Object, e As EventArgs) Handles BtnSave01.Click
        SaveTemplate("1", CustData(1), PLData(1))
    End Sub

    Private Sub BtnSave02_Click(sender As Object, e As EventArgs) Handles BtnSave02.Click
        SaveTemplate("2", CustData(1), PLData(1))
    End Sub

    Private Sub BtnSave03_Click(sender As Object, e As EventArgs) Handles BtnSave03.Click
        SaveTemplate("3", CustData(1), PLData(1))
    End Sub

    Private Sub BtnSave04_Click(sender As Object, e As EventArgs) Handles BtnSave04.Click
        SaveTemplate("4", CustData(1), PLData(1))
    End Sub

    Private Sub BtnSave05_Click(sender As Object, e As EventArgs) Handles BtnSave05.Click
        SaveTemplate("5", CustData(1), PLData(1))
    End Sub

    ''' <summary>
    ''' Each load button reads the matching slot. A slot saved under a different customer or price
    ''' list is not found.
    ''' </summary>
    Private Sub BtnLoad01_Click(sender As Object, e As EventArgs) Handles BtnLoad01.Click
        LoadTemplate("1", CustData(1), PLData(1))
    End Sub

    Private Sub BtnLoad02_Click(sender As Object, e As EventArgs) Handles BtnLoad02.Click
        LoadTemplate("2", CustData(1), PLData(1))
    End Sub

    Private Sub BtnLoad03_Click(sender As Object, e As EventArgs) Handles BtnLoad03.Click
        LoadTemplate("3", CustData(1), PLData(1))
    End Sub

    Private Sub BtnLoad04_Click(sender As Object, e As EventArgs) Handles BtnLoad04.Click
        LoadTemplate("4", CustData(1), PLData(1))
    End Sub

    Private Sub BtnLoad05_Click(sender As Object, e As EventArgs) Handles BtnLoad05.Click
        LoadTemplate("5", CustData(1), PLData(1))
    End Sub

End Class
