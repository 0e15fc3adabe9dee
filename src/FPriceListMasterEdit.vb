''' <summary>
''' Loads one price list row by id into the form, keeping its id, name and flag, then on save posts
''' the id, the discount-edit flag chosen by the radio buttons and the current user to
''' ax_editpricelist. SetDataEdit must run first, since save exits while no id is stored.
''' </summary>
Public Class FPriceListMasterEdit
    Dim SavedData(4) As String
    Public Sub SetDataEdit(VPLID As String)
        SavedData(1) = ""
        SavedData(2) = ""
        SavedData(3) = ""
        SavedData(4) = ""
        Dim dt As New DataTable
        ' Single quotes are doubled to keep the id inside the SQL literal, e.g. O'Neil becomes
        ' O''Neil.
        JsonSpecial("select * from ax_pricelist where plid = '" & Replace(VPLID, "'", "''") & "'", dt)
        ' Zero or several rows show an error and leave SavedData(1) empty, so Edit posts nothing.
        If dt.Rows.Count <> 1 Then
            SMessage("Error")
            Exit Sub
        End If
        Me.tbprodname.Text = dt.Rows(0)("plname").ToString
        ' Any value other than "T", including empty, selects no.
        If dt.Rows(0)("caneditdisc").ToString = "T" Then
            rbyes.Checked = True
        Else
            rbno.Checked = True
        End If
        SavedData(1) = VPLID
        SavedData(2) = dt.Rows(0)("plname").ToString
        SavedData(3) = dt.Rows(0)("caneditdisc").ToString
    End Sub

    Private Sub lbclose_Click(sender As Object, e As EventArgs) Handles lbclose.Click
        Close()
    End Sub

    Private Sub FPriceListMasterEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If SavedData(1) = "" Then Exit Sub
        Dim canedit As String = "F"
        If rbyes.Checked = True Then
            canedit = "T"
        End If
        ' Column and value arrays start at 1 and pair by position.
        ReDim TempCol(3)
        TempCol(1) = "plid"
        TempCol(2) = "caneditdisc"
        TempCol(3) = "createdname"
        ReDim TempVal(3)
        TempVal(1) = SavedData(1)
        TempVal(2) = canedit
        TempVal(3) = VUserName
        Dim VJsonString(1) As String
        Dim VParamSet(1, 2) As String
        VJsonString(1) = QInstJSON("", TempCol, TempVal, "", "")
        VParamSet(1, 1) = "POST"
        VParamSet(1, 2) = "ax_editpricelist"
        QExecuteJSON(VJsonString, VParamSet, dtResultJson, "", "")
        ' A non-empty DValid keeps the form open.
        If DValid = "" Then Close()
    End Sub

    Private Sub cbkategori_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Discards every typed character.
        e.Handled = True
    End Sub
End Class
