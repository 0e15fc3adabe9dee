' Runs the main office window: a permission-driven menu tree opens screens as tabs in a page view,
' while a background worker keeps a connection label up to date. Load builds the tree from the
' rights string, adds the fixed INFORMASI tab, starts the connectivity worker, applies colours for
' the program type and then loads global settings and data. Clicking a tree node passes the node's
' Name and Tag to CreatedForm. CreatedForm either embeds the matching form in a new tab named with
' that key, or selects an existing tab whose title equals the Tag. Closing a tab sends its Name to
' CloseForm to close the matching form, and the INFORMASI tab is put back whenever it is removed.
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Newtonsoft.Json
Public Class FXMainoffice
    ''' <summary>
    ''' Runs on BW1's worker thread and never returns, so once started the worker stays busy for the
    ''' life of the process; that is why Load checks IsBusy before starting it. Each round reports
    ''' "Internet Online" only when a network is present and the ping to My.Settings.PingHost
    ''' answers. Every other outcome reports "Internet Offline", including an exception from the
    ''' network calls.
    ''' </summary>
    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        While 1 = 1
            Try
                ' IsAvailable only says that some network interface is up, so the ping below is
                ' what confirms the host can be reached.
                If My.Computer.Network.IsAvailable Then
                    If My.Computer.Network.Ping(My.Settings.PingHost) Then
                        SetLabelText(lbkoneksi, "Internet Online")
                    Else
                        SetLabelText(lbkoneksi, "Internet Offline")
                    End If
                Else
                    SetLabelText(lbkoneksi, "Internet Offline")
                End If
            Catch ex As Exception
                SetLabelText(lbkoneksi, "Internet Offline")
            End Try
        End While
    End Sub

    Private Sub lbserver_TextChanged(sender As Object, e As EventArgs) Handles lbserver.TextChanged
        Select Case lbserver.Text.ToLower
            Case "server online"
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Delegate with the same signature as SetLabelText, so the method can be handed to
    ''' Control.Invoke.
    ''' </summary>
    Delegate Sub SetLabelTextInvoker(ByVal label As Label, ByVal Text As String)
    ''' <summary>
    ''' Can be called from the worker thread. When the label belongs to another thread, the method
    ''' re-enters itself through Invoke on the UI thread, where InvokeRequired is False and Text is
    ''' set directly. Invoke blocks the caller until the UI thread has run the update, so BW1 waits
    ''' for each label change before pinging again.
    ''' </summary>
    Public Sub SetLabelText(ByVal Label As Label, ByVal Text As String)
        If Label.InvokeRequired Then
            Dim d As New SetLabelTextInvoker(AddressOf SetLabelText)
            ' Setting Text straight from a worker thread raises InvalidOperationException when
            ' Windows Forms cross-thread checking is on, which is the default under the debugger.
            Label.Invoke(d, New Object() {Label, Text})
        Else
            Label.Text = Text

        End If

    End Sub
    Private Sub lbkoneksi_TextChanged(sender As Object, e As EventArgs) Handles lbkoneksi.TextChanged
        Select Case lbkoneksi.Text.ToLower
            Case "internet online"
            Case Else

        End Select
    End Sub
  
 
    ''' <summary>
    ''' Picks the colours of the title bar, logo, user label and menu, and the title text, from
    ''' VarProgramType. Only "SCP" and "SMI" are handled; any other value leaves the designer
    ''' settings as they are. Load calls this after the tree and page view are built.
    ''' </summary>
    Sub ChangeColorFxMainOffice()
        '************ Change Color ******************
        If VarProgramType = "SCP" Then
            RadTitleBar1.BackColor = Color.DarkOrange
            PBLogo.BackColor = Color.Orange
            lbuser.BackColor = Color.Orange
            MenuStrip1.BackColor = Color.Orange
            RadTitleBar1.Text = "SCP - WH"
        End If
        If VarProgramType = "SMI" Then
            RadTitleBar1.BackColor = Color.FromArgb(234, 32, 40)
            PBLogo.BackColor = Color.FromArgb(234, 65, 65)
            lbuser.BackColor = Color.FromArgb(234, 65, 65)
            MenuStrip1.BackColor = Color.FromArgb(234, 65, 65)
            RadTitleBar1.Text = "SMI - WH"
        End If
    End Sub
    ''' <summary>
    ''' Builds the menu tree from MVariable.VRight, a string of "0"/"1" flags read by zero-based
    ''' character position. Groups use fixed ranges: 1-4 customer, 11-12 product, 21-22 price list,
    ''' 31-36 order, 41-43 transaction, 51 payment, 61-64 stock, 71-72 budget, 101-108 report. Index
    ''' 0 is never read. The range loops always read up to index 108, so VRight needs at least 109
    ''' characters, or the String indexer throws IndexOutOfRangeException.
    ''' </summary>
    Sub CreatedTreeView()

        ' The tree element's background and all four borders share MainColor.
        RTV1.TreeViewElement.BackColor = MainColor
        RTV1.TreeViewElement.BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.FourBorders
        RTV1.TreeViewElement.BorderDrawMode = CType(10, Telerik.WinControls.BorderDrawModes)
        RTV1.TreeViewElement.BorderTopColor = MainColor
        RTV1.TreeViewElement.BorderRightColor = MainColor
        RTV1.TreeViewElement.BorderLeftColor = MainColor
        RTV1.TreeViewElement.BorderBottomColor = MainColor
        RTV1.TreeViewElement.BorderWidth = 50
        RTV1.TreeViewElement.Padding = New Padding(10, 0, 10, 0)

        '***** Change space between nodes in radTreeView1 *****
        RTV1.TreeViewElement.NodeSpacing = 1

        ' Each constructor string is spelled the same as a case in CreatedForm and CloseForm. The
        ' click handler passes the node's Name to CreatedForm, so renaming a key needs the same
        ' change in both Select Case blocks.
        Dim NParentCustomer As New Telerik.WinControls.UI.RadTreeNode("NCustomer")
        Dim NCustomerType As New Telerik.WinControls.UI.RadTreeNode("NCustomerType")
        Dim NCustomerMaster As New Telerik.WinControls.UI.RadTreeNode("NCustomerMaster")
        Dim NCustomerAuthCode As New Telerik.WinControls.UI.RadTreeNode("NCustomerAuthCode")
        Dim NCustomerEditCustCode As New Telerik.WinControls.UI.RadTreeNode("NCustomerEditCustCode")

        Dim NParentProduct As New Telerik.WinControls.UI.RadTreeNode("NProduct")
        Dim NProductMaster As New Telerik.WinControls.UI.RadTreeNode("NProductMaster")
        Dim NProductSetMaster As New Telerik.WinControls.UI.RadTreeNode("NProductSetMaster")

        Dim NParentPriceList As New Telerik.WinControls.UI.RadTreeNode("NPriceList")
        Dim NPriceListMaster As New Telerik.WinControls.UI.RadTreeNode("NPriceListMaster")
        Dim NPriceListSetPrice As New Telerik.WinControls.UI.RadTreeNode("NPriceListSetPrice")

        Dim NParentOrder As New Telerik.WinControls.UI.RadTreeNode("NOrder")
        Dim NOrderAdd As New Telerik.WinControls.UI.RadTreeNode("NOrderAdd")
        Dim NOrderEdit As New Telerik.WinControls.UI.RadTreeNode("NOrderEdit")
        Dim NOrderTakeOrder As New Telerik.WinControls.UI.RadTreeNode("NOrderTakeOrder")
        Dim NOrderTakeOrderCancellation As New Telerik.WinControls.UI.RadTreeNode("NOrderTakeOrderCancellation")
        Dim NOrderSendOrder As New Telerik.WinControls.UI.RadTreeNode("NOrderSendOrder")
        Dim NOrderApproveOrder As New Telerik.WinControls.UI.RadTreeNode("NOrderApproveOrder")

        Dim NParentTransaction As New Telerik.WinControls.UI.RadTreeNode("NTransaction")
        Dim NTransactionAdd As New Telerik.WinControls.UI.RadTreeNode("NTransactionAdd")
        Dim NTransactionAddMultiple As New Telerik.WinControls.UI.RadTreeNode("NTransactionAddMultiple")
        Dim NTransactionReprint As New Telerik.WinControls.UI.RadTreeNode("NTransactionReprint")

        Dim NParentPayment As New Telerik.WinControls.UI.RadTreeNode("NPayment")
        Dim NPaymentCheck As New Telerik.WinControls.UI.RadTreeNode("NPaymentCheck")

        Dim NParentStock As New Telerik.WinControls.UI.RadTreeNode("NStock")
        Dim NStockCheck As New Telerik.WinControls.UI.RadTreeNode("NStockCheck")
        Dim NStockIN As New Telerik.WinControls.UI.RadTreeNode("NStockIN")
        Dim NStockOUT As New Telerik.WinControls.UI.RadTreeNode("NStockOUT")
        Dim NStockCutOff As New Telerik.WinControls.UI.RadTreeNode("NStockCutOff")
        Dim NStockReprint As New Telerik.WinControls.UI.RadTreeNode("NStockReprint")

        Dim NParentBudgetPromosi As New Telerik.WinControls.UI.RadTreeNode("NBP")
        Dim NBudgetPromosi As New Telerik.WinControls.UI.RadTreeNode("NBPManage")

        Dim NParentReport As New Telerik.WinControls.UI.RadTreeNode("NReport")
        Dim NReportCustomer As New Telerik.WinControls.UI.RadTreeNode("NReportCustomer")
        Dim NReportPriceList As New Telerik.WinControls.UI.RadTreeNode("NReportPriceList")
        Dim NReportOrder As New Telerik.WinControls.UI.RadTreeNode("NReportOrder")
        Dim NReportTransaction As New Telerik.WinControls.UI.RadTreeNode("NReportTransaction")
        Dim NReportPiutang As New Telerik.WinControls.UI.RadTreeNode("NReportPiutang")
        Dim NReportStock As New Telerik.WinControls.UI.RadTreeNode("NReportStock")
        Dim NReportBudgetPromosi As New Telerik.WinControls.UI.RadTreeNode("NReportBudgetPromosi")
        Dim NReportPerformance As New Telerik.WinControls.UI.RadTreeNode("NReportPerformance")

        ' Text is what the user sees. Tag becomes the tab title in CreatedForm, and it is also how
        ' an already open tab is found again. Parents get Tag "N/A", which CreatedForm treats as
        ' "open nothing".
        NParentCustomer.Text = "CUSTOMER"
        NCustomerType.Text = "TIPE"
        NCustomerMaster.Text = "CUSTOMER"
        NCustomerAuthCode.Text = "LINK ke POS"
        NCustomerEditCustCode.Text = "EDIT KODE"
        NParentCustomer.Tag = "N/A"
        NCustomerType.Tag = "CUSTOMER - TIPE"
        NCustomerMaster.Tag = "CUSTOMER - MASTER"
        NCustomerAuthCode.Tag = "CUSTOMER - LINK ke POS"
        NCustomerEditCustCode.Tag = "CUSTOMER - EDIT KODE"

        NParentProduct.Text = "PRODUCT"
        NProductMaster.Text = "PRODUCT"
        NProductSetMaster.Text = "PRODUCT SET"
        NParentProduct.Tag = "N/A"
        NProductMaster.Tag = "PRODUCT MASTER"
        NProductSetMaster.Tag = "PRODUCT SET MASTER"

        NParentPriceList.Text = "PRICELIST"
        NPriceListMaster.Text = "PRICELIST MASTER"
        NPriceListSetPrice.Text = "SET HARGA"
        NParentPriceList.Tag = "N/A"
        NPriceListMaster.Tag = "PRICELIST - MASTER"
        NPriceListSetPrice.Tag = "PRICELIST - SET HARGA"

        NParentOrder.Text = "ORDER"
        NOrderAdd.Text = "TAMBAH ORDER"
        NOrderEdit.Text = "EDIT ORDER"
        NOrderTakeOrder.Text = "TERIMA ORDER"
        ' vbCrLf puts the node caption on two lines.
        NOrderTakeOrderCancellation.Text = "TERIMA ORDER" & vbCrLf & "(CANCEL)"
        NOrderSendOrder.Text = "KIRIM ORDER"
        NOrderApproveOrder.Text = "APPROVAL ORDER"

        NParentOrder.Tag = "N/A"
        NOrderAdd.Tag = "ORDER - TAMBAH"
        NOrderEdit.Tag = "ORDER - EDIT"
        NOrderTakeOrder.Tag = "ORDER - TERIMA"
        NOrderTakeOrderCancellation.Tag = "ORDER - PEMBATALAN TERIMA ORDER"
        NOrderSendOrder.Tag = "ORDER - KIRIM"
        NOrderApproveOrder.Tag = "ORDER - APPROVAL"

        NParentTransaction.Text = "TRANSAKSI"
        NTransactionAdd.Text = "TAMBAH TRANSAKSI"
        NTransactionAddMultiple.Text = "TAMBAH TRANSAKSI" & vbCrLf & "(MULTIPLE)"
        NTransactionReprint.Text = "REPRINT INVOICE"
        NParentTransaction.Tag = "N/A"
        NTransactionAdd.Tag = "TRANSAKSI - TAMBAH"
        NTransactionAddMultiple.Tag = "TRANSAKSI - TAMBAH (MULTIPLE)"
        NTransactionReprint.Tag = "REPRINT INVOICE"

        NParentPayment.Text = "PAYMENT"
        NPaymentCheck.Text = "CEK PAYMENT"
        NParentPayment.Tag = "N/A"
        NPaymentCheck.Tag = "PAYMENT - CEK"

        NParentStock.Text = "STOCK"
        NStockCheck.Text = "CHECK"
        NStockIN.Text = "IN"
        NStockOUT.Text = "OUT"
        NStockCutOff.Text = "CUT OFF"
        NStockReprint.Text = "REPRINT"
        NParentStock.Tag = "N/A"
        NStockCheck.Tag = "CHECK"
        NStockIN.Tag = "STOCK - IN"
        NStockOUT.Tag = "STOCK - OUT"
        NStockCutOff.Tag = "STOCK - CUT OFF"
        NStockReprint.Tag = "STOCK - REPRINT"

        NParentBudgetPromosi.Text = "BUDGET PROMOSI"
        NBudgetPromosi.Text = "BUDGET PROMOSI"
        NParentBudgetPromosi.Tag = "N/A"
        NBudgetPromosi.Tag = "BUDGET PROMOSI"

        NParentReport.Text = "REPORT"
        NReportCustomer.Text = "Rep. CUSTOMER"
        NReportPriceList.Text = "Rep. PRICELIST"
        NReportOrder.Text = "Rep. ORDER"
        NReportTransaction.Text = "Rep. TRANSAKSI"
        NReportPiutang.Text = "Rep. PIUTANG"
        NReportStock.Text = "Rep. STOCK"
        NReportBudgetPromosi.Text = "Rep. BP"
        NReportPerformance.Text = "Rep. PERFORMANCE"
        NParentReport.Tag = "N/A"
        NReportCustomer.Tag = "REPORT CUSTOMER"
        NReportPriceList.Tag = "REPORT. PRICELIST"
        NReportOrder.Tag = "REPORT ORDER"
        NReportTransaction.Tag = "REPORT TRANSAKSI"
        NReportPiutang.Tag = "REPORT PIUTANG"
        NReportStock.Tag = "Rep. STOCK"
        NReportBudgetPromosi.Tag = "Rep. BP"
        NReportPerformance.Tag = "Rep. PERFORMANCE"

        ' VCheck records whether any flag in the current group is "1". It is reset to False before
        ' each group, so one group's result never carries into the next.
        Dim VCheck As Boolean
        Dim VRight As String = MVariable.VRight

        ' Example: if VRight has "1" only at index 2, the loop sets VCheck, the CUSTOMER header is
        ' added, and of its four children only NCustomerMaster is attached. If indices 1 to 4 are
        ' all "0", nothing from this group appears.
        VCheck = False
        For Vi = 1 To 4
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        ' The empty Then branch means a header is added only when at least one of its children
        ' will follow, so no empty group shows in the tree.
        If VCheck = False Then
        Else
            RTV1.Nodes.Add(NParentCustomer)
            If VRight(1) = "1" Then
                NParentCustomer.Nodes.Add(NCustomerType)
            End If
            If VRight(2) = "1" Then
                NParentCustomer.Nodes.Add(NCustomerMaster)
            End If
            If VRight(3) = "1" Then
                NParentCustomer.Nodes.Add(NCustomerAuthCode)
            End If
            If VRight(4) = "1" Then
                NParentCustomer.Nodes.Add(NCustomerEditCustCode)
            End If
        End If


        VCheck = False
        For Vi = 11 To 12
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else

            RTV1.Nodes.Add(NParentProduct)
            If VRight(11) = "1" Then
                NParentProduct.Nodes.Add(NProductMaster)
            End If
            If VRight(12) = "1" Then
                NParentProduct.Nodes.Add(NProductSetMaster)
            End If
        End If


        VCheck = False
        For Vi = 21 To 22
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else

            RTV1.Nodes.Add(NParentPriceList)
            If VRight(21) = "1" Then
                NParentPriceList.Nodes.Add(NPriceListMaster)
            End If
            If VRight(22) = "1" Then
                NParentPriceList.Nodes.Add(NPriceListSetPrice)
            End If
        End If

        VCheck = False
        For Vi = 31 To 36
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else
            ' Children appear in the order of these Add calls, not in flag order. Index 36
            ' (take-order cancellation) is added right after 33, so it shows before send (34) and
            ' approve (35).
            RTV1.Nodes.Add(NParentOrder)
            If VRight(31) = "1" Then
                NParentOrder.Nodes.Add(NOrderAdd)
            End If
            If VRight(32) = "1" Then
                NParentOrder.Nodes.Add(NOrderEdit)
            End If
            If VRight(33) = "1" Then
                NParentOrder.Nodes.Add(NOrderTakeOrder)
            End If
            If VRight(36) = "1" Then
                NParentOrder.Nodes.Add(NOrderTakeOrderCancellation)
            End If

            If VRight(34) = "1" Then
                NParentOrder.Nodes.Add(NOrderSendOrder)
            End If
            If VRight(35) = "1" Then
                NParentOrder.Nodes.Add(NOrderApproveOrder)
            End If


        End If

        VCheck = False
        For Vi = 41 To 43
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else

            ' Reprint (flag 42) is added before the multiple transaction entry (flag 43), so the
            ' displayed order differs from the flag order here as well.
            RTV1.Nodes.Add(NParentTransaction)
            If VRight(41) = "1" Then
                NParentTransaction.Nodes.Add(NTransactionAdd)
            End If
            If VRight(42) = "1" Then
                NParentTransaction.Nodes.Add(NTransactionReprint)
            End If
            If VRight(43) = "1" Then
                NParentTransaction.Nodes.Add(NTransactionAddMultiple)
            End If
        End If

        VCheck = False
        ' A one-element range, kept in the same shape as the other groups.
        For Vi = 51 To 51
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else

            RTV1.Nodes.Add(NParentPayment)
            If VRight(51) = "1" Then
                NParentPayment.Nodes.Add(NPaymentCheck)
            End If
        End If

        VCheck = False
        For Vi = 61 To 64
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else
            ' Flag 64 adds the REPRINT node.
            RTV1.Nodes.Add(NParentStock)
            If VRight(61) = "1" Then
                NParentStock.Nodes.Add(NStockCheck)
            End If
            If VRight(62) = "1" Then
                NParentStock.Nodes.Add(NStockIN)
            End If
            If VRight(63) = "1" Then
                NParentStock.Nodes.Add(NStockOUT)
            End If
            If VRight(64) = "1" Then
                NParentStock.Nodes.Add(NStockReprint)
            End If
        End If

        VCheck = False
        ' Either budget flag, 71 (claim) or 72 (adjust), shows the header.
        For Vi = 71 To 72
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else
            ' Both budget flags lead to the same single child, so the inner test matches VCheck
            ' and the child is always added together with the header.
            RTV1.Nodes.Add(NParentBudgetPromosi)
            If VRight(71) = "1" Or VRight(72) = "1" Then
                NParentBudgetPromosi.Nodes.Add(NBudgetPromosi)
            End If

        End If

        VCheck = False
        ' Any report flag from 101 to 108 shows the header.
        For Vi = 101 To 108
            If VRight(Vi) = "1" Then
                VCheck = True
            End If
        Next
        If VCheck = False Then
        Else

            RTV1.Nodes.Add(NParentReport)
            If VRight(101) = "1" Then
                NParentReport.Nodes.Add(NReportCustomer)
            End If
            If VRight(102) = "1" Then
                NParentReport.Nodes.Add(NReportPriceList)
            End If
            If VRight(103) = "1" Then
                NParentReport.Nodes.Add(NReportOrder)
            End If
            If VRight(104) = "1" Then
                NParentReport.Nodes.Add(NReportTransaction)
            End If
            If VRight(105) = "1" Then
                NParentReport.Nodes.Add(NReportPiutang)
            End If
            If VRight(106) = "1" Then
                NParentReport.Nodes.Add(NReportStock)
            End If
            If VRight(107) = "1" Then
                NParentReport.Nodes.Add(NReportBudgetPromosi)
            End If
            If VRight(108) = "1" Then
                NParentReport.Nodes.Add(NReportPerformance)
            End If
        End If
        ' VCount is the index of N1 within RTV1.Nodes, so RTV1.Nodes(VCount) is the same node as
        ' N1 and the inner loop walks its children. Only the two levels built above are styled:
        ' headers get 9-point bold and children 8-point bold, all 30 high, white with black text.
        Dim VCount As Integer = 0
        For Each N1 As RadTreeNode In RTV1.Nodes
            N1.BackColor = Color.White

            N1.BackColor2 = Color.White
            N1.ForeColor = Color.Black
            N1.ItemHeight = 30
            N1.Font = New Font("Segoe UI", 9, FontStyle.Bold)
            For Each N2 As RadTreeNode In RTV1.Nodes(VCount).Nodes
                N2.BackColor = Color.White
                N2.BackColor2 = Color.White
                N2.ForeColor = Color.Black
                N2.ItemHeight = 30
                N2.Font = New Font("Segoe UI", 8, FontStyle.Bold)
            
            Next
            VCount = VCount + 1
        Next
 
    End Sub
    ''' <summary>
    ''' Opens or focuses the screen for a tree node. PrmForm is the node key that picks a form and
    ''' becomes the new tab's Name; PrmTag is the tab title. Form starts as the project's default
    ''' instance of the chosen form class, and NewForm is the fallback used further down. A key with
    ''' no case leaves both as the plain new Form objects created above.
    ''' </summary>
    Sub CreatedForm(ByVal PrmForm As String, ByVal PrmTag As String)
        Dim Form As New Form
        Dim NewForm As New Form
        Dim VCheckAvailable As Boolean
        Select Case PrmForm
            Case "NCustomerType"
                Form = FCustomerType
                NewForm = New FCustomerType
            Case "NCustomerMaster"
                Form = FCustomerMaster
                NewForm = New FCustomerMaster
            Case "NCustomerAuthCode"
                Form = FCustomerAuthCode
                NewForm = New FCustomerAuthCode
            ' Maps to the same form as NCustomerAuthCode.
            Case "NMasterCustomerAuthCode"
                Form = FCustomerAuthCode
                NewForm = New FCustomerAuthCode
            Case "NCustomerEditCustCode"
                Form = FCustomerEditCustCode
                NewForm = New FCustomerEditCustCode
            Case "NProductMaster"
                Form = FProductMaster
                NewForm = New FProductMaster
            Case "NProductSetMaster"
                Form = FProductSetMaster
                NewForm = New FProductSetMaster

            Case "NPriceListMaster"
                Form = FPriceListMaster
                NewForm = New FPriceListMaster
            Case "NPriceListSetPrice"
                Form = FPricelistSetPrice
                NewForm = New FPricelistSetPrice


            Case "NOrderAdd"
                Form = FOrderAdd
                NewForm = New FOrderAdd
            Case "NOrderEdit"
                Form = FOrderEdit
                NewForm = New FOrderEdit
            Case "NOrderTakeOrder"
                Form = FOrderTakeOrder
                NewForm = New FOrderTakeOrder
            Case "NOrderTakeOrderCancellation"
                Form = FOrderTakeOrderCancellation
                NewForm = New FOrderTakeOrderCancellation
            Case "NOrderSendOrder"
                Form = FOrderSendOrder
                NewForm = New FOrderSendOrder
            Case "NOrderApproveOrder"
                Form = FOrderApproveOrder
                NewForm = New FOrderApproveOrder

            Case "NTransactionAdd"
                Form = FTransactionAdd
                NewForm = New FTransactionAdd
            Case "NTransactionAddMultiple"
                Form = FTransactionAddMultiple
                NewForm = New FTransactionAddMultiple
            Case "NTransactionReprint"
                Form = FTransactionReprint
                NewForm = New FTransactionReprint
            Case "NPaymentCheck"
                Form = FPaymentTransCheck
                NewForm = New FPaymentTransCheck


            Case "NStockCheck"
                Form = FStockCheck
                NewForm = New FStockCheck
            Case "NStockIN"
                Form = FStockIN
                NewForm = New FStockIN
            Case "NStockOUT"
                Form = FStockOUT
                NewForm = New FStockOUT
            Case "NStockReprint"
                Form = FStockInOutReprint
                NewForm = New FStockInOutReprint
            Case "NBPManage"
                Form = FPromotionalBudget
                NewForm = New FPromotionalBudget
            Case "NReportCustomer"
                Form = FReportCustomer
                NewForm = FReportCustomer
            Case "NReportPriceList"
                Form = FReportPricelist
                NewForm = FReportPricelist
            Case "NReportOrder"
                Form = FReportOrder
                NewForm = FReportOrder
            Case "NReportTransaction"
                Form = FReportTrans
                NewForm = FReportTrans
            Case "NReportPiutang"
                Form = FReportPiutang
                NewForm = FReportPiutang
            Case "NReportStock"
                Form = FReportStock
                NewForm = FReportStock
            Case "NReportBudgetPromosi"
                Form = FReportBudgetPromosi
                NewForm = FReportBudgetPromosi
            Case "NReportPerformance"
                Form = FReportPerformance
                NewForm = FReportPerformance
        End Select
        ' Group headers carry "N/A", so clicking them opens nothing.
        If PrmTag = "N/A" Then
        Else
            ' IsHandleCreated is True once the default instance has been shown, so the open tabs
            ' are searched for one titled PrmTag. Example: the first click on CUSTOMER - MASTER
            ' embeds FCustomerMaster in a new tab. A second click finds that tab, selects it and
            ' adds nothing.
            If Form.IsHandleCreated Then
                VCheckAvailable = False
                ' The loop does not stop at a match, so if several tabs share the title, the last
                ' one ends up selected.
                For Vi = 0 To PVMain.Pages.Count - 1
                    If PVMain.Pages(Vi).Text = PrmTag Then
                        PVMain.SelectedPage = PVMain.Pages(Vi)
                        VCheckAvailable = True
                    End If
                Next
                ' No tab matches although the default instance already has a handle, so the form
                ' in NewForm is embedded instead of moving the existing one.
                If VCheckAvailable = False Then
                    Form = NewForm
                Else
                    ' Jumps past the page creation to the label at the end of the Else block,
                    ' leaving the selected existing tab in front.
                    GoTo PassCreateForm
                End If

            End If
            ' The page is created and added first, so the panel and form placed below live inside
            ' this tab.
            Dim myPage As New Telerik.WinControls.UI.RadPageViewPage()

            myPage.Text = PrmTag
            PVMain.Pages.Add(myPage)
            myPage.Item.ButtonsPanel.CloseButton.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Dim PBase As New Panel
            PBase.BackColor = SubColorLight
            PBase.Dock = DockStyle.Fill
            myPage.Controls.Add(PBase)
            ' A form must stop being top-level before it can be parented to a control; adding a
            ' top-level form to a Controls collection throws ArgumentException. Normal window
            ' state with Fill docking lets the form resize with the tab.
            Form.TopLevel = False
            Form.Parent = PBase
            Form.WindowState = FormWindowState.Normal
            Form.Dock = DockStyle.Fill
            Form.Visible = True
            PBase.Controls.Add(Form)
            Form.Show()
            Form.Activate()
            ' FormView receives the embedded form only after it has been shown and activated.
            FormView(Form)
            PVMain.SelectedPage = myPage
            ' PVMain_PageRemoving passes this Name to CloseForm, so it must be the same key
            ' CloseForm matches.
            PVMain.SelectedPage.Name = PrmForm

            ' The tab just added is the last item of the strip, so Count - 1 addresses its header.
            ' The styling matches what CreatedPageView gives the INFORMASI tab.
            Dim vwPageViewStripElement As Telerik.WinControls.UI.RadPageViewStripElement = PVMain.ViewElement
            vwPageViewStripElement.Items(vwPageViewStripElement.Items.Count - 1).NumberOfColors = 1
            vwPageViewStripElement.Items(vwPageViewStripElement.Items.Count - 1).BackColor = Color.LightSkyBlue
            vwPageViewStripElement.Items(vwPageViewStripElement.Items.Count - 1).ForeColor = Color.Black
            vwPageViewStripElement.Items(vwPageViewStripElement.Items.Count - 1).BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
            vwPageViewStripElement.Items(vwPageViewStripElement.Items.Count - 1).BorderColor = Color.LightSkyBlue
PassCreateForm:
        End If
    End Sub
    ''' <summary>
    ''' Runs each time a node element is formatted. Telerik reuses node elements as nodes scroll, so
    ''' the border style is applied on every formatting pass rather than once per node. A gray
    ''' 1-pixel bottom border and a zero-width top border draw one separator line under each item.
    ''' </summary>
    Private Sub RTV1_NodeFormatting(sender As Object, e As Telerik.WinControls.UI.TreeNodeFormattingEventArgs) Handles RTV1.NodeFormatting
        e.NodeElement.BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.FourBorders
        e.NodeElement.BorderBottomColor = Color.Gray
        e.NodeElement.BorderTopColor = MainColor

        e.NodeElement.BorderBottomWidth = 1
        e.NodeElement.BorderTopWidth = 0
        e.NodeElement.BorderGradientStyle = Telerik.WinControls.GradientStyles.Solid

    End Sub
    ''' <summary>
    ''' Adds the fixed INFORMASI tab, named "PVInfo", and styles the page view. Load calls it before
    ''' any form tab exists, so Pages(0) and strip Items(0) both refer to INFORMASI.
    ''' </summary>
    Sub CreatedPageView()
        PVMain.RootElement.ForeColor = MainColor
        PVMain.RootElement.Font = New Font("Segoe UI", 9, FontStyle.Bold)

        Dim PVInfo As New Telerik.WinControls.UI.RadPageViewPage
        PVInfo.Name = "PVInfo"
        PVInfo.Text = "INFORMASI"

        PVMain.Pages.Add(PVInfo)
        PVMain.Pages(0).BackColor = SubColorLight
        PVMain.Pages(0).BackgroundImageLayout = ImageLayout.Center

        PVMain.ViewElement.BackColor = SubColorLight
        PVMain.ViewElement.ContentArea.BackColor = MainColor
        PVMain.ViewElement.ContentArea.BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder

        PVMain.ViewElement.ContentArea.BorderColor = MainColor
        Dim vwPageViewStripElement As Telerik.WinControls.UI.RadPageViewStripElement = PVMain.ViewElement
        vwPageViewStripElement.Items(0).NumberOfColors = 1
        vwPageViewStripElement.Items(0).BackColor = Color.LightSkyBlue
        vwPageViewStripElement.Items(0).ForeColor = Color.Black
        vwPageViewStripElement.Items(0).BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
        vwPageViewStripElement.Items(0).BorderColor = Color.LightSkyBlue
    End Sub
    ''' <summary>
    ''' Acts on the page being removed, e.Page, and never sets e.Cancel. When that page is INFORMASI,
    ''' a replacement INFORMASI page is inserted at index 0 and selected.
    ''' </summary>
    Private Sub PVMain_PageRemoving(sender As Object, e As Telerik.WinControls.UI.RadPageViewCancelEventArgs) Handles PVMain.PageRemoving
        ' Net effect: the INFORMASI tab cannot be closed for good, and the user gets a fresh one
        ' at the front.
        If e.Page.Name = "PVInfo" Then
            Dim PVInfo As New Telerik.WinControls.UI.RadPageViewPage
            PVInfo.Name = "PVInfo"
            PVInfo.Text = "INFORMASI"

            PVMain.Pages.Insert(0, PVInfo)
            PVMain.SelectedPage = PVInfo
        Else
            ' The page Name is the key set in CreatedForm. CloseForm maps it back to the default
            ' form instance, which is then closed. Exceptions from Close are swallowed, so a
            ' failing form never stops the tab from being removed.
            Try
                CloseForm(e.Page.Name).Close()
            Catch ex As Exception

            End Try
        End If
     
    End Sub
    
    ''' <summary>
    ''' Maps a tab Name to the default instance of its form class. A name with no case, such as
    ''' "PVInfo", returns the blank Form created on the next line, so the caller's Close acts on
    ''' that blank form.
    ''' </summary>
    Function CloseForm(ByVal PrmText As String) As Form
        Dim Form As New Form
        Select Case PrmText
            Case "NPriceListMaster"
                Form = FPriceListMaster
            Case "NCustomerType"
                Form = FCustomerType
            Case "NCustomerMaster"
                Form = FCustomerMaster
            Case "NCustomerAuthCode"
                Form = FCustomerAuthCode
            Case "NCustomerEditCustCode"
                Form = FCustomerEditCustCode
            Case "NProductMaster"
                Form = FProductMaster
            Case "NProductSetMaster"
                Form = FProductSetMaster
            Case "NPriceListSetPrice"
                Form = FPricelistSetPrice
            Case "NOrderAdd"
                Form = FOrderAdd
            Case "NOrderEdit"
                Form = FOrderEdit
            Case "NOrderTakeOrder"
                Form = FOrderTakeOrder
            Case "NOrderTakeOrderCancellation"
                Form = FOrderTakeOrderCancellation

            Case "NOrderSendOrder"
                Form = FOrderSendOrder
            Case "NOrderApproveOrder"
                Form = FOrderApproveOrder
            Case "NTransactionAdd"
                Form = FTransactionAdd
            Case "NTransactionAddMultiple"
                Form = FTransactionAddMultiple
            Case "NTransactionReprint"
                Form = FTransactionReprint
            Case "NStockCheck"
                Form = FStockCheck
            Case "NStockIN"
                Form = FStockIN
            Case "NStockOUT"
                Form = FStockOUT
            Case "NStockReprint"
                Form = FStockInOutReprint
            Case "NPaymentCheck"
                Form = FPaymentTransCheck
            Case "NBPManage"
                Form = FPromotionalBudget
            Case "NReportCustomer"
                Form = FReportCustomer
            Case "NReportPriceList"
                Form = FReportPricelist
            Case "NReportOrder"
                Form = FReportOrder
            Case "NReportTransaction"
                Form = FReportTrans
            Case "NReportPiutang"
                Form = FReportPiutang
            Case "NReportStock"
                Form = FReportStock
            Case "NReportBudgetPromosi"
                Form = FReportBudgetPromosi
            Case "NReportPerformance"
                Form = FReportPerformance
        End Select
        Return Form
    End Function
  
    ''' <summary>
    ''' Closing the main window ends the whole application, including the forms embedded in tabs and
    ''' the background worker.
    ''' </summary>
    Private Sub FXMainOffice_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Application.Exit()

    End Sub


    Private Sub FXMainOffice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Opacity stays 0 while the tree, tabs and data load; Shown raises it to 100, so the
        ' window appears only in its finished state.
        Opacity = 0%
        Try
            '************************** Username Info ***********************
            lbuser.Text = VUserName
            ' The customer type is added in brackets only when one is set.
            If VarUserCustType <> "" Then
                lbuser.Text = VUserName & " (" & VarUserCustType & ")"
            End If
            CreatedTreeView()

            CreatedPageView()

            ' This is the text the label keeps once loading finishes, replacing the user name text
            ' set above.
            lbuser.Text = VFirstName.ToUpper

            ' BW1 never finishes, so this check keeps a second RunWorkerAsync from raising
            ' InvalidOperationException if Load runs again.
            If BW1.IsBusy <> True Then
                ' Start the asynchronous operation.
                BW1.RunWorkerAsync()
            End If

        Catch ex As Exception
            ' Err.Description holds the message of the exception just caught. The colour and data
            ' calls sit after the Try block, so they still run when a step inside it fails.
            MsgBox(Err.Description)
        End Try

        '************ Change Color ******************
        ChangeColorFxMainOffice()
        ' Settings are fetched before Global_GetAllData, in that order, after the UI has been
        ' built.
        MFunctionControl.Global_GetSettings()

        MFunctionControl.Global_GetAllData()
    End Sub

    

    Private Sub RTV1_NodeMouseClick(sender As Object, e As Telerik.WinControls.UI.RadTreeViewEventArgs) Handles RTV1.NodeMouseClick
        ' Passes the node's Name as the form key and its Tag as the tab title; Tag is an Object
        ' converted to String on the call. Header nodes reach CreatedForm too and are skipped
        ' there because their Tag is "N/A".
        CreatedForm(RTV1.SelectedNode.Name, RTV1.SelectedNode.Tag)
    End Sub

    Private Sub FXMainoffice_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Opacity = 100%
    End Sub

    Private Sub MSLogOut_Click(sender As Object, e As EventArgs) Handles MSLogOut.Click
        ' Application.Restart closes all windows and starts a new instance of the program, which
        ' returns the user to the start.
        Application.Restart()
    End Sub

    Private Sub BWGetData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWGetData.DoWork

    End Sub

    Private Sub BWGetData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetData.RunWorkerCompleted
        ' Re-enables the window once the BWGetData worker finishes.
        Me.Enabled = True
    End Sub

    Private Sub MSChangePwd_Click(sender As Object, e As EventArgs) Handles MSChangePwd.Click
        ' ShowDialog blocks the main window until the password dialog closes.
        FChangePassword.ShowDialog()
        FChangePassword.Activate()
    End Sub

    Private Sub PVMain_SelectedPageChanged(sender As Object, e As EventArgs) Handles PVMain.SelectedPageChanged

    End Sub
End Class
