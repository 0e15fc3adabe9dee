''' <summary>
''' Manages login accounts on a form: it lists users in the grid DGV1, lets an operator add, edit,
''' soft-delete and reset the password of a user, and maps a row of permission checkboxes to and
''' from a 151-character rights string. Clicking the select image in a grid row loads that user into
''' the form and stores the username in EditID, which the edit and reset-password paths then use as
''' their target. Add, edit, delete and reset build their SQL through MConnJSON from the shared
''' MVariable.TempCol, TempVal and TempWHR arrays, run it with JsonSpecial, and read
''' MVariable.DValid to decide between reloading the grid and showing an error. Each successful
''' write reloads the grid with the current search text and then clears the form, which also empties
''' EditID.
''' </summary>
Public Class FXUserManage

    ''' <summary>
    ''' Username of the row last picked through the select column; ClearData empties it, and BtnEdit
    ''' and BtnResetPWD refuse to run while it is empty or "0".
    ''' </summary>
    Private EditID As String


    ''' <summary>
    ''' Builds the grid columns and must run before GetUser, because GetUser writes cells by the
    ''' column names created here.
    ''' </summary>
    Sub PreformatDGVA()
        Dim ColSel = New DataGridViewImageColumn()
        Dim ColDel = New DataGridViewImageColumn()
        ColSel.HeaderText = "SLCT"
        ColSel.Name = "ColSel"
        ColSel.Image = My.Resources.refresh_16
        ColSel.ImageLayout = DataGridViewImageCellLayout.NotSet

        ColDel.HeaderText = "DEL"
        ColDel.Name = "ColDel"
        ColDel.Image = My.Resources.delete_16_gray
        ColDel.ImageLayout = DataGridViewImageCellLayout.NotSet

        DGV1.Columns.Add("id", "id")
        DGV1.Columns.Add("nama", "Username")
        DGV1.Columns.Add("realnama", "Nama")
        DGV1.Columns.Add("usertype", "Tipe Admin")
        DGV1.Columns.Add(ColSel)
        DGV1.Columns.Add(ColDel)

        ' The hidden id column holds the username too, so row actions read their key from here
        ' regardless of what is shown in the nama column.
        DGV1.Columns("id").Visible = False
        DGV1.Columns("nama").Width = 100
        DGV1.Columns("realnama").Width = 100
        DGV1.Columns("usertype").Width = 40
        DGV1.Columns("ColSel").Width = 40
        DGV1.Columns("ColDel").Width = 40
    End Sub

    ''' <summary>
    ''' Reloads the grid with users whose username contains the keyword and whose status is the
    ''' empty string, so rows soft-deleted to status 'D' drop out of the list.
    ''' </summary>
    Sub GetUser(ByVal vkeyword As String)
        Dim dt As New DataTable
        MConnJSON.JsonSpecial("select * from u_user where  (username like '%" & SqlText(vkeyword) & "%')  and (status = '')", dt)

        ' Clearing first makes each newly added row land at index i, which the cell writes below
        ' rely on.
        DGV1.Rows.Clear()

        For i = 0 To dt.Rows.Count - 1
            DGV1.Rows.Add()
            DGV1.Rows(i).Cells("id").Value = dt.Rows(i)("username")
            DGV1.Rows(i).Cells("nama").Value = dt.Rows(i)("username")
            DGV1.Rows(i).Cells("realnama").Value = dt.Rows(i)("userfirstname")
            DGV1.Rows(i).Cells("usertype").Value = dt.Rows(i)("usertype")
        Next
    End Sub

    ''' <summary>
    ''' Resets the entry fields, every permission checkbox and EditID, so BtnEdit and BtnResetPWD
    ''' report that no user is chosen until a row is selected again.
    ''' </summary>
    Public Sub ClearData()
        clrcb()
        EditID = ""
        tbnama.Text = ""
        tbpwd.Text = ""
        tbedit.Text = ""
        tbedit.Visible = False
        lbedit.Visible = False

    End Sub

    ''' <summary>
    ''' Encodes the checkboxes as a string of 151 digits, one per array index 0 to 150, with "1" at
    ''' each index assigned to a checked box and "0" elsewhere.
    ''' </summary>
    Function UserRightALL()
        ' The bound 150 gives 151 elements; indexes without a checkbox, such as 0, 5 to 10 or 109
        ' to 150, are never set and always encode as "0".
        Dim temp_arr_list(150) As String

        If cbcustomertype.Checked = True Then
            temp_arr_list(1) = "1"
        End If
        If cbcustomermaster.Checked = True Then
            temp_arr_list(2) = "1"
        End If
        If cbcustomerlinktopos.Checked = True Then
            temp_arr_list(3) = "1"
        End If
        If cbcustomereditcode.Checked = True Then
            temp_arr_list(4) = "1"
        End If
        If cbproductmaster.Checked = True Then
            temp_arr_list(11) = "1"
        End If
        If cbproductsetmaster.Checked = True Then
            temp_arr_list(12) = "1"
        End If
        If cbpricelistmaster.Checked = True Then
            temp_arr_list(21) = "1"
        End If
        If cbpricelistsetprice.Checked = True Then
            temp_arr_list(22) = "1"
        End If
        If cborderadd.Checked = True Then
            temp_arr_list(31) = "1"
        End If
        If cborderedit.Checked = True Then
            temp_arr_list(32) = "1"
        End If
        If cbordertakeorder.Checked = True Then
            temp_arr_list(33) = "1"
        End If
        If cbordersend.Checked = True Then
            temp_arr_list(34) = "1"
        End If
        If cborderapproval.Checked = True Then
            temp_arr_list(35) = "1"
        End If
        If cbordertakeordercancel.Checked = True Then
            temp_arr_list(36) = "1"
        End If
        If cbtransadd.Checked = True Then
            temp_arr_list(41) = "1"
        End If
        If cbtransreprint.Checked = True Then
            temp_arr_list(42) = "1"
        End If
        If cbtransaddmultiple.Checked = True Then
            temp_arr_list(43) = "1"
        End If
        If cbpaymentcheck.Checked = True Then
            temp_arr_list(51) = "1"
        End If
        If cbstockcheck.Checked = True Then
            temp_arr_list(61) = "1"
        End If
        If cbstockin.Checked = True Then
            temp_arr_list(62) = "1"
        End If
        If cbstockout.Checked = True Then
            temp_arr_list(63) = "1"
        End If
        If cbstockreprint.Checked = True Then
            temp_arr_list(64) = "1"
        End If
        If cbbpclaim.Checked = True Then
            temp_arr_list(71) = "1"
        End If
        If cbbpadjust.Checked = True Then
            temp_arr_list(72) = "1"
        End If
        If cbrepcustomer.Checked = True Then
            temp_arr_list(101) = "1"
        End If
        If cbreppricelist.Checked = True Then
            temp_arr_list(102) = "1"
        End If
        If cbreporder.Checked = True Then
            temp_arr_list(103) = "1"
        End If
        If cbreptransaksi.Checked = True Then
            temp_arr_list(104) = "1"
        End If
        If cbreppiutang.Checked = True Then
            temp_arr_list(105) = "1"
        End If
        If cbrepstock.Checked = True Then
            temp_arr_list(106) = "1"
        End If
        If cbrepbp.Checked = True Then
            temp_arr_list(107) = "1"
        End If
        If cbrepperformance.Checked = True Then
            temp_arr_list(108) = "1"
        End If

        Dim vTempStr As String


        vTempStr = ""
        ' Val turns an element that was never set into 0, so each position contributes exactly one
        ' character; for example, checking only cbcustomertype and cbproductmaster gives
        ' "0100000000010" followed by 138 zeros.
        For i = 0 To 150
            vTempStr = vTempStr & Val(temp_arr_list(i))
        Next i

        Return vTempStr
    End Function

    ''' <summary>
    ''' Decodes a rights string produced by UserRightALL; String indexing is zero-based, so
    ''' URight(11) reads the same position that temp_arr_list(11) wrote.
    ''' </summary>
    Public Sub RevRightAll(ByVal URight As String)
        clrcb()

        ' A string shorter than 109 characters throws IndexOutOfRangeException on a later check;
        ' DGV1_CellClick calls this inside a Try, so the boxes already set stay checked and the
        ' rest stay cleared.
        If URight(1) = "1" Then
            cbcustomertype.Checked = True
        End If
        If URight(2) = "1" Then
            cbcustomermaster.Checked = True
        End If
        If URight(3) = "1" Then
            cbcustomerlinktopos.Checked = True
        End If
        If URight(4) = "1" Then
            cbcustomereditcode.Checked = True
        End If
        If URight(11) = "1" Then
            cbproductmaster.Checked = True
        End If
        If URight(12) = "1" Then
            cbproductsetmaster.Checked = True
        End If
        If URight(21) = "1" Then
            cbpricelistmaster.Checked = True
        End If
        If URight(22) = "1" Then
            cbpricelistsetprice.Checked = True
        End If
        If URight(31) = "1" Then
            cborderadd.Checked = True
        End If
        If URight(32) = "1" Then
            cborderedit.Checked = True
        End If
        If URight(33) = "1" Then
            cbordertakeorder.Checked = True
        End If
        If URight(34) = "1" Then
            cbordersend.Checked = True
        End If
        If URight(35) = "1" Then
            cborderapproval.Checked = True
        End If
        If URight(36) = "1" Then
            cbordertakeordercancel.Checked = True
        End If
        If URight(41) = "1" Then
            cbtransadd.Checked = True
        End If
        If URight(42) = "1" Then
            cbtransreprint.Checked = True
        End If
        If URight(43) = "1" Then
            cbtransaddmultiple.Checked = True
        End If
        If URight(51) = "1" Then
            cbpaymentcheck.Checked = True
        End If
        If URight(61) = "1" Then
            cbstockcheck.Checked = True
        End If
        If URight(62) = "1" Then
            cbstockin.Checked = True
        End If
        If URight(63) = "1" Then
            cbstockout.Checked = True
        End If
        If URight(64) = "1" Then
            cbstockreprint.Checked = True
        End If
        If URight(71) = "1" Then
            cbbpclaim.Checked = True
        End If
        If URight(72) = "1" Then
            cbbpadjust.Checked = True
        End If
        If URight(101) = "1" Then
            cbrepcustomer.Checked = True
        End If
        If URight(102) = "1" Then
            cbreppricelist.Checked = True
        End If
        If URight(103) = "1" Then
            cbreporder.Checked = True
        End If
        If URight(104) = "1" Then
            cbreptransaksi.Checked = True
        End If
        If URight(105) = "1" Then
            cbreppiutang.Checked = True
        End If
        If URight(106) = "1" Then
            cbrepstock.Checked = True
        End If
        If URight(107) = "1" Then
            cbrepbp.Checked = True
        End If
        If URight(108) = "1" Then
            cbrepperformance.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every permission box; both ClearData and RevRightAll start with it, so only rights
    ''' present in the new string remain checked.
    ''' </summary>
    Sub clrcb()
        cbcustomertype.Checked = False
        cbcustomermaster.Checked = False
        cbcustomerlinktopos.Checked = False
        cbcustomereditcode.Checked = False
        cbproductmaster.Checked = False
        cbproductsetmaster.Checked = False
        cbpricelistmaster.Checked = False
        cbpricelistsetprice.Checked = False
        cborderadd.Checked = False
        cborderedit.Checked = False
        cbordertakeorder.Checked = False
        cbordersend.Checked = False
        cborderapproval.Checked = False
        cbordertakeordercancel.Checked = False
        cbtransadd.Checked = False
        cbtransreprint.Checked = False
        cbtransaddmultiple.Checked = False
        cbpaymentcheck.Checked = False
        cbstockcheck.Checked = False
        cbstockin.Checked = False
        cbstockout.Checked = False
        cbstockreprint.Checked = False
        cbbpclaim.Checked = False
        cbbpadjust.Checked = False
        cbrepcustomer.Checked = False
        cbreppricelist.Checked = False
        cbreporder.Checked = False
        cbreptransaksi.Checked = False
        cbreppiutang.Checked = False
        cbrepstock.Checked = False
        cbrepbp.Checked = False
        cbrepperformance.Checked = False
    End Sub

    ''' <summary>
    ''' Inserts a new user from the form fields after checking that no user with status '' already
    ''' has the same username.
    ''' </summary>
    Sub SaveJSONAdd()
        Dim ListSQL() As String

        Dim VNOW As String
        Dim VUserRight As String

        Dim vcek As String

        ' The count comes back as text, and Val turns it into a number for the duplicate test.
        vcek = MConnJSON.JsonSpecialScalar("select count(*) from u_user U where username = '" & SqlText(tbnama.Text) & "' and status = ''", False)
        If Val(vcek) > 0 Then
            MCommon.SMessage("user SUDAH TERDAFTAR")
            Exit Sub
        End If

        VNOW = MCommon.GetNow()
        VUserRight = UserRightALL()

        ' TempCol and TempVal are shared module arrays used from index 1; slot 0 stays unused, and
        ' each column name pairs with the value at the same index.
        ReDim MVariable.TempCol(10)
        ReDim MVariable.TempVal(10)

        MVariable.TempCol(1) = "username"
        MVariable.TempCol(2) = "userpwd"
        MVariable.TempCol(3) = "userfirstname"
        MVariable.TempCol(4) = "userright"
        MVariable.TempCol(5) = "usertype"
        MVariable.TempCol(6) = "status"
        MVariable.TempCol(7) = "createddate"
        MVariable.TempCol(8) = "createdname"
        MVariable.TempCol(9) = "lastmoddate"
        MVariable.TempCol(10) = "lastmodname"

        MVariable.TempVal(1) = MCommon.MQ(tbnama.Text)
        ' The password is stored as the output of enkripsi.hash rather than as the typed text.
        MVariable.TempVal(2) = enkripsi.hash(MCommon.MQ(tbpwd.Text))
        MVariable.TempVal(3) = MCommon.MQ(tbfirstname.Text)
        MVariable.TempVal(4) = VUserRight
        MVariable.TempVal(5) = cbcusttype.Text
        MVariable.TempVal(6) = ""
        MVariable.TempVal(7) = VNOW
        MVariable.TempVal(8) = MVariable.VUserName
        MVariable.TempVal(9) = VNOW
        MVariable.TempVal(10) = MVariable.VUserName

        ' ListSQL holds a single statement at index 1, and JsonSpecial runs it at once.
        ReDim ListSQL(1)
        ListSQL(1) = MConnJSON.QInstStr("u_user", MVariable.TempCol, MVariable.TempVal)

        MVariable.dt = New DataTable
        MConnJSON.JsonSpecial(ListSQL(1), MVariable.dt)

        ' MVariable.DValid, read right after JsonSpecial, chooses the branch: its empty-string
        ' case reloads the grid and clears the form, any other value shows the error message.
        If MVariable.DValid = "" Then
            GetUser(tbsearch.Text)
            ClearData()
        Else
            MCommon.SMessage("Error")
        End If
    End Sub

    ''' <summary>
    ''' Soft-deletes a user by setting status to 'D' instead of removing the row, which hides it
    ''' from GetUser and from the duplicate check in SaveJSONAdd.
    ''' </summary>
    Sub SaveJSONDel(ByVal VdelID As String)
        Dim ListSQL() As String

        Dim VNOW As String


        VNOW = MCommon.GetNow()


        ReDim MVariable.TempCol(3)

        ' QUpdtStr receives complete "column = value" fragments here, unlike QInstStr, which takes
        ' separate column and value arrays.
        MVariable.TempCol(1) = "status = 'D'"
        MVariable.TempCol(2) = "lastmoddate = '" & VNOW & "'"
        MVariable.TempCol(3) = "lastmodname = '" & MVariable.VUserName & "'"

        ReDim MVariable.TempWHR(1)
        ' The row is matched by username, the key that the hidden id column supplied.
        MVariable.TempWHR(1) = "username = '" & SqlText(VdelID) & "'"


        ReDim ListSQL(1)
        ListSQL(1) = MConnJSON.QUpdtStr("u_user", MVariable.TempCol, MVariable.TempWHR)

        MVariable.dt = New DataTable
        MConnJSON.JsonSpecial(ListSQL(1), MVariable.dt)

        If MVariable.DValid = "" Then
            GetUser(tbsearch.Text)
            ClearData()
        Else
            MCommon.SMessage("Error")
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the rights string and user type of the selected user; the username, name and
    ''' password are left unchanged.
    ''' </summary>
    Sub SaveJSONEdit(ByVal VEditID As String)
        Dim ListSQL() As String
        Dim VUserRight As String
        Dim VNOW As String

        VUserRight = UserRightALL()
        VNOW = MCommon.GetNow()

        ReDim MVariable.TempCol(4)

        MVariable.TempCol(1) = "userright = '" & VUserRight & "'"
        MVariable.TempCol(2) = "usertype = '" & cbcusttype.Text & "'"
        MVariable.TempCol(3) = "lastmoddate = '" & VNOW & "'"
        MVariable.TempCol(4) = "lastmodname = '" & MVariable.VUserName & "'"

        ReDim MVariable.TempWHR(1)
        ' The target row comes from the EditID field set by the grid selection.
        MVariable.TempWHR(1) = "username = '" & SqlText(EditID) & "'"

        ReDim ListSQL(1)
        ListSQL(1) = MConnJSON.QUpdtStr("u_user", MVariable.TempCol, MVariable.TempWHR)

        MVariable.dt = New DataTable
        MConnJSON.JsonSpecial(ListSQL(1), MVariable.dt)

        If MVariable.DValid = "" Then
            GetUser(tbsearch.Text)
            ClearData()
        Else
            MCommon.SMessage("Error")
        End If
    End Sub


    ''' <summary>
    ''' Sets the password of the selected user to the hash of the argument passed in; BtnResetPWD
    ''' passes EditID, the username, which matches the dialog text shown before the reset.
    ''' </summary>
    Sub SaveJSONResetPwd(ByVal VEditID As String)
        Dim ListSQL() As String
        Dim VNOW As String

        VNOW = MCommon.GetNow()

        ' Uses the same enkripsi.hash as SaveJSONAdd, so the user can log in with their username
        ' as the password afterwards.
        Dim hashpwd As String = enkripsi.hash(VEditID)

        ReDim MVariable.TempCol(3)

        MVariable.TempCol(1) = "userpwd = '" & hashpwd & "'"
        MVariable.TempCol(2) = "lastmoddate = '" & VNOW & "'"
        MVariable.TempCol(3) = "lastmodname = '" & MVariable.VUserName & "'"

        ReDim MVariable.TempWHR(1)
        MVariable.TempWHR(1) = "username = '" & SqlText(EditID) & "'"

        ReDim ListSQL(1)
        ListSQL(1) = MConnJSON.QUpdtStr("u_user", MVariable.TempCol, MVariable.TempWHR)

        MVariable.dt = New DataTable
        MConnJSON.JsonSpecial(ListSQL(1), MVariable.dt)

        If MVariable.DValid = "" Then
            GetUser(tbsearch.Text)
            ClearData()
        Else
            MCommon.SMessage("Error")
        End If
    End Sub

    ''' <summary>
    ''' Binds a ComboBox to the customer type names; a blank first entry is added unless NoBlankRow
    ''' is "T".
    ''' </summary>
    Sub GetCustomerType(ByVal cb As ComboBox, Optional ByVal NoBlankRow As String = "")
        Dim dt As New DataTable
        MConnJSON.JsonSpecial("select custtypename from ax_customertype where status = ''", dt)

        ' Any value other than "T" inserts the blank row at index 0, so the "F" passed from the
        ' Load handler still gets one.
        If Not NoBlankRow = "T" Then
            Dim newRow As DataRow = dt.NewRow()
            newRow("custtypename") = ""
            dt.Rows.InsertAt(newRow, 0)
        End If

        cb.DataSource = dt
        cb.DisplayMember = "custtypename"
    End Sub

    ''' <summary>
    ''' Setup order matters: the combo is filled, MView.DGVView is applied, columns are created, and
    ''' only then does GetUser fill the rows.
    ''' </summary>
    Private Sub FXUserManage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetCustomerType(cbcusttype, "F")

        MView.DGVView(DGV1, DGV1, DGV1, DGV1)
        PreformatDGVA()

        Me.WindowState = FormWindowState.Maximized

        tbnama.Focus()
        EditID = ""

        GetUser(tbsearch.Text)
    End Sub

    ''' <summary>
    ''' Requires a username and a password before calling SaveJSONAdd; Trim removes only spaces, so
    ''' text of spaces alone is treated as empty.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnAdd.Click
        If tbnama.Text.Trim(" "c) = "" Then
            MCommon.SMessage("Isi UserName")
            tbnama.Focus()
        ElseIf tbpwd.Text.Trim(" "c) = "" Then
            MCommon.SMessage("Isi Password")
            tbpwd.Focus()
        Else
            SaveJSONAdd()
        End If
    End Sub

    ''' <summary>
    ''' Guards the edit path so SaveJSONEdit never runs without a selected user.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        If EditID = "0" Or EditID = "" Then
            MCommon.SMessage("User Belum Dipilih")
            Exit Sub
        End If

        SaveJSONEdit(EditID)
    End Sub

    ''' <summary>
    ''' Handles both image columns: the select column loads a user for editing, and the delete
    ''' column asks for confirmation and soft-deletes.
    ''' </summary>
    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        Dim dt As DataTable

        ' A click on the column header gives RowIndex -1 and is ignored.
        If e.RowIndex = -1 Then Exit Sub

        ' The column is taken from CurrentCell, which by the time CellClick fires is the clicked
        ' cell.
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColSel" Then
            BtnEdit.Visible = True
            BtnResetPWD.Visible = True

            ' Storing the username here is what enables the edit and reset paths, and selecting a
            ' row also shows their buttons.
            EditID = DGV1.CurrentRow.Cells("id").Value.ToString

            dt = New DataTable

            MConnJSON.JsonSpecial("select * from u_user  where username = '" & SqlText(EditID) & "'", dt)

            If dt.Rows.Count = 1 Then
                lbedit.Visible = True
                tbedit.Visible = True
                tbedit.Text = dt.Rows(0)("username")

                cbcusttype.Text = dt.Rows(0)("usertype")

                ' Any failure while reading or decoding the rights, such as a short string, is
                ' swallowed, so the form still shows the user with whatever boxes were set before
                ' the failure.
                Try
                    Dim vUserRight As String
                    clrcb()

                    vUserRight = dt.Rows(0)("userright")

                    If MCommon.ES(vUserRight) <> "" Then
                        RevRightAll(vUserRight)
                    End If
                Catch ex As Exception
                End Try
            End If
        End If

        ' Deleting does not touch EditID; the key comes straight from the clicked row.
        If DGV1.Columns(DGV1.CurrentCell.ColumnIndex).Name = "ColDel" Then
            Dim VdelID As String
            VdelID = DGV1.CurrentRow.Cells("id").Value.ToString
            ' SDialog records the answer in MVariable.ResConf, and only "1" goes on to delete.
            MCommon.SDialog("Hapus User?")

            If MVariable.ResConf = "1" Then
                SaveJSONDel(VdelID)
            Else
                Exit Sub
            End If

        End If

    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Resets the password only after a user is selected and the operator confirms with ResConf
    ''' "1".
    ''' </summary>
    Private Sub BtnResetPWD_Click(sender As Object, e As EventArgs) Handles BtnResetPWD.Click
        If EditID = "0" Or EditID = "" Then
            MCommon.SMessage("User Belum Dipilih")
            Exit Sub
        End If

        MCommon.SDialog("Reset Pwd?" & vbCrLf & "Password baru = username")
        If MVariable.ResConf <> "1" Then Exit Sub

        SaveJSONResetPwd(EditID)
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        GetUser(tbsearch.Text)
    End Sub

    ''' <summary>
    ''' Pressing Enter (character 13) in the search box runs the same search as the button.
    ''' </summary>
    Private Sub tbsearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbsearch.KeyPress
        If e.KeyChar = Chr(13) Then
            btnSearch.PerformClick()
        End If
    End Sub

End Class
