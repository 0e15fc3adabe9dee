Module MView

    Public MainColor As Color = Color.White
    Public SubColorLight As Color = Color.FromArgb(233, 240, 249)  '---> NEW PALE BLUE
    Public SubColorDark As Color = Color.Navy                      ' ---> NEW Dark Blue

    Private FormMaincolor As Color = Color.White

    Private tbbcolor As Color = Color.White ''VB.Net Textbox back gnd Color property

    Private tbfcolor As Color = Color.Black '' VB.net Texbox fore gnd Color property()
    Private lbfcolor As Color = Color.Black '' Lable, checkbox and other caption color property()
    Private lbbcolor As Color = Color.Transparent

    Private btnbcolor As Color = Color.DodgerBlue    '' VB.net ned button back gnd property()
    Private btnfcolor As Color = Color.White    '' VB.net ned button fore gnd property()

    Private TPbcolor As Color = Color.White ''VB.Net Tab Page Back gnd Color property
    Private TPfcolor As Color = Color.Black ''VB.Net Tab Page fore gnd Color property

    Private Gridheaderbcolor As Color = Color.LightSkyBlue '(Gr Column header Back color)
    Private gridheaderfcolor As Color = Color.Black     '(Gr Column header Fore color)
    Private gridline As Color = Color.DarkGray          '(grid line between cells)
    Private gridfcolor As Color = Color.Black           '(grid right table fore color)
    Private gridbcolor As Color = Color.White           '(grid right table back color)
    Private gridaltfcolor As Color = Color.Black        '(grid right table Fore color) row
    Private gridaltbcolor As Color = Color.White        '(grid right table back color) row
    Private gridselfcolor As Color = Color.Black        '(grid right table select fore color) 
    Private gridselbcolor As Color = Color.LightSkyBlue '(grid right table select back color) 


    ''' <summary>
    ''' D1 is always styled. D2 to D4 are skipped when named "DGV1", so a form with fewer grids can
    ''' pass its "DGV1" grid again in the unused slots without it being restyled with the smaller
    ''' D3/D4 header. All four arguments must be non-null, because Name is read on each.
    ''' </summary>
    Public Sub DGVView(D1 As DataGridView, D2 As DataGridView, D3 As DataGridView, D4 As DataGridView)
        For Each D As DataGridView In {D1, D2, D3, D4}
            RemoveHandler D.CellFormatting, AddressOf ImageCellFormatting
            AddHandler D.CellFormatting, AddressOf ImageCellFormatting
        Next

        ' Header colours only take effect with header visual styles off; otherwise the system
        ' theme paints the headers.
        D1.EnableHeadersVisualStyles = False
        D1.ColumnHeadersHeight = 35
        ' Locks the header at 35 pixels so it is not auto-resized to fit the text.
        D1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        D1.ColumnHeadersDefaultCellStyle.BackColor = Gridheaderbcolor
        D1.ColumnHeadersDefaultCellStyle.ForeColor = gridheaderfcolor
        D1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        D1.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8, System.Drawing.FontStyle.Bold)
        D1.GridColor = gridline
        D1.BackgroundColor = MainColor
        D1.DefaultCellStyle.BackColor = gridbcolor
        D1.DefaultCellStyle.SelectionBackColor = gridselbcolor
        D1.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8)
        D1.AlternatingRowsDefaultCellStyle.BackColor = gridaltbcolor
        D1.AlternatingRowsDefaultCellStyle.SelectionBackColor = gridselbcolor
        D1.DefaultCellStyle.ForeColor = gridfcolor
        D1.DefaultCellStyle.SelectionForeColor = gridselfcolor

        D1.AlternatingRowsDefaultCellStyle.ForeColor = gridaltfcolor
        D1.AlternatingRowsDefaultCellStyle.SelectionForeColor = gridselfcolor

        D1.BorderStyle = BorderStyle.Fixed3D
        D1.SelectionMode = DataGridViewSelectionMode.CellSelect
        D1.RowHeadersVisible = False
        D1.AllowUserToResizeColumns = False
        ' RowTemplate only shapes rows created after this call, so existing rows keep their
        ' height.
        D1.RowTemplate.MinimumHeight = 25


        If D2.Name <> "DGV1" Then

            D2.EnableHeadersVisualStyles = False
            D2.ColumnHeadersHeight = 35
            D2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            D2.ColumnHeadersDefaultCellStyle.BackColor = Gridheaderbcolor
            D2.ColumnHeadersDefaultCellStyle.ForeColor = gridheaderfcolor
            D2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            D2.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8, System.Drawing.FontStyle.Bold)
            D2.GridColor = gridline
            D2.BackgroundColor = MainColor
            D2.DefaultCellStyle.BackColor = gridbcolor
            D2.DefaultCellStyle.SelectionBackColor = gridselbcolor
            D2.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 8)

            D2.AlternatingRowsDefaultCellStyle.BackColor = gridaltbcolor
            D2.AlternatingRowsDefaultCellStyle.SelectionBackColor = gridselbcolor

            D2.DefaultCellStyle.ForeColor = gridfcolor
            D2.DefaultCellStyle.SelectionForeColor = gridselfcolor

            D2.AlternatingRowsDefaultCellStyle.ForeColor = gridaltfcolor
            D2.AlternatingRowsDefaultCellStyle.SelectionForeColor = gridselfcolor


            D2.BorderStyle = BorderStyle.Fixed3D
            D2.SelectionMode = DataGridViewSelectionMode.CellSelect
            D2.RowHeadersVisible = False
            D2.AllowUserToResizeColumns = False
            D2.RowTemplate.MinimumHeight = 25
        End If

        ' D3 and D4 get a 30-pixel header with a 9-point font and no cell font, so their cells
        ' keep whatever font they already had.
        If D3.Name <> "DGV1" Then
            D3.EnableHeadersVisualStyles = False
            D3.ColumnHeadersHeight = 30
            D3.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            D3.ColumnHeadersDefaultCellStyle.BackColor = Gridheaderbcolor
            D3.ColumnHeadersDefaultCellStyle.ForeColor = gridheaderfcolor
            D3.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            D3.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9, System.Drawing.FontStyle.Bold)
            D3.GridColor = gridline
            D3.BackgroundColor = MainColor
            D3.DefaultCellStyle.BackColor = gridbcolor
            D3.DefaultCellStyle.SelectionBackColor = gridselbcolor
            D3.AlternatingRowsDefaultCellStyle.BackColor = gridaltbcolor
            D3.AlternatingRowsDefaultCellStyle.SelectionBackColor = gridselbcolor

            D3.DefaultCellStyle.ForeColor = gridfcolor
            D3.DefaultCellStyle.SelectionForeColor = gridselfcolor

            D3.AlternatingRowsDefaultCellStyle.ForeColor = gridaltfcolor
            D3.AlternatingRowsDefaultCellStyle.SelectionForeColor = gridselfcolor

            D3.BorderStyle = BorderStyle.Fixed3D
            D3.SelectionMode = DataGridViewSelectionMode.CellSelect
            D3.RowHeadersVisible = False
            D3.AllowUserToResizeColumns = False
            D3.RowTemplate.MinimumHeight = 25
        End If

        If D4.Name <> "DGV1" Then
            D4.EnableHeadersVisualStyles = False
            D4.ColumnHeadersHeight = 30
            D4.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            D4.ColumnHeadersDefaultCellStyle.BackColor = Gridheaderbcolor
            D4.ColumnHeadersDefaultCellStyle.ForeColor = gridheaderfcolor
            D4.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            D4.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 9, System.Drawing.FontStyle.Bold)
            D4.GridColor = gridline
            D4.BackgroundColor = MainColor
            D4.DefaultCellStyle.BackColor = gridbcolor
            D4.DefaultCellStyle.SelectionBackColor = gridselbcolor

            D4.AlternatingRowsDefaultCellStyle.BackColor = gridaltbcolor
            D4.AlternatingRowsDefaultCellStyle.SelectionBackColor = gridselbcolor

            D4.DefaultCellStyle.ForeColor = gridfcolor
            D4.DefaultCellStyle.SelectionForeColor = gridselfcolor

            D4.AlternatingRowsDefaultCellStyle.ForeColor = gridaltfcolor
            D4.AlternatingRowsDefaultCellStyle.SelectionForeColor = gridselfcolor

            D4.BorderStyle = BorderStyle.Fixed3D
            D4.SelectionMode = DataGridViewSelectionMode.CellSelect
            D4.RowHeadersVisible = False
            D4.AllowUserToResizeColumns = False
            D4.RowTemplate.MinimumHeight = 25
        End If
    End Sub
    ''' <summary>
    ''' An image cell without a value shows its column's Image, as the grids' select and delete
    ''' columns expect (Mono would draw its error image instead).
    ''' </summary>
    Public Sub ImageCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        If e.ColumnIndex < 0 Then Exit Sub
        Dim C As DataGridViewImageColumn = TryCast(CType(sender, DataGridView).Columns(e.ColumnIndex), DataGridViewImageColumn)
        If C IsNot Nothing AndAlso C.Image IsNot Nothing AndAlso (e.Value Is Nothing OrElse IsDBNull(e.Value)) Then
            e.Value = C.Image
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' Each name must match an existing column; an unmatched name leaves nothing to style and the
    ''' loop fails there. An empty array changes nothing.
    ''' </summary>
    Public Sub DGVStyle(D1 As DataGridView, ColNm As String())
        '''  For Specific Cell Background and Selection  Color  '''
        For j = 0 To ColNm.Length - 1
            D1.Columns(ColNm(j)).HeaderCell.Style.BackColor = Color.PapayaWhip
            ' CellTemplate styles reach only cells created afterwards, so call this before rows
            ' are added or bound.
            D1.Columns(ColNm(j)).CellTemplate.Style.BackColor = Color.PapayaWhip
            ' The selection back colour equals the normal back colour, so a selected cell in these
            ' columns shows only through its red text.
            D1.Columns(ColNm(j)).CellTemplate.Style.SelectionBackColor = Color.PapayaWhip
            D1.Columns(ColNm(j)).CellTemplate.Style.SelectionForeColor = Color.Red

        Next

    End Sub

    Public Sub DGVAutoSize(D1 As DataGridView)
        ' Wrapping combined with DisplayedCells lets long text grow each visible row's height.
        ' Only rows on screen are measured, which keeps large grids fast.
        D1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        D1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells

    End Sub

    ''' <summary>
    ''' Only the private palette fields change here. Controls already styled keep the old colours,
    ''' so call this before DGVView and FormView. MainColor and SubColorLight are left as they are,
    ''' so form and grid backgrounds stay blue-based.
    ''' </summary>
    Public Sub SetSCPColor()
        ''' Set SCP color for 3 Tablet

        FormMaincolor = Color.White

        tbbcolor = Color.White ''TextBox/ComboBox back gnd Color
        tbfcolor = Color.Black '' TextBox/ComboBox fore gnd Color

        lbfcolor = Color.Black '' Lable, checkbox and other caption color property()
        lbbcolor = Color.Transparent ' Lable, checkbox and other caption back color property()

        btnbcolor = Color.DarkOrange    '' ned button back gnd property()
        btnfcolor = Color.White

        TPbcolor = Color.White ''VB.Net Tab Page Back gnd Color property
        TPfcolor = Color.Black ''VB.Net Tab Page fore gnd Color property

        Gridheaderbcolor = Color.DarkOrange '(Gr Column header Back color)
        gridheaderfcolor = Color.Black     '(Gr Column header Fore color)
        gridline = Color.DarkOrange        '(grid line between cells)
        gridfcolor = Color.Black           '(grid right table fore color)
        gridbcolor = Color.White           '(grid right table back color)
        gridaltfcolor = Color.Black        '(grid right table Fore color) row
        gridaltbcolor = Color.White        '(grid right table back color) row
        gridselfcolor = Color.Black        '(grid right table select fore color) 
        gridselbcolor = Color.DarkOrange  '(grid right table select back color) 

    End Sub

    ''' <summary>
    ''' Only direct children of the form are styled, plus one level inside a GroupBox, Panel or
    ''' TabPage. Controls nested deeper keep their designer colours.
    ''' </summary>
    Public Sub FormView(Frm As Form)


        Frm.ShowIcon = False                'Form Icon 
        ' Key events reach the form before the focused control, so form-level key handling works
        ' whatever has focus.
        Frm.KeyPreview = True               ' Key Function on Form
        Frm.MaximizeBox = False             ' Form size as Constant  on form odpn
        ' The form uses SubColorLight, not FormMaincolor.
        Frm.BackColor = SubColorLight
        ' With Manual, the form opens at its Location property instead of being centred or placed
        ' by Windows.
        Frm.StartPosition = FormStartPosition.Manual
        For Each ctl As Control In Frm.Controls


            If TypeOf ctl Is TextBox Then       '' Textbox Clr
                ctl.BackColor = tbbcolor
                ctl.ForeColor = tbfcolor

            End If

            If TypeOf ctl Is ComboBox Then        '' Comboobx Clr
                ctl.BackColor = tbbcolor
                ctl.ForeColor = tbfcolor
            End If

            ' CheckBox and RadioButton derive from ButtonBase, not Button, so they need their own
            ' checks and never take the button colours.
            If TypeOf ctl Is CheckBox Then        '' Cheek Clr
                ctl.BackColor = lbbcolor
                ctl.ForeColor = lbfcolor
            End If

            ' TypeOf also matches subclasses, so any control derived from Button gets button
            ' colours.
            If TypeOf ctl Is Button Then       '' Button Clr
                ctl.BackColor = btnbcolor
                ctl.ForeColor = btnfcolor
            End If

            ' RadButton is not a WinForms Button, so it needs its own check.
            If TypeOf ctl Is Telerik.WinControls.UI.RadButton Then       '' Button Clr
                ctl.BackColor = btnbcolor
                ctl.ForeColor = btnfcolor
            End If

            ' LinkLabel derives from Label, so it also takes these colours.
            If TypeOf ctl Is Label Then
                ctl.ForeColor = lbfcolor           'Label Text  foracolor
                ctl.BackColor = lbbcolor           'Label Text  foracolor
            End If

            If TypeOf ctl Is RadioButton Then
                ctl.ForeColor = lbfcolor           'Label Text  foracolor
                ctl.BackColor = lbbcolor           'Label Text  foracolor
            End If

            ' MaskedTextBox derives from TextBoxBase, not TextBox, so the TextBox check above does
            ' not catch it.
            If TypeOf ctl Is MaskedTextBox Then       '' Masked Textbox Clr
                ctl.BackColor = tbbcolor
                ctl.ForeColor = tbfcolor

            End If

            ' A TreeView refuses a transparent back colour: it takes the form's, which that shows.
            If TypeOf ctl Is TreeView Then       '' TreeView Clr
                ctl.BackColor = Frm.BackColor
                ctl.ForeColor = lbfcolor

            End If

            ' The GroupBox itself gets a transparent back colour, so the form background shows
            ' through it.
            If TypeOf ctl Is GroupBox Then    ' Groub box Clr 
                ctl.ForeColor = lbfcolor           'Label Text  foracolor
                ctl.BackColor = lbbcolor           'Label Text  foracolor

                For Each subc As Control In ctl.Controls
                    ' Every child first gets the caption colour. The type checks below then
                    ' override it for buttons and inputs, so this line must stay ahead of them.
                    subc.ForeColor = lbfcolor

                    If TypeOf subc Is Button Then       '' Button Clr
                        subc.BackColor = btnbcolor
                        subc.ForeColor = btnfcolor
                    End If

                    If TypeOf subc Is Telerik.WinControls.UI.RadButton Then       '' Button Clr
                        subc.BackColor = btnbcolor
                        subc.ForeColor = btnfcolor
                    End If

                    If TypeOf subc Is TextBox Then       '' Textbox Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor

                    End If

                    If TypeOf subc Is Label Then
                        subc.ForeColor = lbfcolor           'Label Text  foracolor
                        subc.BackColor = lbbcolor           'Label Text  foracolor
                    End If

                    If TypeOf subc Is MaskedTextBox Then       '' Masked Textbox Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor

                    End If
                    If TypeOf subc Is CheckBox Then        '' Cheek Clr
                        subc.BackColor = lbbcolor
                        subc.ForeColor = lbfcolor
                    End If

                    If TypeOf subc Is RadioButton Then        '' Cheek Clr
                        subc.BackColor = lbbcolor
                        subc.ForeColor = lbfcolor
                    End If
                    If TypeOf subc Is ComboBox Then        '' Comboobx Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor
                    End If

                    ' Any combobox containing within Groupbox
                Next
            End If

            ' This also matches Panel subclasses such as FlowLayoutPanel and TableLayoutPanel. The
            ' panel's own colours are not set, only those of its children.
            If TypeOf ctl Is Panel Then   ' Panel Clr 
                For Each subc As Control In ctl.Controls
                    subc.ForeColor = lbfcolor
                    subc.BackColor = lbbcolor

                    ' A GroupBox found inside a Panel gets only its own colours. Its children are
                    ' not visited.
                    If TypeOf subc Is GroupBox Then    ' Groub box Clr 
                        subc.BackColor = lbbcolor           'Label Text  foracolor
                        subc.ForeColor = lbfcolor           'Label Text  foracolor
                    End If

                    If TypeOf subc Is TextBox Then       '' Textbox Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor

                    End If

                    If TypeOf subc Is Label Then
                        subc.BackColor = lbbcolor           'Label Text  foracolor
                        subc.ForeColor = lbfcolor           'Label Text  foracolor
                    End If

                    If TypeOf subc Is MaskedTextBox Then       '' Masked Textbox Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor

                    End If
                    If TypeOf subc Is CheckBox Then        '' Cheek Clr
                        subc.BackColor = lbbcolor
                        subc.ForeColor = lbfcolor
                    End If
                    If TypeOf subc Is RadioButton Then        '' Cheek Clr
                        subc.BackColor = lbbcolor
                        subc.ForeColor = lbfcolor
                    End If
                    If TypeOf subc Is Button Then       '' Button Clr
                        subc.BackColor = btnbcolor
                        subc.ForeColor = btnfcolor
                    End If

                    If TypeOf subc Is Telerik.WinControls.UI.RadButton Then       '' Button Clr
                        subc.BackColor = btnbcolor
                        subc.ForeColor = btnfcolor
                    End If

                    If TypeOf subc Is ComboBox Then        '' Comboobx Clr
                        subc.BackColor = tbbcolor
                        subc.ForeColor = tbfcolor
                    End If


                Next
            End If


            If TypeOf ctl Is TabControl Then   'Tab Control Clr 
                For Each subc As Control In ctl.Controls
                    ' Only TabPages are handled. Their children get colours only if they are
                    ' TextBox, Label, Button, RadButton or ComboBox; checkboxes, masked boxes and
                    ' grids on a tab are left alone.
                    If TypeOf subc Is TabPage Then
                        subc.BackColor = TPbcolor
                        subc.ForeColor = TPfcolor
                        For Each subc1 As Control In subc.Controls

                            If TypeOf subc1 Is TextBox Then       '' Textbox Clr
                                subc1.BackColor = tbbcolor
                                subc1.ForeColor = tbfcolor

                            End If
                            If TypeOf subc1 Is Label Then
                                subc1.BackColor = lbbcolor
                                subc1.ForeColor = lbfcolor
                            End If
                            ' One check covers both button types here, whereas the other
                            ' containers test them separately.
                            If TypeOf subc1 Is Button Or TypeOf subc1 Is Telerik.WinControls.UI.RadButton Then       '' Button Clr
                                subc1.BackColor = btnbcolor
                                subc1.ForeColor = btnfcolor
                            End If
                            If TypeOf subc1 Is ComboBox Then        '' Comboobx Clr
                                subc1.BackColor = tbbcolor
                                subc1.ForeColor = tbfcolor
                            End If

                        Next
                    End If
                Next
            End If
        Next

    End Sub

End Module
