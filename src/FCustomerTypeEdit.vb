' Edits one customer type record. SetDataEdit loads the row by ID into the fields and SavedData,
' and must run before the form is shown, since Load uses SavedData(3) to select the price list by
' name. That selection fires SelectedIndexChanged, which stores the price list ID and name in
' PLData. BtnAdd_Click posts the values to ax_editcustomertype and closes only when DValid is
' empty.
Imports System.Windows.Forms

Public Class FCustomerTypeEdit

    ''' <summary>
    ''' Arrays are read from index 1; SavedData(1) to (5) hold ID, type name, price list name,
    ''' payment type and plafon as loaded.
    ''' </summary>
    Dim EditData(1) As String
    Dim SavedData(5) As String
    Dim PLData(2) As String

    Public Sub SetDataEdit(ByVal VCustTypeID As String)
        SavedData(1) = ""
        SavedData(2) = ""
        SavedData(3) = ""
        SavedData(4) = ""
        SavedData(5) = ""
        EditData(1) = VCustTypeID

        ' Single quotes are doubled so the ID stays inside the SQL string literal.
        Dim VQ As String = "select * from ax_customertype where custtypeid = '" & Replace(VCustTypeID, "'", "''") & "'"
        Dim DTCustType As New DataTable : MConnJSON.JsonSpecial(VQ, DTCustType)
        ' Zero or several matching rows leave the fields and SavedData blank.
        If DTCustType.Rows.Count <> 1 Then
            SMessage("Error") : Return
        End If

        cbpaymenttype.Text = DTCustType.Rows(0).Item("defpaymenttype").ToString
        tbcusttype.Text = DTCustType.Rows(0).Item("custtypename").ToString
        tbplafon.Text = DTCustType.Rows(0).Item("defplafon").ToString
        cbpricelist.Text = DTCustType.Rows(0).Item("defpricelistname").ToString

        SavedData(1) = VCustTypeID
        SavedData(2) = DTCustType.Rows(0).Item("custtypename").ToString
        SavedData(3) = DTCustType.Rows(0).Item("defpricelistname").ToString
        SavedData(4) = DTCustType.Rows(0).Item("defpaymenttype").ToString
        SavedData(5) = DTCustType.Rows(0).Item("defplafon").ToString

    End Sub

    Public Sub SetPriceListData(ByVal VPLID As String, ByVal VPLName As String)
        PLData(1) = VPLID
        PLData(2) = VPLName
    End Sub

    Private Sub lbclose_Click(sender As Object, e As EventArgs) Handles lbclose.Click
        Me.Close()
    End Sub

    Private Sub tbplafon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbplafon.KeyPress
        LockNumber(e)
    End Sub

    Private Sub cbpaymenttype_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbpaymenttype.KeyPress
        ' Marking every key handled blocks typing, so a payment type can only be picked from the
        ' list.
        e.Handled = True
    End Sub

    Private Sub FCustomerTypeEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Global_GetPriceList(cbpricelist, "T")
        For i As Integer = 0 To cbpricelist.Items.Count - 1
            Dim VR As DataRowView = cbpricelist.Items(i)
            ' Matching is by name; with no match nothing is selected and PLData stays empty unless
            ' the user picks an entry.
            If VR.Row.Item("plname").ToString = SavedData(3) Then
                cbpricelist.SelectedIndex = i
            End If
        Next
    End Sub

    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        ' A changed price list name asks for confirmation, and saving goes on only when ResConf is
        ' "1".
        If SavedData(3) <> cbpricelist.Text Then
            SDialog("Perubahan Pricelist tidak merubah data customer yang sudah tersimpan" & vbCrLf & "Lanjutkan")
            If ResConf <> "1" Then
                Exit Sub
            End If
        End If
        '============
        ReDim TempCol(6)
        TempCol(1) = "custtypeid" : TempCol(2) = "defpricelistid" : TempCol(3) = "defpricelistname" : TempCol(4) = "defpaymenttype" : TempCol(5) = "defplafon" : TempCol(6) = "createdname"

        ReDim TempVal(6)
        ' The ID comes from SavedData(1), and the plafon text goes through FNout with 0.
        TempVal(1) = SavedData(1) : TempVal(2) = PLData(1) : TempVal(3) = PLData(2) : TempVal(4) = cbpaymenttype.Text : TempVal(5) = FNout(tbplafon.Text, 0) : TempVal(6) = VUserName

        Dim VJsonString(1) As String, VParamSet(1, 2) As String
        VJsonString(1) = QInstJSON("", TempCol, TempVal, "", "") : VParamSet(1, 1) = "POST" : VParamSet(1, 2) = "ax_editcustomertype"

        QExecuteJSON(VJsonString, VParamSet, dtResultJson, "", "")

        If DValid = "" Then
            Close()
        End If

    End Sub

    Private Sub cbpricelist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbpricelist.SelectedIndexChanged
        ' An index of -1 means no item is selected, so there is no row to read.
        If cbpricelist.SelectedIndex < 0 Then Exit Sub
        Dim VR As DataRowView = cbpricelist.SelectedItem
        SetPriceListData(VR.Row.Item("plid").ToString, VR.Row.Item("plname").ToString)
    End Sub
End Class
