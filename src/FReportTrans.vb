''' <summary>
''' A form that produces three transaction reports and shows each in the viewer CRV1 or exports it
''' as CSV. The recap uses the A date pickers only, while the summary and detail reports use the B
''' pickers plus customer type, category and keyword filters. Button handlers choose the routine and
''' pass "VIEW" or "CSV-COMPLETE". Each routine checks the date range, builds a call to a stored
''' procedure, and has JsonSpecial load the result into a DataTable, which it then binds to a report
''' class or copies into a text table written by CreateCSVfile. CRV1's report source is shared
''' across calls: each VIEW disposes the previous one, and closing the form disposes the last.
''' </summary>
Public Class FReportTrans

    Private Sub FReportTrans_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both start pickers open on the first day of the current month, so on the 17th the
        ' default range begins on the 1st; the end pickers keep their designer values.
        DTP1A.Value = New Date(Now.Year, Now.Month, 1)
        DTP1B.Value = New Date(Now.Year, Now.Month, 1)

        ' Customer Type and Category
        Call Global_GetCustomerType(cbcusttypeb, "F")
        Call Global_CheckCustomerType(cbcusttypeb)
        Call Global_GetCustomerCategory(cbcustcatb, "F")

    End Sub

    ''' <summary>
    ''' Builds the per-item transaction report from the B pickers and filters, then either binds it
    ''' to CRRepTransDetail or writes it as CSV, depending on VRepType.
    ''' </summary>
    Sub GetDetail(VRepType As String)
        Dim dd As Integer
        Dim query, date_from, date_to, titleDate, custcategory, custtype, keyword As String
        Dim ds As New DataTable
        Dim rpt As CRRepTransDetail
        Dim RepDT As DataTable
        Dim index As Object
        Dim filename, filepath As String

        ' TimeSpan.Days counts whole days and truncates, so 1 Mar to 1 Apr gives 31 and passes,
        ' while 1 Mar to 2 Apr gives 32 and is refused; the inclusive span can therefore cover up
        ' to 32 calendar days.
        dd = (DTP2B.Value - DTP1B.Value).Days
        If dd > 31 Then
            SMessage("Maksimal Rentang Tanggal 31 Hari")
            Exit Sub
        End If
        ' An end date before the start is silently moved to the start, so the report covers that
        ' single day instead of raising an error.
        If dd < 0 Then
            DTP2B.Value = DTP1B.Value
        End If

        ' Only the date part of each picker is kept; the end is stretched to 23:59:59 so that
        ' transactions during the last selected day are included.
        date_from = Format(DTP1B.Value, "yyyy-MM-dd 00:00:00")
        date_to = Format(DTP2B.Value, "yyyy-MM-dd 23:59:59")
        titleDate = Format(DTP1B.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2B.Value, "dd / MM / yyyy")

        custcategory = cbcustcatb.Text
        custtype = cbcusttypeb.Text
        keyword = tbsearchb.Text

        ' The three text filters pass through SqlText before being quoted into the procedure call;
        ' the dates are inserted as formatted above. The 'DETAIL' argument selects the item-level
        ' result.
        query = "call report_trans ('DETAIL' , '" + SqlText(custtype) + "','" + SqlText(custcategory) + "','" + SqlText(keyword) + "','" + date_from + "','" + date_to + "')"
        JsonSpecial(query, ds)
        ' An empty result stops both modes here, so neither an empty viewer report nor a CSV file
        ' is produced.
        If ds.Rows.Count = 0 Then
            SMessage("Tidak ada Data")
            Exit Sub
        End If

        ' The filter values are passed again as report parameters so the printed header shows what
        ' produced the data.
        If VRepType = "VIEW" Then
            rpt = New CRRepTransDetail
            rpt.SetDataSource(ds)
            rpt.SetParameterValue("RepTitle", "Laporan Transaksi Detail")
            rpt.SetParameterValue("Periode", titleDate)
            rpt.SetParameterValue("CustType", custtype)
            rpt.SetParameterValue("CustCategory", custcategory)
            rpt.SetParameterValue("VKeyword", keyword)
            ' The old report is disposed before the new one is assigned, so repeated viewing does
            ' not keep earlier report documents alive.
            If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
            CRV1.ReportSource = rpt
            Exit Sub
        End If

        ' The export table holds only text. Rows 1–4 carry a label in column 0 and its value in
        ' column 1, row 5 holds the headings, and one row follows per result row, so 3 result rows
        ' give 8 rows in the file.
        If VRepType = "CSV-COMPLETE" Then
            RepDT = New DataTable
            ' The yyyyMMddHHmmss prefix gives each export a distinct default name per second; the
            ' user can still change it in the dialog.
            filename = Format(Now, "yyyyMMddHHmmss") & " _LAPORAN TRANSAKSI DETAIL"

            ' The order in which columns are added here sets the column order in the file. The
            ' heading row and the data rows address columns by name, so a new column must be added
            ' here and in both places.
            RepDT.Columns.Add("transcode")
            RepDT.Columns.Add("isneworder")
            RepDT.Columns.Add("transdate")
            RepDT.Columns.Add("custname")
            RepDT.Columns.Add("custtypename")
            RepDT.Columns.Add("custcategory")
            RepDT.Columns.Add("orderpayment")
            RepDT.Columns.Add("orderremarks")
            RepDT.Columns.Add("transremarks")

            RepDT.Columns.Add("subtotal")
            RepDT.Columns.Add("delivfee")
            RepDT.Columns.Add("taxamount")
            RepDT.Columns.Add("grandtotal")

            RepDT.Columns.Add("prodname")
            RepDT.Columns.Add("qty")
            RepDT.Columns.Add("produnit")
            RepDT.Columns.Add("price")
            RepDT.Columns.Add("discp")
            RepDT.Columns.Add("subtotalitem")

            '----------------------------------------------------------------------------------------

            RepDT.Rows.Add()
            ' The metadata rows write by position, so the labels land in the transcode column and
            ' the values in the isneworder column.
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "PERIODE"
            RepDT.Rows(index)(1) = titleDate

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "TIPE"
            RepDT.Rows(index)(1) = custtype

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "KATEGORI"
            RepDT.Rows(index)(1) = custcategory

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "KEYWORD"
            RepDT.Rows(index)(1) = keyword

            '----------------------------------------------------------------------------------------

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1

            RepDT.Rows(index)("transcode") = "NO. INV"
            RepDT.Rows(index)("isneworder") = "NEW ORDER"
            RepDT.Rows(index)("transdate") = "TANGGAL INV"
            RepDT.Rows(index)("custname") = "CUSTOMER"
            RepDT.Rows(index)("custtypename") = "TIPE"
            RepDT.Rows(index)("custcategory") = "KATEGORI"
            RepDT.Rows(index)("orderpayment") = "PEMBAYARAN"
            RepDT.Rows(index)("orderremarks") = "KET. ORDER"
            RepDT.Rows(index)("transremarks") = "KET. INVOICE"

            RepDT.Rows(index)("subtotal") = "SUBTOTAL"
            RepDT.Rows(index)("delivfee") = "ONGKIR"
            RepDT.Rows(index)("taxamount") = "PPN"
            RepDT.Rows(index)("grandtotal") = "GRANDTOTAL"

            RepDT.Rows(index)("prodname") = "PRODUCT"
            RepDT.Rows(index)("qty") = "QTY"
            RepDT.Rows(index)("produnit") = "UNIT"
            RepDT.Rows(index)("price") = "PRICE"
            RepDT.Rows(index)("discp") = "DISC(%)"
            RepDT.Rows(index)("subtotalitem") = "SUBTOTAL ITEM"

            ' Each result row gets exactly one output row, added before the inner loop fills it.
            For i = 0 To ds.Rows.Count - 1

                RepDT.Rows.Add()

                ' The inner loop runs once per source column, but every pass writes the same whole
                ' row. The row is therefore filled if any field of the source row is non-empty,
                ' and it stays blank only when all fields are empty.
                For j = 0 To ds.Columns.Count - 1
                    index = RepDT.Rows.Count - 1
                    If ds.Rows(i)(j).ToString.Length > 0 Then


                        ' Commas become spaces so that a value cannot split into extra CSV fields;
                        ' for example "Jl. A, No 5" becomes "Jl. A  No 5".
                        RepDT.Rows(index)("prodname") = ds.Rows(i)("prodname").ToString.Replace(",", " ")
                        RepDT.Rows(index)("qty") = ds.Rows(i)("qty").ToString.Replace(",", " ")
                        RepDT.Rows(index)("produnit") = ds.Rows(i)("produnit").ToString.Replace(",", " ")
                        RepDT.Rows(index)("price") = ds.Rows(i)("price").ToString.Replace(",", " ")
                        RepDT.Rows(index)("discp") = ds.Rows(i)("discp").ToString.Replace(",", " ")
                        RepDT.Rows(index)("subtotalitem") = ds.Rows(i)("subtotalitem").ToString.Replace(",", " ")

                        RepDT.Rows(index)("transcode") = ds.Rows(i)("transcode").ToString.Replace(",", " ")
                        RepDT.Rows(index)("isneworder") = ds.Rows(i)("isneworder").ToString.Replace(",", " ")
                        ' The leading apostrophe keeps the date as literal text when the file is
                        ' opened in a spreadsheet.
                        RepDT.Rows(index)("transdate") = "'" + ds.Rows(i)("transdate").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custname") = ds.Rows(i)("custname").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custtypename") = ds.Rows(i)("custtypename").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custcategory") = ds.Rows(i)("custcategory").ToString.Replace(",", " ")
                        RepDT.Rows(index)("orderpayment") = ds.Rows(i)("orderpayment").ToString.Replace(",", " ")
                        ' Remarks also have CR and LF replaced, so a multi-line remark stays on
                        ' one CSV line.
                        RepDT.Rows(index)("orderremarks") = ds.Rows(i)("orderremarks").ToString.Replace(",", " ").Replace(vbLf, " ").Replace(vbCr, " ")
                        RepDT.Rows(index)("transremarks") = ds.Rows(i)("transremarks").ToString.Replace(",", " ").Replace(vbLf, " ").Replace(vbCr, " ")

                        ' Order totals appear only on the first item row of each transaction, and
                        ' later items of the same transid get blanks. This relies on items of one
                        ' transaction being adjacent in the result: for transids 7, 7, 9 the
                        ' totals land on rows 1 and 3. OrElse keeps row i-1 from being read when i
                        ' is 0.
                        If i = 0 OrElse ds.AsEnumerable()(i)("transid") <> ds.AsEnumerable()(i - 1)("transid") Then
                            RepDT.Rows(index)("subtotal") = ds.Rows(i)("subtotal").ToString.Replace(",", " ")
                            RepDT.Rows(index)("delivfee") = ds.Rows(i)("delivfee").ToString.Replace(",", " ")
                            RepDT.Rows(index)("taxamount") = ds.Rows(i)("taxamount").ToString.Replace(",", " ")
                            RepDT.Rows(index)("grandtotal") = ds.Rows(i)("grandtotal").ToString.Replace(",", " ")
                        Else
                            RepDT.Rows(index)("subtotal") = ""
                            RepDT.Rows(index)("delivfee") = ""
                            RepDT.Rows(index)("taxamount") = ""
                            RepDT.Rows(index)("grandtotal") = ""
                        End If

                    Else

                    End If

                Next
            Next


            ' If the user cancels the save dialog, the method ends without writing a file or
            ' showing a message.
            SFD1.Filter = "CSV Files (*.csv)|*.csv"
            SFD1.FileName = filename
            If SFD1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            filepath = SFD1.FileName
            Call CreateCSVfile(RepDT, filepath)

            SMessage("CSV Disimpan")

            Exit Sub
        End If

        ' Reached only when VRepType is neither "VIEW" nor "CSV-COMPLETE".
        SMessage("ERROR")

    End Sub

    ''' <summary>
    ''' Same flow and checks as GetDetail, but it requests 'SUMMARY' rows and exports one row per
    ''' result row with no per-transaction grouping.
    ''' </summary>
    Sub GetSummary(VRepType As String)
        Dim dd As Integer
        Dim query, date_from, date_to, titleDate, custcategory, custtype, keyword As String
        Dim ds As New DataTable
        Dim rpt As CRRepTransSummary
        Dim RepDT As DataTable
        Dim index As Object
        Dim filename, filepath As String

        ' The summary shares the B pickers and the same 31-day rule with the detail report.
        dd = (DTP2B.Value - DTP1B.Value).Days
        If dd > 31 Then
            SMessage("Maksimal Rentang Tanggal 31 Hari")
            Exit Sub
        End If
        If dd < 0 Then
            DTP2B.Value = DTP1B.Value
        End If

        date_from = Format(DTP1B.Value, "yyyy-MM-dd 00:00:00")
        date_to = Format(DTP2B.Value, "yyyy-MM-dd 23:59:59")
        titleDate = Format(DTP1B.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2B.Value, "dd / MM / yyyy")

        custcategory = cbcustcatb.Text
        custtype = cbcusttypeb.Text
        keyword = tbsearchb.Text

        ' The filter arguments are the same as in the detail call; only the first argument changes
        ' the shape of the result.
        query = "call report_trans ('SUMMARY' , '" + SqlText(custtype) + "','" + SqlText(custcategory) + "','" + SqlText(keyword) + "','" + date_from + "','" + date_to + "')"
        JsonSpecial(query, ds)
        If ds.Rows.Count = 0 Then
            SMessage("Tidak ada Data")
            Exit Sub
        End If


        If VRepType = "VIEW" Then
            rpt = New CRRepTransSummary
            rpt.SetDataSource(ds)
            rpt.SetParameterValue("RepTitle", "Laporan Transaksi Summary")
            rpt.SetParameterValue("Periode", titleDate)
            rpt.SetParameterValue("CustType", custtype)
            rpt.SetParameterValue("CustCategory", custcategory)
            rpt.SetParameterValue("VKeyword", keyword)
            If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
            CRV1.ReportSource = rpt
            Exit Sub
        End If

        If VRepType = "CSV-COMPLETE" Then

            RepDT = New DataTable
            filename = Format(Now, "yyyyMMddHHmmss") & " _LAPORAN TRANSAKSI SUMMARY"

            ' The file has delivfee last, after grandtotal, even though the detail export puts it
            ' before tax.
            RepDT.Columns.Add("custname")
            RepDT.Columns.Add("custtypename")
            RepDT.Columns.Add("custcategory")

            RepDT.Columns.Add("subtotal")
            RepDT.Columns.Add("taxamount")
            RepDT.Columns.Add("grandtotal")
            RepDT.Columns.Add("delivfee")

            '----------------------------------------------------------------------------------------

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "PERIODE"
            RepDT.Rows(index)(1) = titleDate

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "TIPE"
            RepDT.Rows(index)(1) = custtype

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "KATEGORI"
            RepDT.Rows(index)(1) = custcategory

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "KEYWORD"
            RepDT.Rows(index)(1) = keyword

            '----------------------------------------------------------------------------------------

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1

            RepDT.Rows(index)("custname") = "CUSTOMER"
            RepDT.Rows(index)("custtypename") = "TIPE"
            RepDT.Rows(index)("custcategory") = "KATEGORI"
            RepDT.Rows(index)("subtotal") = "SUBTOTAL"
            RepDT.Rows(index)("taxamount") = "PPN"
            ' The heading presents grandtotal as subtotal plus PPN, and the delivery fee appears
            ' separately in the next column.
            RepDT.Rows(index)("grandtotal") = "SUBTOTAL+PPN"
            RepDT.Rows(index)("delivfee") = "ONGKIR"

            ' Every exported row carries its own totals here, because the summary rows are not
            ' grouped by transaction.
            For i = 0 To ds.Rows.Count - 1

                RepDT.Rows.Add()

                For j = 0 To ds.Columns.Count - 1
                    index = RepDT.Rows.Count - 1
                    ' As in the detail export, the row is filled if any source field is non-empty,
                    ' and each pass of the inner loop rewrites the same values.
                    If ds.Rows(i)(j).ToString.Length > 0 Then


                        RepDT.Rows(index)("custname") = ds.Rows(i)("custname").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custtypename") = ds.Rows(i)("custtypename").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custcategory") = ds.Rows(i)("custcategory").ToString.Replace(",", " ")
                        RepDT.Rows(index)("subtotal") = ds.Rows(i)("subtotal").ToString.Replace(",", " ")
                        RepDT.Rows(index)("taxamount") = ds.Rows(i)("taxamount").ToString.Replace(",", " ")
                        RepDT.Rows(index)("grandtotal") = ds.Rows(i)("grandtotal").ToString.Replace(",", " ")
                        RepDT.Rows(index)("delivfee") = ds.Rows(i)("delivfee").ToString.Replace(",", " ")

                    Else

                    End If

                Next
            Next


            SFD1.Filter = "CSV Files (*.csv)|*.csv"
            SFD1.FileName = filename
            If SFD1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            filepath = SFD1.FileName
            Call CreateCSVfile(RepDT, filepath)

            SMessage("CSV Disimpan")

            Exit Sub
        End If

        SMessage("ERROR")


    End Sub

    ''' <summary>
    ''' Builds the recap from the A pickers alone. Unlike the other two reports, it does not stop on
    ''' an empty result, so VIEW can show an empty report and the CSV can contain only its first two
    ''' rows; an unknown VRepType ends silently.
    ''' </summary>
    Sub GetRekap(VRepType As String)
        Dim dd As Integer
        Dim query, date_from, date_to, titleDate As String
        Dim ds As New DataTable
        Dim rpt As CRRepTransRekap
        Dim RepDT As DataTable
        Dim index As Object
        Dim filename, filepath As String

        ' The same 31-day limit and end-date correction apply, but to the A pickers.
        dd = (DTP2A.Value - DTP1A.Value).Days
        If dd > 31 Then
            SMessage("Maksimal Rentang Tanggal 31 Hari")
            Exit Sub
        End If
        If dd < 0 Then
            DTP2A.Value = DTP1A.Value
        End If

        date_from = Format(DTP1A.Value, "yyyy-MM-dd 00:00:00")
        date_to = Format(DTP2A.Value, "yyyy-MM-dd 23:59:59")
        titleDate = Format(DTP1A.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2A.Value, "dd / MM / yyyy")

        ' The recap procedure takes only the two dates; no customer filters are sent.
        query = "call report_trans_rekap ('" + date_from + "','" + date_to + "')"
        JsonSpecial(query, ds)
        If VRepType = "VIEW" Then
            rpt = New CRRepTransRekap
            rpt.SetDataSource(ds)
            rpt.SetParameterValue("RepTitle", "Rekap Transaksi")
            rpt.SetParameterValue("Periode", titleDate)
            If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
            CRV1.ReportSource = rpt
            Exit Sub
        End If

        If VRepType = "CSV-COMPLETE" Then
            RepDT = New DataTable
            filename = Format(Now, "yyyyMMddHHmmss") & " _REKAP TRANSAKSI"

            ' The export renames the source fields: category takes custtypename and total takes
            ' subtotalbfrtax, so the file shows the amount before tax.
            RepDT.Columns.Add("category")
            RepDT.Columns.Add("total")
            RepDT.Columns.Add("custname")

            '----------------------------------------------------------------------------------------

            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)(0) = "PERIODE"
            RepDT.Rows(index)(1) = titleDate

            ' The second row is left entirely empty as a spacer; the recap file has no heading
            ' row.
            RepDT.Rows.Add()
            index = RepDT.Rows.Count - 1
            RepDT.Rows(index)("category") = ""
            RepDT.Rows(index)("total") = ""
            RepDT.Rows(index)("custname") = ""

            For i = 0 To ds.Rows.Count - 1

                RepDT.Rows.Add()

                For j = 0 To ds.Columns.Count - 1
                    index = RepDT.Rows.Count - 1
                    If ds.Rows(i)(j).ToString.Length > 0 Then


                        ' Commas are replaced for the same CSV reason as in the other exports.
                        RepDT.Rows(index)("category") = ds.Rows(i)("custtypename").ToString.Replace(",", " ")
                        RepDT.Rows(index)("total") = ds.Rows(i)("subtotalbfrtax").ToString.Replace(",", " ")
                        RepDT.Rows(index)("custname") = ds.Rows(i)("custname").ToString.Replace(",", " ")

                    Else

                    End If

                Next
            Next


            SFD1.Filter = "CSV Files (*.csv)|*.csv"
            SFD1.FileName = filename
            If SFD1.ShowDialog = DialogResult.Cancel Then
                Exit Sub
            End If
            filepath = SFD1.FileName
            ' CreateCSVfile receives the table with the period row and spacer row first, followed
            ' by the data rows.
            Call CreateCSVfile(RepDT, filepath)

            SMessage("CSV Disimpan")

            Exit Sub
        End If

    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        ' The A buttons always run the recap; they are not affected by the summary/detail choice.
        Call GetRekap("VIEW")
    End Sub

    Private Sub BtnProsesB_Click(sender As Object, e As EventArgs) Handles BtnProsesB.Click
        ' If neither radio button is checked, the click does nothing.
        If rbsummaryb.Checked = True Then
            Call GetSummary("VIEW")
        ElseIf rbdetailb.Checked = True Then
            Call GetDetail("VIEW")
        End If
    End Sub


    Private Sub BtnCSVB_Click(sender As Object, e As EventArgs) Handles BtnCSVB.Click
        ' Exports the report type selected by the same radio buttons used for viewing.
        If rbsummaryb.Checked = True Then
            Call GetSummary("CSV-COMPLETE")
        ElseIf rbdetailb.Checked = True Then
            Call GetDetail("CSV-COMPLETE")
        End If

    End Sub

    Private Sub BtnCSVA_Click(sender As Object, e As EventArgs) Handles BtnCSVA.Click
        ' Exports the recap with the same dates as the view, read from the A pickers.
        Call GetRekap("CSV-COMPLETE")
    End Sub
    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportTrans_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
