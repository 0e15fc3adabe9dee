''' <summary>
''' What the master data screens share: their grids' select and delete columns, a grid filled
''' from rows, the picked row of a box bound to rows, the check for a name already taken, the
''' soft delete and their writes (new SQL, values as parameters).
''' </summary>
Module MMasterData
    ''' <summary>Adds the image column ColSel (refresh_16) or ColDel (delete_16_gray).</summary>
    Public Sub AddImageColumn(ByVal DGV As DataGridView, ByVal VName As String)
        Dim Col As New DataGridViewImageColumn
        Col.Name = VName
        Col.HeaderText = If(VName = "ColSel", "SLCT", "DEL")
        Col.Image = If(VName = "ColSel", My.Resources.refresh_16, My.Resources.delete_16_gray)
        Col.ImageLayout = DataGridViewImageCellLayout.NotSet
        Col.Width = 40
        DGV.Columns.Add(Col)
    End Sub

    ''' <summary>One grid row per table row; each column takes the table column of its name.</summary>
    Public Sub FillGrid(ByVal DGV As DataGridView, ByVal dt As DataTable)
        DGV.Rows.Clear()
        For i = 0 To dt.Rows.Count - 1
            DGV.Rows.Add()
            For Each C As DataGridViewColumn In DGV.Columns
                If dt.Columns.Contains(C.Name) Then DGV.Rows(i).Cells(C.Name).Value = dt.Rows(i)(C.Name).ToString
            Next
        Next
    End Sub

    ''' <summary>A column of the picked row of a box bound to rows; "" when none is picked.</summary>
    Public Function PickedValue(ByVal cb As ComboBox, ByVal VCol As String) As String
        Dim VR As DataRowView = TryCast(cb.SelectedItem, DataRowView)
        If VR Is Nothing Then Return ""
        Return VR.Row(VCol).ToString
    End Function

    ''' <summary>Picks the row whose column holds the value; the first (blank) row when none does.</summary>
    Public Sub PickRow(ByVal cb As ComboBox, ByVal VCol As String, ByVal VValue As String)
        Dim Found As Integer = 0
        For i = 0 To cb.Items.Count - 1
            If CType(cb.Items(i), DataRowView).Row(VCol).ToString = VValue Then Found = i
        Next
        cb.SelectedIndex = Found
    End Sub

    ''' <summary>True when a live row other than VID (the id column's value) already holds the value.</summary>
    Public Function IsTaken(ByVal VTable As String, ByVal VCol As String, ByVal VValue As String, ByVal VIDCol As String, ByVal VID As String) As Boolean
        Return Val(MConnJSON.JsonSpecialScalarPrm("select count(*) from " & VTable & " where " & VCol & " = @v and " & VIDCol & " <> @id and status = ''", "v", VValue, "id", VID)) > 0
    End Function

    ''' <summary>Runs a write; the values (name, value, ...) are bound as @name.</summary>
    Public Sub RunSql(ByVal VSql As String, ByVal ParamArray NameValue() As String)
        MConnJSON.JsonSpecialPrm(VSql, New DataTable, NameValue)
    End Sub

    ''' <summary>Marks the row deleted (status 'D') as the given screens do.</summary>
    Public Sub SoftDelete(ByVal VTable As String, ByVal VIDCol As String, ByVal VID As String)
        RunSql("update " & VTable & " set status = 'D', lastmoddate = now(), lastmodname = @user where " & VIDCol & " = @id", "user", VUserName, "id", VID)
    End Sub
End Module
