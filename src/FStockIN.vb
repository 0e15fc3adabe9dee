''' <summary>
''' STOCK - IN: a stock document with a date, remarks and lines (product, qty). Saving stores it
''' with its number (endpoint sx_addstock) and prints it. FStockOUT is the same screen for OUT.
''' </summary>
Public Class FStockIN

    ''' <summary>The document's stocktype: IN here, OUT in FStockOUT.</summary>
    Protected Overridable ReadOnly Property StockType As String
        Get
            ' SaveJSONAdd reads this property, so FStockOUT changes only this value to write OUT
            ' documents through the same screen.
            Return "IN"
        End Get
    End Property

    ''' <summary>
    ''' BtnAddLine adds rows by position, and SaveJSONAdd reads prodid, prodname and qty by name.
    ''' Because of this, those three columns must stay first and in this order, with ColDel last.
    ''' </summary>
    Sub PreformatDGVA()
        Dim ColDel = New DataGridViewImageColumn()
        ColDel.HeaderText = "DEL"
        ColDel.Name = "ColDel"
        ColDel.Image = My.Resources.delete_16_gray
        ColDel.ImageLayout = DataGridViewImageCellLayout.NotSet

        DGV1.Columns.Add("prodid", "id")
        DGV1.Columns.Add("prodname", "Produk")
        DGV1.Columns.Add("qty", "Qty")
        DGV1.Columns.Add(ColDel)

        DGV1.Columns("prodid").Visible = False
        DGV1.Columns("prodname").Width = 300
        DGV1.Columns("ColDel").Width = 40
    End Sub

    Sub GetProduct()
        Dim dt As New DataTable
        ' Only products with status '' are offered. Index -1 leaves nothing picked, so BtnAddLine
        ' asks for a product first.
        MConnJSON.JsonSpecial("select prodid, prodname from ax_product where status = '' order by prodname", dt)
        cbproduct.DataSource = dt
        cbproduct.DisplayMember = "prodname"
        cbproduct.ValueMember = "prodid"
        cbproduct.SelectedIndex = -1
    End Sub

    Public Sub ClearData()
        tbremarks.Text = ""
        ClearLine()
        DGV1.Rows.Clear()
    End Sub

    ''' <summary>Blanks the product and qty of the next line.</summary>
    Sub ClearLine()
        ' Twice: under Mono the first -1 of a data-bound box returns it to the list's first row.
        cbproduct.SelectedIndex = -1
        cbproduct.SelectedIndex = -1
        tbqty.Text = ""
    End Sub

    ''' <summary>Shows a stock document through FPopUpPrint with CRStockInOut (also the reprint's print).</summary>
    Public Shared Sub PrintStock(ByVal VStockID As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("select s.stockcode, s.stocktype, s.stockdate, s.remarks, d.prodname, d.qty from sx_stock s join sx_stockdetail d on d.stockid = s.stockid and d.status = '' where s.stockid = @stockid order by d.id", dt, "stockid", VStockID)
        ' The join keeps only detail lines with status ''. A document with no such lines returns
        ' no rows and nothing is shown.
        If dt.Rows.Count = 0 Then Exit Sub

        Dim FP As New FPopUpPrint
        ' The popup variant is "STOCK" plus the stored type, so it is "STOCKIN" or "STOCKOUT".
        ' Because the method is Shared, the reprint screen can call it without an FStockIN
        ' instance.
        FP.SetVarPopup("STOCK" & dt.Rows(0)("stocktype").ToString)
        FP.InsertData(dt)
        FP.ShowDialog()
    End Sub

    Sub SaveJSONAdd()
        Dim VJsonString(1) As String
        Dim VParamSet(1, 2) As String
        Dim dtRes As New DataTable

        ' TempCol and TempVal are filled from index 1. Index 0 is left empty.
        ReDim TempCol(4)
        TempVal = New String(4) {}
        TempCol(1) = "stocktype"
        TempCol(2) = "stockdate"
        TempCol(3) = "remarks"
        TempCol(4) = "createdname"
        TempVal(1) = StockType
        ' The picked day is combined with the current time on this machine, not the database clock
        ' that GetNow returns.
        TempVal(2) = Format(DTP1.Value, "yyyy-MM-dd") & " " & Format(Now, "HH:mm:ss")
        TempVal(3) = MQ(tbremarks.Text)
        TempVal(4) = VUserName
        VJsonString(1) = QInstJSON("sx_addstock", TempCol, TempVal)

        ReDim TempCol2(3)
        TempVal2 = New String(3) {}
        TempCol2(1) = "prodid"
        TempCol2(2) = "prodname"
        TempCol2(3) = "qty"
        Dim VLast As Integer = DGV1.Rows.Count - 1
        ' Preserve keeps the header in slot 1. The lines go in slots 2 to VLast + 2, so three rows
        ' give VLast = 2 and lines in slots 2, 3 and 4.
        ReDim Preserve VJsonString(VLast + 2)
        ' The lines go as one array "sx_addstockdetail": the first opens it, the last closes it.
        For i = 0 To VLast
            TempVal2(1) = DGV1.Rows(i).Cells("prodid").Value.ToString
            TempVal2(2) = DGV1.Rows(i).Cells("prodname").Value.ToString
            TempVal2(3) = DGV1.Rows(i).Cells("qty").Value.ToString
            ' With a single line, i = 0 is also VLast, so that one line both opens and closes the
            ' array.
            VJsonString(i + 2) = QInstJSON(If(i = 0, "sx_addstockdetail", ""), TempCol2, TempVal2, If(i = 0, "[", ""), If(i = VLast, "]", ""))
        Next

        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "sx_addstock"
        QExecuteJSON(VJsonString, VParamSet, dtRes, "{", "}")

        ' When DValid is empty, the screen is cleared and the new document is printed using the
        ' stockid from the response. Otherwise, a response row carries itemnostock for the
        ' message.
        If DValid = "" Then
            ClearData()
            PrintStock(dtRes.Rows(0)("stockid").ToString)
        ElseIf dtRes.Rows.Count > 0 Then
            SMessage("STOCK TIDAK CUKUP" & vbCrLf & dtRes.Rows(0)("itemnostock").ToString)
        End If
    End Sub

    Private Sub FStockIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()
        GetProduct()

        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnAddLine_Click(sender As Object, e As EventArgs) Handles BtnAddLine.Click
        If cbproduct.SelectedIndex < 0 Then
            MCommon.SMessage("Pilih Produk")
        ElseIf Val(tbqty.Text) <= 0 Then
            MCommon.SMessage("Isi Qty")
            tbqty.Focus()
        Else
            ' The same product may be added more than once, as separate lines. Val normalises the
            ' quantity, so "05" is stored as "5".
            DGV1.Rows.Add(cbproduct.SelectedValue.ToString, cbproduct.Text, Val(tbqty.Text).ToString)
            ClearLine()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' A document must have at least one line before it is sent.
        If DGV1.Rows.Count = 0 Then
            MCommon.SMessage("Belum Ada Barang")
            Exit Sub
        End If

        SaveJSONAdd()
    End Sub

    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        If e.RowIndex = -1 Then Exit Sub

        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            ' The delete column removes only the clicked line. Nothing is sent until Save is
            ' pressed.
            DGV1.Rows.RemoveAt(e.RowIndex)
        End If
    End Sub

    Private Sub tbqty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbqty.KeyPress
        LockNumber(e)
    End Sub

End Class
