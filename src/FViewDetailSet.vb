' Shows the detail lines of one product set in a grid where only the quantity column is editable.
' A caller invokes ViewDataFromMaster or ViewDataFromOrder with a set ID. Each of these first
' builds DGV2's columns through PreformatDGVB. It then runs a join of ax_productset with
' ax_productset_detail through JsonSpecial into a DataTable, keeping only detail rows with an
' empty status. The set name is taken from the first returned row, each returned row becomes one
' grid row, and an empty result shows an error message instead.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class FViewDetailSet
    ''' <summary>
    ''' Creates the four grid columns; type and product ID are hidden but still carried on each row
    ''' for later reading.
    ''' </summary>
    Sub PreformatDGVB()
        With DGV2
            .Columns.Add("typeb", "Typeb")
            .Columns.Add("prodidb", "ID")
            .Columns.Add("prodnameb", "Product")
            .Columns.Add("qtyb", "Qty")

            .Columns("typeb").Visible = False
            .Columns("prodidb").Visible = False

            .Columns("prodnameb").Width = 300
            .Columns("qtyb").Width = 60

            .Columns("qtyb").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For i = 0 To .Columns.Count - 1 Step 1
                .Columns(i).ReadOnly = True
            Next

            ' Re-opened after the loop, because the loop locks every column, this one included.
            .Columns("qtyb").ReadOnly = False

        End With

        DGVAutoSize(DGV2)
    End Sub

    Sub ViewDataFromMaster(ByVal VProdSetID As String)
        PreformatDGVB()

        Dim dtset As New DataTable

        JsonSpecial("select * from ax_productset a, ax_productset_detail b where (a.prodsetid = b.prodsetid) and (a.prodsetid = '" & SqlText(VProdSetID) & "') and (b.status = '')", dtset)


        If dtset.Rows.Count = 0 Then
            SMessage("Error")
        Else

            ' Every joined row shares the requested prodsetid, so row 0's prodsetname stands for
            ' the whole set.
            tbprodsetname.Text = dtset.Rows(0).Item("prodsetname").ToString

            ' Clearing first keeps grid row i aligned with DataTable row i as rows are appended.
            DGV2.Rows.Clear()
            For i = 0 To dtset.Rows.Count - 1 Step 1

                DGV2.Rows.Add()
                ' Each loaded row is tagged OLD; for example, three detail rows give grid rows 0
                ' to 2, all marked OLD.
                DGV2.Rows(i).Cells("typeb").Value = "OLD"
                DGV2.Rows(i).Cells("prodidb").Value = dtset.Rows(i).Item("prodid")
                DGV2.Rows(i).Cells("prodnameb").Value = dtset.Rows(i).Item("prodname")
                DGV2.Rows(i).Cells("qtyb").Value = dtset.Rows(i).Item("qty")

            Next
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as ViewDataFromMaster: it formats the grid, queries by the set ID,
    ''' and fills the name and rows.
    ''' </summary>
    Sub ViewDataFromOrder(ByVal VOrderID As String, ByVal VProdSetID As String)
        PreformatDGVB()

        Dim dtset As New DataTable
        JsonSpecial("select * from ax_productset a, ax_productset_detail b where (a.prodsetid = b.prodsetid) and (a.prodsetid = '" & SqlText(VProdSetID) & "') and (b.status = '')", dtset)

        If dtset.Rows.Count = 0 Then
            SMessage("Error")
        Else

            tbprodsetname.Text = dtset.Rows(0).Item("prodsetname").ToString

            DGV2.Rows.Clear()
            For i = 0 To dtset.Rows.Count - 1 Step 1

                DGV2.Rows.Add()
                DGV2.Rows(i).Cells("typeb").Value = "OLD"
                DGV2.Rows(i).Cells("prodidb").Value = dtset.Rows(i).Item("prodid")
                DGV2.Rows(i).Cells("prodnameb").Value = dtset.Rows(i).Item("prodname")
                DGV2.Rows(i).Cells("qtyb").Value = dtset.Rows(i).Item("qty")

            Next
        End If

    End Sub

    Private Sub lbclose_Click(sender As Object, e As EventArgs) Handles lbclose.Click
        Me.Close()
    End Sub

    Private Sub FViewDetailSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGVView(DGV2, DGV2, DGV2, DGV2)
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub DGV2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub
End Class
