''' <summary>
''' Shows every product and product set whose name matches a search, each with its price entry in a
''' chosen pricelist, and lets the user set or deactivate that entry. Choosing a pricelist stores
''' its id and name in PLData and fills DGV1 through GetSaveData. Clicking a row's arrow copies that
''' row into SelectData and the edit boxes (MoveProduct, then SetSelectData). The Add and Unset
''' buttons send those values to the server through AddEditProductPrice. After a successful save,
''' RefreshData reloads only that one grid row.
''' </summary>
Public Class FPricelistSetPrice


    ''' <summary>
    ''' Index 1 holds the pricelist id and index 2 its name; index 0 is never used. Both stay
    ''' Nothing until a pricelist is set.
    ''' </summary>
    Dim PLData(2) As String
    ''' <summary>
    ''' Indexes 1 to 9 hold the row being edited. Index 7 is the BP percentage and index 8 the
    ''' nominal discount, which is the reverse of the parameter order of SetSelectData. Index 3, the
    ''' product or set id, is the key the buttons test and RefreshData looks up.
    ''' </summary>
    Dim SelectData(9) As String
    ''' <summary>
    ''' Builds the grid columns once. The column names given here are the keys that GetSaveData,
    ''' RefreshData and MoveProduct read and write, so renaming one breaks all three.
    ''' </summary>
    Public Sub PreformatDGVA()
        Dim ColSel As New DataGridViewImageColumn
        With ColSel
            .HeaderText = ""
            .Name = "ColSel"
            .Image = My.Resources.arrow_16
            .ImageLayout = DataGridViewImageCellLayout.NotSet
        End With

        Dim ColDel As New DataGridViewImageColumn
        With ColDel
            .HeaderText = "DEL"
            .Name = "ColDel"
            .Image = My.Resources.delete_16_gray
            .ImageLayout = DataGridViewImageCellLayout.NotSet
        End With

        With DGV1
            .Columns.Add("id", "id")
            .Columns.Add("prodid", "ID")
            .Columns.Add("pltype", "Type")
            .Columns.Add("prodname", "Product")
            .Columns.Add("plid", "Pricelist ID")
            .Columns.Add("plname", "Pricelist")
            .Columns.Add("defprice", "Harga")
            .Columns.Add("prodmultiplier", "Keli" & vbCrLf & "patan")

            .Columns.Add("defdiscp", "Disc (%)")
            .Columns.Add("defdiscn", "Disc (Rp)")
            .Columns.Add("percentagebp", "BP (%)")
            .Columns.Add("isactive", "Aktif")

            ' ColSel is the only image column added, and DGV1_CellContentClick reacts to clicks on
            ' it by name.
            .Columns.Add(ColSel)

            ' The hidden id columns still carry values, and MoveProduct and RefreshData read them.
            .Columns("id").Visible = False
            .Columns("prodid").Visible = False
            .Columns("plid").Visible = False

            .Columns("prodname").Width = 180
            .Columns("ColSel").Width = 30

            .Columns("defprice").Width = 60
            .Columns("defdiscp").Width = 40
            .Columns("defdiscn").Width = 50
            .Columns("pltype").Width = 70
            .Columns("plname").Width = 60
            .Columns("isactive").Width = 80
            .Columns("percentagebp").Width = 40
            .Columns("prodmultiplier").Width = 40

            .Columns("defprice").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("defdiscn").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("defdiscp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("percentagebp").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("prodmultiplier").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        MView.DGVAutoSize(DGV1)
    End Sub
    ''' <summary>
    ''' Marking every key as handled stops typing in the combo box, so a pricelist can only be
    ''' picked from its list.
    ''' </summary>
    Private Sub cbpricelist_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbpricelist.KeyPress
        e.Handled = True
    End Sub

    Sub SetPLData(ByVal vplid As String, ByVal vplname As String)
        PLData(1) = vplid
        PLData(2) = vplname

        lbplname.Text = PLData(2)
    End Sub
    ''' <summary>
    ''' Nothing happens until an item is selected. The id and name come from the bound DataRowView's
    ''' plid and plname fields.
    ''' </summary>
    Private Sub BtnSetPricelist_Click(sender As Object, e As EventArgs) Handles BtnSetPricelist.Click
        If cbpricelist.SelectedIndex >= 0 Then
            Dim RowView As DataRowView = cbpricelist.SelectedItem
            SetPLData(RowView.Row("plid").ToString, RowView.Row("plname").ToString)
            ' The grid is reloaded for the new pricelist at once, still filtered by the current
            ' search text.
            GetSaveData(PLData(1), tbsearch.Text)
            lbpricelist.Text = RowView.Row("plname").ToString
        End If
    End Sub

    ''' <summary>
    ''' Reloads the whole grid for one pricelist. An empty id or "0" leaves the grid untouched. An
    ''' unset PLData(1) is Nothing, which VB compares equal to "", so searching before a pricelist
    ''' is chosen also does nothing.
    ''' </summary>
    Sub GetSaveData(ByVal VPLid As String, ByVal VKeyword As String)
        If (VPLid <> "") And (VPLid <> "0") Then
            Dim Dt As New DataTable
            Dim QCri As String
            ' The left join keeps every live product whose name contains the keyword, even without
            ' an entry in this pricelist. In that case the ifnull defaults give it an empty id,
            ' plid and plname, and "0" price and discounts. An empty keyword becomes like '%%' and
            ' matches every non-null name.
            QCri = "select 'PRODUCT' as `pltype`, " &
                    " a.prodid, a.prodname, ifnull(b.id,'') as `id`, ifnull(b.plid,'') as `plid`, ifnull(b.plname,'') as `plname`, ifnull(b.defprice,'0') as `defprice`, ifnull(b.defdiscp,'0') as `defdiscp`," &
                    "ifnull(b.defdiscn,'0') as `defdiscn`, ifnull(if(b.isactive = 'F','TIDAK AKTIF',if(b.isactive = 'T','AKTIF','')),'BELUM AKTIF') as `isactive` , " &
                    " ifnull(b.percentagebp,'0')  as `percentagebp`, prodmultiplier " &
                    " from ax_product a left join pl_pricelist b on (a.prodid = b.prodid) and (a.status = '') and (b.status = '') and (b.plid = '" & SqlText(VPLid) & "') where " &
                    " (a.prodname like '%" & SqlText(VKeyword) & "%') and (a.status = '') "

            ' The literal pltype tag, PRODUCT or SET, tells the two halves apart. RefreshData and
            ' the save call rely on it to know which table an id belongs to.
            QCri = QCri & " UNION "

            QCri = QCri & "select 'SET' as `pltype`, " &
                " a.prodsetid as `prodid`, a.prodsetname as `prodname`, ifnull(b.id,'') as `id`, ifnull(b.plid,'') as `plid`, ifnull(b.plname,'') as `plname`, ifnull(b.defprice,'0') as `defprice`, ifnull(b.defdiscp,'0') as `defdiscp`," &
                "ifnull(b.defdiscn,'0') as `defdiscn`, ifnull(if(b.isactive = 'F','TIDAK AKTIF',if(b.isactive = 'T','AKTIF','')),'BELUM AKTIF') as `isactive`, " &
                "ifnull(b.percentagebp,'0')  as `percentagebp`,prodmultiplier " &
                "from ax_productset a left join pl_pricelist b on (a.prodsetid = b.prodsetid) and (a.status = '') and (b.status = '') and (b.plid = '" & SqlText(VPLid) & "') where " &
                " (a.prodsetname like '%" & SqlText(VKeyword) & "%') and (a.status = '') "

            MConnJSON.JsonSpecial(QCri, Dt)
            ' Rows are cleared first, so each Rows.Add lands at index i and lines up with Dt row
            ' i.
            DGV1.Rows.Clear()
            For i = 0 To Dt.Rows.Count - 1
                DGV1.Rows.Add()
                DGV1.Rows(i).Cells("id").Value = Dt.Rows(i).Item("id")
                DGV1.Rows(i).Cells("pltype").Value = Dt.Rows(i).Item("pltype")
                DGV1.Rows(i).Cells("prodid").Value = Dt.Rows(i).Item("prodid")
                DGV1.Rows(i).Cells("prodname").Value = Dt.Rows(i).Item("prodname")
                DGV1.Rows(i).Cells("plid").Value = Dt.Rows(i).Item("plid")
                DGV1.Rows(i).Cells("plname").Value = Dt.Rows(i).Item("plname")
                DGV1.Rows(i).Cells("defprice").Value = MCommon.FNin(Dt.Rows(i).Item("defprice"), 0)
                DGV1.Rows(i).Cells("defdiscp").Value = Dt.Rows(i).Item("defdiscp")
                DGV1.Rows(i).Cells("defdiscn").Value = MCommon.FNin(Dt.Rows(i).Item("defdiscn"), 0)
                DGV1.Rows(i).Cells("isactive").Value = Dt.Rows(i).Item("isactive")
                DGV1.Rows(i).Cells("percentagebp").Value = Dt.Rows(i).Item("percentagebp")
                DGV1.Rows(i).Cells("prodmultiplier").Value = Dt.Rows(i).Item("prodmultiplier")
                ' An empty plname means the item has no entry in this pricelist yet, so it is
                ' marked pink like an inactive one. "aktif" turns green. Any other status keeps
                ' the default colour.
                If DGV1.Rows(i).Cells("plname").Value = "" Then
                    DGV1.Rows(i).Cells("isactive").Style.BackColor = Color.LightPink

                ElseIf (DGV1.Rows(i).Cells("isactive").Value.ToString.ToLower = "tidak aktif") Then
                    DGV1.Rows(i).Cells("isactive").Style.BackColor = Color.LightPink

                ElseIf DGV1.Rows(i).Cells("isactive").Value.ToLower = "aktif" Then
                    DGV1.Rows(i).Cells("isactive").Style.BackColor = Color.LightGreen
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Refreshes one grid row after a save without reloading the whole list. The grid row is found
    ''' by prodid and pltype together, because a product and a set can share the same id.
    ''' </summary>
    Sub RefreshData(ByVal VPlType As String, ByVal VProdid As String, ByVal VPLID As String)
        Dim rownow As Integer = -1
        ' The loop does not stop at a match, so if two rows match, the last one is updated.
        For i = 0 To DGV1.Rows.Count - 1
            If (DGV1.Rows(i).Cells("prodid").Value = VProdid) And (DGV1.Rows(i).Cells("pltype").Value = VPlType) Then
                rownow = i
            End If
        Next

        Dim Dt As New DataTable
        Dim QCri As String = ""
        ' Unlike GetSaveData, this reads pl_pricelist alone. An item with no live entry gives no
        ' rows, and the grid row is left as it was.
        If VPlType = "SET" Then
            QCri = "select 'SET' as `pltype`, " &
            " a.prodsetid as `prodid`, a.prodsetname as `prodname`, ifnull(a.id,'') as `id`, ifnull(a.plid,'') as `plid`, ifnull(a.plname,'') as `plname`, ifnull(a.defprice,'0') as `defprice`, ifnull(a.defdiscp,'0') as `defdiscp`, " &
            "ifnull(a.defdiscn,'0') as `defdiscn`, if(a.isactive = 'F','TIDAK AKTIF',if(a.isactive = 'T','AKTIF','')) as `isactive`, " &
            "a.percentagebp, a.prodmultiplier from pl_pricelist a where  (a.plid = '" & SqlText(VPLID) & "') " &
            " and (a.pltype = 'SET') and (a.prodsetid = '" & SqlText(VProdid) & "' ) and (a.status = '') "

        ElseIf VPlType = "PRODUCT" Then
            QCri = "select 'PRODUCT' as `pltype`, " &
            " a.prodid as `prodid`, a.prodname as `prodname`, ifnull(a.id,'') as `id`, ifnull(a.plid,'') as `plid`, ifnull(a.plname,'') as `plname`, ifnull(a.defprice,'0') as `defprice`, ifnull(a.defdiscp,'0') as `defdiscp`, " &
            "ifnull(a.defdiscn,'0') as `defdiscn`, if(a.isactive = 'F','TIDAK AKTIF',if(a.isactive = 'T','AKTIF','')) as `isactive`, " &
            "a.percentagebp, a.prodmultiplier from pl_pricelist a where  (a.plid = '" & SqlText(VPLID) & "') " &
            " and (a.pltype = 'PRODUCT') and (a.prodid = '" & SqlText(VProdid) & "' ) and (a.status = '') "
        End If
        MConnJSON.JsonSpecial(QCri, Dt)
        ' The item may have left the grid with a new search: no row of the grid is changed then.
        If rownow = -1 Or Dt.Rows.Count = 0 Then Exit Sub
        ' Only the first result row is used. The price and nominal discount go through
        ' MCommon.FNin with 0, the same way GetSaveData fills them.
        DGV1.Rows(rownow).Cells("defprice").Value = MCommon.FNin(Dt.Rows(0).Item("defprice"), 0)
        DGV1.Rows(rownow).Cells("defdiscp").Value = Dt.Rows(0).Item("defdiscp")
        DGV1.Rows(rownow).Cells("defdiscn").Value = MCommon.FNin(Dt.Rows(0).Item("defdiscn"), 0)
        DGV1.Rows(rownow).Cells("isactive").Value = Dt.Rows(0).Item("isactive")
        DGV1.Rows(rownow).Cells("percentagebp").Value = Dt.Rows(0).Item("percentagebp")
        DGV1.Rows(rownow).Cells("plid").Value = Dt.Rows(0).Item("plid")
        DGV1.Rows(rownow).Cells("plname").Value = Dt.Rows(0).Item("plname")
        DGV1.Rows(rownow).Cells("prodmultiplier").Value = Dt.Rows(0).Item("prodmultiplier")
    End Sub
    ''' <summary>
    ''' Sends one price entry for the current pricelist (PLData) to the server as a POST to
    ''' pl_priceproduct. VIsActive carries "T" from Add or "F" from Unset.
    ''' </summary>
    Sub AddEditProductPrice(ByVal VPLType As String,
                                 ByVal VProdID As String,
                                 ByVal VProdName As String,
                                 ByVal VDefPrice As String,
                                 ByVal VDiscP As String,
                                 ByVal VDiscN As String,
                                 ByVal VIsActive As String,
                                 ByVal VTotalBP As String,
                                 ByVal VProdMultiplier As String)


        ' The BP flag follows the BP percentage. For example "2.5" gives Val 2.5 and "T", while an
        ' empty box or "0" gives "F".
        Dim VIsGetBP As String = "F"
        If Val(VTotalBP) > 0 Then
            VIsGetBP = "T"
        End If

        ' TempCol and TempVal are not declared in this class. ReDim resets them to 15 fresh slots,
        ' and index 0 stays unused.
        ReDim TempCol(14),
            TempVal(14)


        TempCol(1) = "plid"
        TempCol(2) = "plcode"
        TempCol(3) = "plname"
        TempCol(4) = "pltype"
        TempCol(5) = "prodorsetid"
        TempCol(6) = "prodorsetname"
        TempCol(7) = "defprice"
        TempCol(8) = "defdiscp"
        TempCol(9) = "defdiscn"
        TempCol(10) = "createdname"
        TempCol(11) = "isactive"
        TempCol(12) = "isgetbp"
        TempCol(13) = "percentagebp"
        TempCol(14) = "prodmultiplier"

        TempVal(1) = PLData(1)
        TempVal(2) = PLData(2)
        ' The pricelist name fills both plcode and plname.
        TempVal(3) = PLData(2)
        TempVal(4) = VPLType
        TempVal(5) = VProdID
        TempVal(6) = VProdName
        TempVal(7) = VDefPrice
        TempVal(8) = VDiscP
        TempVal(9) = VDiscN
        TempVal(10) = VUserName
        TempVal(11) = VIsActive
        TempVal(12) = VIsGetBP
        TempVal(13) = VTotalBP
        TempVal(14) = VProdMultiplier

        Dim VJsonString(1) As String
        Dim VParamSet(1, 2) As String


        ' QInstJSON builds the payload from the column names and values paired by index, so both
        ' arrays must stay in the same order.
        VJsonString(1) = MConnJSON.QInstJSON("", TempCol, TempVal, "", "")


        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "pl_priceproduct"

        MConnJSON.QExecuteJSON(VJsonString, VParamSet, MVariable.dtResultJson, "", "")

        ' An empty DValid after the call is taken as success. On any other value there is no popup
        ' and the grid row is not refreshed.
        If DValid = "" Then
            ShowPopUpResult(Color.Green, "Data Disimpan")

            ' The row is looked up by SelectData(3), not VProdID. Both callers pass SelectData(3)
            ' as VProdID, so the two are the same there.
            RefreshData(VPLType, SelectData(3), PLData(1))

        End If

    End Sub

    ''' <summary>
    ''' Stores the chosen row and shows it in the edit boxes. GB1's caption shows whether it is a
    ''' PRODUCT or a SET.
    ''' </summary>
    Sub SetSelectData(ByVal VID As String,
                      ByVal VType As String,
                      ByVal VProdID As String,
                      ByVal VProdName As String,
                      ByVal VDefPrice As String,
                      ByVal VDefDiscP As String,
                      ByVal VDefDiscN As String,
                      ByVal VPercentageBP As String,
                      ByVal VProdMultiplier As String)
        SelectData(1) = VID
        SelectData(2) = VType
        SelectData(3) = VProdID
        SelectData(4) = VProdName
        SelectData(5) = VDefPrice
        SelectData(6) = VDefDiscP
        SelectData(7) = VPercentageBP
        SelectData(8) = VDefDiscN
        SelectData(9) = VProdMultiplier

        GB1.Text = VType

        lbprodname.Text = SelectData(4)
        ' The price and nominal discount arrive unformatted from MoveProduct and are formatted
        ' again for display with MCommon.FNin.
        tbproddefprice.Text = MCommon.FNin(SelectData(5), 0)
        tbproddiscp.Text = SelectData(6)
        tbtotalbp.Text = SelectData(7)
        tbproddiscn.Text = MCommon.FNin(SelectData(8), 0)
        tbmultiplier.Text = SelectData(9)
    End Sub

    ''' <summary>
    ''' Copies grid row VIndex into the edit panel. The row must have been filled by GetSaveData,
    ''' because every cell is read with ToString.
    ''' </summary>
    Sub MoveProduct(ByVal VIndex As Integer)

        Dim VID As String = DGV1.Rows(VIndex).Cells("id").Value.ToString
        Dim VType As String = DGV1.Rows(VIndex).Cells("pltype").Value.ToString
        Dim VProdID As String = DGV1.Rows(VIndex).Cells("prodid").Value.ToString
        Dim VProdName As String = DGV1.Rows(VIndex).Cells("prodname").Value.ToString
        ' MCommon.FNout is applied to the displayed price and discount before SetSelectData
        ' applies FNin again.
        Dim VDefPrice As String = MCommon.FNout(DGV1.Rows(VIndex).Cells("defprice").Value.ToString, 0)
        Dim VDefDiscP As String = DGV1.Rows(VIndex).Cells("defdiscp").Value.ToString
        Dim VDefDiscN As String = MCommon.FNout(DGV1.Rows(VIndex).Cells("defdiscn").Value.ToString, 0)
        Dim VPercentageBP As String = DGV1.Rows(VIndex).Cells("percentagebp").Value.ToString
        Dim VProdMultiplier As String = DGV1.Rows(VIndex).Cells("prodmultiplier").Value.ToString

        SetSelectData(VID, VType, VProdID, VProdName, VDefPrice, VDefDiscP, VDefDiscN, VPercentageBP, VProdMultiplier)
        ' The edit panel also shows which pricelist the save will go to.
        lbprodpl.Text = PLData(2)

    End Sub
    Private Sub FPricelistSetPrice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        ' Columns must exist before any data is loaded. Passing "T" to Global_GetPriceList fills
        ' the pricelist combo box.
        PreformatDGVA()

        Global_GetPriceList(cbpricelist, "T")
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        ' Clicks on the header row give index -1 and are ignored.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            MoveProduct(DGV1.CurrentRow.Index)

        End If
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        ' Saving needs both a chosen item (id not empty or "0") and a chosen pricelist, tested by
        ' its name in PLData(2).
        If (SelectData(3) <> "") And (SelectData(3) <> "0") And (PLData(2) <> "") And (PLData(2) <> "0") Then

            ' Val returns 0 for empty or non-numeric text, so a blank multiplier is rejected here
            ' as well.
            If Val(tbmultiplier.Text) <= 0 Then
                MCommon.SMessage("Cek Data Keliapatan")
                Exit Sub
            End If

            ' The displayed numbers are passed through MCommon.FNout before sending. The entry is
            ' saved as active ("T").
            AddEditProductPrice(SelectData(2),
                                SelectData(3),
                                SelectData(4),
                                MCommon.FNout(tbproddefprice.Text, 0),
                                tbproddiscp.Text,
                                MCommon.FNout(tbproddiscn.Text, 0),
                                "T",
                                tbtotalbp.Text,
                                MCommon.FNout(tbmultiplier.Text, 0))
        End If
    End Sub

    ''' <summary>
    ''' Saves the same values with isactive "F". Unlike Add, there is no multiplier check.
    ''' </summary>
    Private Sub BtnUnset_Click(sender As Object, e As EventArgs) Handles BtnUnset.Click
        If (SelectData(3) <> "") And (SelectData(3) <> "0") And (PLData(2) <> "") And (PLData(2) <> "0") Then
            AddEditProductPrice(SelectData(2),
                             SelectData(3),
                             SelectData(4),
                             MCommon.FNout(tbproddefprice.Text, 0),
                             tbproddiscp.Text,
                             MCommon.FNout(tbproddiscn.Text, 0),
                             "F",
                             tbtotalbp.Text,
                                MCommon.FNout(tbmultiplier.Text, 0))
        End If
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        GetSaveData(PLData(1), tbsearch.Text)
    End Sub

    ''' <summary>
    ''' Enter runs the same search as the Search button. Marking it handled keeps the key from
    ''' reaching the text box.
    ''' </summary>
    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            GetSaveData(PLData(1), tbsearch.Text)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The percentage discount uses LockNumberDecimal, while the price, BP and nominal discount
    ''' boxes use LockNumber.
    ''' </summary>
    Private Sub tbproddiscp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbproddiscp.KeyPress
        LockNumberDecimal(e)
    End Sub

    Private Sub tbproddefprice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbproddefprice.KeyPress
        LockNumber(e)
    End Sub

    Private Sub tbtotalbp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbtotalbp.KeyPress
        LockNumber(e)
    End Sub

    Private Sub tbproddiscn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbproddiscn.KeyPress
        LockNumber(e)
    End Sub

    ''' <summary>
    ''' Leaving the price box reformats it with MCommon.FNin. BtnAdd and BtnUnset undo this with
    ''' FNout before sending.
    ''' </summary>
    Private Sub tbproddefprice_LostFocus(sender As Object, e As EventArgs) Handles tbproddefprice.LostFocus
        tbproddefprice.Text = MCommon.FNin(tbproddefprice.Text, 0)
    End Sub

    Private Sub tbproddefprice_TextChanged(sender As Object, e As EventArgs) Handles tbproddefprice.TextChanged

    End Sub
End Class
