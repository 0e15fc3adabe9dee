''' <summary>Master data: customer types, customers, POS link, customer code, products, sets, price lists.</summary>
Public Class MasterDataTests
    ''' <summary>
    ''' Shared, so the count carries over between the fresh class instances xUnit makes for each
    ''' test. Interlocked keeps the suffixes distinct if tests run on several threads.
    ''' </summary>
    Private Shared Seq As Integer

    ''' <summary>A name no earlier run or call has used.</summary>
    Private Function Unique(ByVal Prefix As String) As String
        ' Db.Unique builds the base name from the prefix, and the counter tells apart calls within
        ' one run. In a fresh run, the first two Unique("PL") calls end in 1 and 2.
        Return Db.Unique(Prefix) & Threading.Interlocked.Increment(Seq)
    End Function

    ''' <summary>The values as text joined by |.</summary>
    Private Function J(ParamArray Values() As Object) As String
        ' Each value is turned to text before joining. For example, J(7, "GROSIR", "5000000.00")
        ' gives "7|GROSIR|5000000.00", so a whole row can be compared in one assertion.
        Return String.Join("|", Values)
    End Function

    ''' <summary>Inserts a live row (column, value, ...: the first pair is its name) and gives its id.</summary>
    Private Function Insert(ByVal Table As String, ByVal IdCol As String, ParamArray ColValue() As String) As String
        ' ColValue alternates column and value, so the even positions are the column names. With
        ' six entries, the columns are entries 0, 2 and 4.
        Dim Cols = Enumerable.Range(0, ColValue.Length \ 2).Select(Function(i) ColValue(2 * i))
        ' Each value is sent as a parameter named after its column. The same alternating array
        ' goes to Db.Rows, in the name, value order the other Db calls in this class use.
        Db.Rows("insert into " & Table & " (" & String.Join(", ", Cols) & ") values (@" & String.Join(", @", Cols) & ")", ColValue)
        ' The new row is found again by the value of its first column. max(id) takes the newest
        ' row when that name already existed, and the id comes back as text.
        Return Db.Value("select max(" & IdCol & ") from " & Table & " where " & ColValue(0) & " = @v", "v", ColValue(1))
    End Function

    ''' <summary>
    ''' The customer gets type TOKO and, unless given, empty text for its price-list id and name.
    ''' </summary>
    Private Function NewCustomer(ByVal Name As String, Optional ByVal PLID As String = "", Optional ByVal PLName As String = "") As String
        Return Insert("ax_customer", "custid", "custname", Name, "plid", PLID, "plname", PLName, "custtypename", "TOKO")
    End Function

    ''' <summary>Searches the screen's list (tbsearch, btnSearch) and clicks a cell of the first row.</summary>
    Private Sub SearchAndClick(ByVal F As Form, ByVal Keyword As String, ByVal ColName As String)
        ' Controls(name) looks only at the form's direct children. These screens must therefore
        ' keep DGV1, tbsearch and btnSearch at their top level, unlike Add, which searches nested
        ' controls.
        Dim Grid As DataGridView = F.Controls("DGV1")
        F.Controls("tbsearch").Text = Keyword
        CType(F.Controls("btnSearch"), Button).PerformClick()
        ' Row 0 is taken as the hit, so the keyword should match one row only; the Unique names
        ' give that.
        Screens.ClickCell(Grid, 0, ColName)
    End Sub

    <Fact>
    Public Sub PriceListIsAddedEditedInItsDialogAndDeleted()
        ' The screen is opened under the same key and tab caption that AddScreens uses for it.
        Dim F As FPriceListMaster = Office.Open(Of FPriceListMaster)("NPriceListMaster", "PRICELIST - MASTER", 21)
        Dim Name As String = Unique("GROSIR")
        ' UI.Answer runs the steps and gives back the texts of the message boxes they raised. An
        ' empty list means the add went through without a prompt.
        Assert.Empty(UI.Answer(Sub()
                                   F.tbplname.Text = Name
                                   F.rbyes.Checked = True
                                   F.BtnAdd.PerformClick()
                               End Sub))
        ' The yes radio is saved as caneditdisc 'T', and a live row has an empty status. An empty
        ' id would mean the add wrote nothing.
        Dim ID As String = Db.Value("select plid from ax_pricelist where plname = @n and caneditdisc = 'T' and status = ''", "n", Name)
        Assert.NotEqual("", ID)

        ' Clicking the row's select cell opens the edit dialog, and the checks then run against
        ' that dialog.
        Assert.Empty(UI.Answer(Sub() Screens.Dialog(Of FPriceListMasterEdit)(Sub() SearchAndClick(F, Name, "ColSel"),
                                                                          Sub(E)
                                                                              Assert.Equal(Name, E.tbprodname.Text)
                                                                              Assert.True(E.rbyes.Checked)
                                                                              ' The dialog opened on yes; switching to no is what
                                                                              ' is saved next.
                                                                              E.rbno.Checked = True
                                                                              E.BtnAdd.PerformClick()
                                                                          End Sub)))
        ' The no radio is stored as 'F', and the list shows the same flag as TIDAK.
        Assert.Equal("F", Db.Value("select caneditdisc from ax_pricelist where plid = @id", "id", ID))
        UI.Run(Sub() Assert.Equal("TIDAK", F.DGV1.Rows(0).Cells("caneditdisc").Value))

        ' The delete cell asks for confirmation, and UI.Answer replies YES to it.
        Assert.Equal({"Hapus Pricelist?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        ' The row is kept and marked with status D rather than removed.
        Assert.Equal("D", Db.Value("select status from ax_pricelist where plid = @id", "id", ID))
        ' With the search still on this unique name, the grid then has no rows.
        UI.Run(Sub() Assert.Equal(0, F.DGV1.Rows.Count))
    End Sub

    <Fact>
    Public Sub CustomerTypeEditWarnsOfANewPriceListAndLeavesSavedCustomersAlone()
        ' Two fresh price lists: the type starts on the first and is later moved to the second.
        Dim PL1 As String = Unique("PL"), PL2 As String = Unique("PL")
        Dim PL1ID As String = Insert("ax_pricelist", "plid", "plname", PL1)
        Dim PL2ID As String = Insert("ax_pricelist", "plid", "plname", PL2)
        Dim F As FCustomerType = Office.Open(Of FCustomerType)("NCustomerType", "CUSTOMER - TIPE", 1)
        Dim Name As String = Unique("TOKO")
        Assert.Empty(UI.Answer(Sub()
                                   F.tbcusttype.Text = Name
                                   PickRow(F.cbpricelist, "plid", PL1ID)
                                   F.cbpaymenttype.Text = "CREDIT"
                                   ' Typed as 5000000, the plafon reads back as 5000000.00 from
                                   ' the database.
                                   F.tbplafon.Text = "5000000"
                                   F.BtnAdd.PerformClick()
                               End Sub))
        Dim T As DataRow = Db.Rows("select * from ax_customertype where custtypename = @n and status = ''", "n", Name).Rows(0)
        ' The type stores the chosen price list's id and name, together with the payment type and
        ' plafon.
        Assert.Equal(J(PL1ID, PL1, "CREDIT", "5000000.00"), J(T("defpricelistid"), T("defpricelistname"), T("defpaymenttype"), T("defplafon")))
        ' A customer saved on the first list, so the test can show a later type edit does not
        ' touch it.
        Dim Cust As String = NewCustomer(Unique("TOKO MAJU "), PL1ID, PL1)

        ' The confirm text spans two lines joined by vbCrLf, and the compared message must match
        ' it exactly.
        Dim Warning As String = "Perubahan Pricelist tidak merubah data customer yang sudah tersimpan" & vbCrLf & "Lanjutkan"
        ' EditTo reopens the type, checks it still shows its saved list and payment type, picks
        ' the second list and saves. Answer replies to the confirm box that follows.
        Dim EditTo = Function(Answer As String) UI.Answer(Sub() Screens.Dialog(Of FCustomerTypeEdit)(Sub() SearchAndClick(F, Name, "ColSel"),
                                                                                                  Sub(E)
                                                                                                      Assert.Equal(PL1, E.cbpricelist.Text)
                                                                                                      Assert.Equal("CREDIT", E.cbpaymenttype.Text)
                                                                                                      PickRow(E.cbpricelist, "plid", PL2ID)
                                                                                                      E.BtnAdd.PerformClick()
                                                                                                  End Sub), Answer)
        ' Replying NO to the warning leaves the type on the first list.
        Assert.Equal({Warning}, EditTo("NO"))
        Assert.Equal(PL1, Db.Value("select defpricelistname from ax_customertype where custtypename = @n", "n", Name))
        ' Replying YES saves the second list's id and name on the type.
        Assert.Equal({Warning}, EditTo("YES"))
        Assert.Equal(PL2ID & " " & PL2, Db.Value("select concat(defpricelistid, ' ', defpricelistname) from ax_customertype where custtypename = @n", "n", Name))
        ' The saved customer still carries the first list's id, as the warning says.
        Assert.Equal(PL1ID, Db.Value("select plid from ax_customer where custid = @id", "id", Cust))
        ' The list on the screen is refreshed to the new price-list name.
        UI.Run(Sub() Assert.Equal(PL2, F.DGV1.Rows(0).Cells("defpricelistname").Value))

        ' Deleting the type also asks first, and YES marks it with status D.
        Assert.Equal({"Hapus Tipe Customer?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        Assert.Equal("D", Db.Value("select status from ax_customertype where custtypename = @n", "n", Name))
    End Sub

    <Fact>
    Public Sub CustomerTakesItsTypeDefaultsIsFoundByTheOrderSearchAndIsEdited()
        Dim PL As String = Unique("GROSIR")
        Dim PLID As String = Insert("ax_pricelist", "plid", "plname", PL)
        Dim TypeName As String = Unique("TOKO")
        ' The type row carries the defaults the customer screen copies: a price list, CREDIT and a
        ' plafon of 5000000.
        Dim TypeID As String = Insert("ax_customertype", "custtypeid", "custtypename", TypeName, "defpricelistid", PLID, "defpricelistname", PL, "defpaymenttype", "CREDIT", "defplafon", "5000000")
        Dim F As FCustomerMaster = Office.Open(Of FCustomerMaster)("NCustomerMaster", "CUSTOMER - MASTER", 2)
        Dim Name As String = Unique("TOKO MAJU ")
        Dim Fields As New Dictionary(Of String, String) From {
            {"custname", Name}, {"custcategory", "RETAIL"}, {"custemail", "toko@maju.test"}, {"custphone", "0812"},
            {"addrtoname", "GUDANG MAJU"}, {"addrtoaddress", "JL. KOPI 1"}, {"invtoname", "PT MAJU"},
            {"invtoaddress", "JL. KOPI 2"}, {"invtononpwp", "01.234.567"}, {"invtonoktp", "3171000"}}
        Assert.Empty(UI.Answer(Sub()
                                   PickRow(F.cbcusttype, "custtypeid", TypeID)
                                   ' Picking the type fills all three defaults at once, with the
                                   ' plafon shown with group separators as 5,000,000.
                                   Assert.Equal({PL, "CREDIT", "5,000,000"}, {F.cbpricelist.Text, F.cbpaymenttype.Text, F.tbplafon.Text})
                                   ' Each Box.Key is matched against the Fields keys, which are
                                   ' ax_customer column names (checked after the save). Only those
                                   ' boxes are filled, and the picked defaults are left as they
                                   ' are.
                                   For Each Box In F.FieldBoxes()
                                       If Fields.ContainsKey(Box.Key) Then Box.Value.Text = Fields(Box.Key)
                                   Next
                                   F.BtnAdd.PerformClick()
                               End Sub))
        Dim C As DataRow = Db.Rows("select * from ax_customer where custname = @n and status = ''", "n", Name).Rows(0)
        ' Each typed field lands, unchanged, in the column of the same name.
        For Each Pair In Fields
            Assert.Equal(Pair.Value, C(Pair.Key))
        Next
        ' The type and its defaults are copied into the customer's own columns, with the plafon as
        ' 5000000.00.
        Assert.Equal(J(TypeID, TypeName, PLID, PL, "CREDIT", "5000000.00"), J(C("custtypeid"), C("custtypename"), C("plid"), C("plname"), C("custpaymenttype"), C("custplafon")))

        ' The search screen is built and shown directly on the UI thread. Since the name is
        ' unique, exactly one row is expected, showing the customer's type and price list.
        UI.Run(Sub()
                   Dim S As New FSearchCustomer
                   S.Show()
                   S.tbkeyword.Text = Name
                   S.BtnSearch.PerformClick()
                   Assert.Equal(1, S.DGV1.Rows.Count)
                   Assert.Equal(J(Name, TypeName, PL), J(S.DGV1.Rows(0).Cells("custname").Value, S.DGV1.Rows(0).Cells("custtype").Value, S.DGV1.Rows(0).Cells("plname").Value))
                   S.Close()
               End Sub)

        ' Selecting the row loads the saved values back into the form, including the formatted
        ' plafon and the price list.
        Assert.Empty(UI.Answer(Sub()
                                   SearchAndClick(F, Name, "ColSel")
                                   Assert.Equal({"PT MAJU", "5,000,000", PL}, {F.tbinvtoname.Text, F.tbplafon.Text, F.cbpricelist.Text})
                                   F.tbcustemail.Text = "kantor@maju.test"
                                   F.BtnEdit.PerformClick()
                               End Sub))
        ' Only the email was changed. plid is read alongside it to show the edit kept the price
        ' list.
        Assert.Equal("kantor@maju.test " & PLID, Db.Value("select concat(custemail, ' ', plid) from ax_customer where custid = @id", "id", C("custid")))

        Assert.Equal({"Hapus Customer?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        ' The customer is kept with status D after the confirmed delete.
        Assert.Equal("D", Db.Value("select status from ax_customer where custid = @id", "id", C("custid")))
    End Sub

    <Fact>
    Public Sub CustomerIsLinkedToAPosOutletByItsCodeAndUnlinked()
        Dim Code As String = Unique("OUT")
        ' An outlet with a fresh code, which the link screen looks up by code.
        Dim OutletID As String = Insert("pos_outlet", "outletid", "outletcode", Code, "outletname", "OUTLET KOPI")
        Dim Name As String = Unique("TOKO MAJU ")
        Dim Cust As String = NewCustomer(Name)
        Dim F As FCustomerAuthCode = Office.Open(Of FCustomerAuthCode)("NCustomerAuthCode", "CUSTOMER - LINK ke POS", 3)
        ' Link selects the customer, types an outlet code and links. It gives back the messages
        ' raised.
        Dim Link = Function(OutletCode As String) UI.Answer(Sub()
                                                                SearchAndClick(F, Name, "ColSel")
                                                                F.tboutletcode.Text = OutletCode
                                                                F.BtnLink.PerformClick()
                                                            End Sub)
        ' A code with an extra X matches no outlet and gives one message.
        Assert.Equal({"Outlet Tidak Ditemukan"}, Link(Code & "X"))
        Assert.Empty(Link(Code))
        ' concat_ws skips NULLs but keeps empty strings. Four empty columns therefore read as
        ' "|||", and a linked row reads as source|id|code|name.
        Dim Legacy As String = "select concat_ws('|', legacysource, legacyid, legacycode, legacyname) from ax_customer where custid = @id"
        ' Linking copies the outlet's id, code and name into the customer, with a fixed source
        ' text.
        Assert.Equal("SCUTOPOSOUTLET|" & OutletID & "|" & Code & "|OUTLET KOPI", Db.Value(Legacy, "id", Cust))
        ' The list shows the linked outlet's name in its legacyname column.
        UI.Run(Sub() Assert.Equal("OUTLET KOPI", F.DGV1.Rows(0).Cells("legacyname").Value))

        Assert.Equal({"Hapus Link POS?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        ' Unlinking leaves all four columns as empty text, which concat_ws joins into three bars.
        Assert.Equal("|||", Db.Value(Legacy, "id", Cust))
    End Sub

    <Fact>
    Public Sub CustomerCodeIsChangedAndACodeInUseIsRefused()
        Dim Name1 As String = Unique("TOKO A "), Name2 As String = Unique("TOKO B ")
        ' Two customers, so a code held by one can be offered to the other.
        Dim Cust1 As String = NewCustomer(Name1), Cust2 As String = NewCustomer(Name2)
        Dim Code As String = Unique("C")
        Dim F As FCustomerEditCustCode = Office.Open(Of FCustomerEditCustCode)("NCustomerEditCustCode", "CUSTOMER - EDIT KODE", 4)
        ' SetCode selects the customer by name, types the code and saves. It gives back the
        ' messages raised.
        Dim SetCode = Function(Name As String, NewCode As String) UI.Answer(Sub()
                                                                                SearchAndClick(F, Name, "ColSel")
                                                                                F.tbcustcode.Text = NewCode
                                                                                F.BtnEdit.PerformClick()
                                                                            End Sub)
        Assert.Empty(SetCode(Name1, Code))
        Assert.Equal(Code, Db.Value("select custcode from ax_customer where custid = @id", "id", Cust1))
        ' The code the first customer now holds is refused for the second.
        Assert.Equal({"Kode Customer SUDAH TERDAFTAR"}, SetCode(Name2, Code))
        ' An empty code is refused with its own message.
        Assert.Equal({"Isi Kode Customer"}, SetCode(Name2, ""))
        ' Both refusals left the second customer's code empty; a new customer has no code.
        Assert.Equal("", Db.Value("select custcode from ax_customer where custid = @id", "id", Cust2))
    End Sub

    <Fact>
    Public Sub ProductIsAddedEditedAndDeleted()
        Dim F As FProductMaster = Office.Open(Of FProductMaster)("NProductMaster", "PRODUCT MASTER", 11)
        Dim Name As String = Unique("KOPI 200G ")
        Assert.Empty(UI.Answer(Sub()
                                   F.tbprodname.Text = Name
                                   F.tbprodunit.Text = "PCS"
                                   F.cbprodcategory.Text = "MINUMAN"
                                   F.BtnAdd.PerformClick()
                               End Sub))
        ' Reads id, unit, category and status as one text. A live product ends in an empty status,
        ' as in 42|PCS|MINUMAN|.
        Dim Product As String = "select concat_ws('|', prodid, produnit, prodcategory, status) from ax_product where prodname = @n"
        Dim ID As String = Db.Value("select prodid from ax_product where prodname = @n", "n", Name)
        Assert.Equal(ID & "|PCS|MINUMAN|", Db.Value(Product, "n", Name))

        Assert.Empty(UI.Answer(Sub()
                                   SearchAndClick(F, Name, "ColSel")
                                   ' The name cannot be changed in edit mode. The edit touches
                                   ' only the unit, and the lookup by name stays valid.
                                   Assert.True(F.tbprodname.ReadOnly)
                                   F.tbprodunit.Text = "BOX"
                                   F.BtnEdit.PerformClick()
                               End Sub))
        Assert.Equal(ID & "|BOX|MINUMAN|", Db.Value(Product, "n", Name))

        Assert.Equal({"Hapus Product?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        ' Deletion keeps the row and sets its status to D.
        Assert.Equal(ID & "|BOX|MINUMAN|D", Db.Value(Product, "n", Name))
    End Sub

    <Fact>
    Public Sub SetGetsAndLosesComponentsWhichTheDetailViewShows()
        Dim Kopi As String = Unique("KOPI "), Gula As String = Unique("GULA ")
        ' Two products to put into the set as its components.
        Dim KopiID As String = Insert("ax_product", "prodid", "prodname", Kopi, "produnit", "PCS")
        Dim GulaID As String = Insert("ax_product", "prodid", "prodname", Gula, "produnit", "PCS")
        Dim F As FProductSetMaster = Office.Open(Of FProductSetMaster)("NProductSetMaster", "PRODUCT SET MASTER", 12)
        Dim Name As String = Unique("PAKET KOPI ")
        Assert.Empty(UI.Answer(Sub()
                                   F.tbprodsetname.Text = Name
                                   F.BtnAdd.PerformClick()
                               End Sub))
        ' The live row of the new set; an empty id would mean the add wrote nothing.
        Dim SetID As String = Db.Value("select prodsetid from ax_productset where prodsetname = @n and status = ''", "n", Name)
        Assert.NotEqual("", SetID)

        ' AddItem picks the product, types the quantity and adds it to the selected set. It gives
        ' back the messages raised.
        Dim AddItem = Function(ProdID As String, Qty As String) UI.Answer(Sub()
                                                                              PickRow(F.cbproduct, "prodid", ProdID)
                                                                              F.tbqty.Text = Qty
                                                                              F.BtnAddItem.PerformClick()
                                                                          End Sub)
        ' The set must be selected first, since AddItem adds to the selected set.
        UI.Run(Sub() SearchAndClick(F, Name, "ColSel"))
        Assert.Empty(AddItem(KopiID, "2"))
        Assert.Empty(AddItem(GulaID, "1"))
        ' A product already in the set is refused, even with a different quantity.
        Assert.Equal({"Product Sudah Ada Di Paket"}, AddItem(KopiID, "3"))
        ' A quantity of 0 is refused as if none were given.
        Assert.Equal({"Isi Qty"}, AddItem(GulaID, "0"))
        ' Gula's row is found by name rather than by its position in the detail grid.
        Assert.Equal({"Hapus Isi Paket?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV2, Screens.FindRow(F.DGV2, "prodname", Gula), "ColDel"), "YES"))
        Dim Live = Db.Rows("select prodid, prodname, qty from ax_productset_detail where prodsetid = @id and status = ''", "id", SetID)
        ' Single fails unless exactly one live component remains. Passing ItemArray straight to
        ' J's ParamArray gives, for example, 42|KOPI 1|2.00.
        Assert.Equal(J(KopiID, Kopi, "2.00"), J(Live.Rows.Cast(Of DataRow).Single().ItemArray))
        ' The detail grid drops the deleted component at once.
        UI.Run(Sub() Assert.Equal(1, F.DGV2.Rows.Count))

        ' The view dialog shows the set's name and its live components under its own column names.
        Assert.Empty(UI.Answer(Sub() Screens.Dialog(Of FViewDetailSet)(Sub() F.BtnView.PerformClick(),
                                                                    Sub(V)
                                                                        Assert.Equal(Name, V.tbprodsetname.Text)
                                                                        Assert.Equal(1, V.DGV2.Rows.Count)
                                                                        Assert.Equal(J(Kopi, "2.00"), J(V.DGV2.Rows(0).Cells("prodnameb").Value, V.DGV2.Rows(0).Cells("qtyb").Value))
                                                                    End Sub)))

        ' Deleting the set itself asks first, and YES sets its status to D.
        Assert.Equal({"Hapus Paket?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, 0, "ColDel"), "YES"))
        Assert.Equal("D", Db.Value("select status from ax_productset where prodsetid = @id", "id", SetID))
    End Sub

    <Fact>
    Public Sub PricesAreSetForAProductAndASetAndUnsetMakesARowInactive()
        ' A bare suffix shared by the price list, product and set. Searching for it finds exactly
        ' this test's two items.
        Dim U As String = Unique("")
        Dim PL As String = "GROSIR " & U
        Dim PLID As String = Insert("ax_pricelist", "plid", "plname", PL)
        ' A VB string literal has no escapes, so this name holds a real backslash, and the
        ' searches must handle it.
        Dim KopiID As String = Insert("ax_product", "prodid", "prodname", "KOPI\200G " & U, "produnit", "PCS")
        Dim SetID As String = Insert("ax_productset", "prodsetid", "prodsetname", "PAKET KOPI " & U)
        Dim F As FPricelistSetPrice = Office.Open(Of FPricelistSetPrice)("NPriceListSetPrice", "PRICELIST - SET HARGA", 22)
        UI.Run(Sub()
                   ' The price list is chosen and set before searching, so the items shown are
                   ' priced against it.
                   PickRow(F.cbpricelist, "plid", PLID)
                   F.BtnSetPricelist.PerformClick()
                   F.tbsearch.Text = U
                   F.BtnSearch.PerformClick()
                   ' The product and the set both appear, since both names end in the suffix.
                   Assert.Equal(2, F.DGV1.Rows.Count)
               End Sub)
        ' SetPrice picks the item by its select cell and fills price, a 5 percent discount and the
        ' multiplier. It clears the total box and saves, or unsets when Unset is true.
        Dim SetPrice = Function(Item As String, Price As String, Multiplier As String, Unset As Boolean) UI.Answer(Sub()
                                                                                                 Screens.ClickContent(F.DGV1, Screens.FindRow(F.DGV1, "prodname", Item & U), "ColSel")
                                                                                                 F.tbproddefprice.Text = Price
                                                                                                 F.tbproddiscp.Text = "5"
                                                                                                 F.tbmultiplier.Text = Multiplier
                                                                                                 F.tbtotalbp.Text = ""
                                                                                                 If Unset Then F.BtnUnset.PerformClick() Else F.BtnAdd.PerformClick()
                                                                                             End Sub)
        ' An item without a price yet comes with an empty multiple, which is refused.
        Assert.Equal({"Cek Data Keliapatan"}, SetPrice("KOPI\200G ", "25000", "", False))
        ' With a multiplier of 2, the product's price is saved.
        Assert.Equal({"Data Disimpan"}, SetPrice("KOPI\200G ", "25000", "2", False))
        ' The set's price is saved the same way.
        Assert.Equal({"Data Disimpan"}, SetPrice("PAKET KOPI ", "48000", "2", False))
        ' Saving the product again with a new price is what is tested next.
        Assert.Equal({"Data Disimpan"}, SetPrice("KOPI\200G ", "26000", "2", False))
        ' Both saved items show as AKTIF in the grid.
        UI.Run(Sub() Assert.Equal({"AKTIF", "AKTIF"}, {"KOPI\200G ", "PAKET KOPI "}.Select(Function(x) F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", x & U)).Cells("isactive").Value)))

        Dim Row As String = "select concat_ws('|', pltype, prodid, prodname, prodsetid, prodsetname, plname, defprice, defdiscp, prodmultiplier, isactive) from pl_pricelist where plid = @pl and status = '' and pltype = @t"
        ' Only one PRODUCT row exists for this list after two saves, so the repeat save updated it
        ' in place.
        Assert.Equal("1", Db.Value("select count(*) from pl_pricelist where plid = @pl and pltype = 'PRODUCT'", "pl", PLID))
        ' A PRODUCT row fills prodid and leaves the set columns as 0 and empty. The latest price
        ' 26000 reads as 26000.00, discount 5 as 5.00, multiplier 2, and isactive T.
        Assert.Equal("PRODUCT|" & KopiID & "|KOPI\200G " & U & "|0||" & PL & "|26000.00|5.00|2|T", Db.Value(Row, "pl", PLID, "t", "PRODUCT"))
        ' A SET row is the mirror: prodid 0, no product name, and the set's id and name.
        Assert.Equal("SET|0||" & SetID & "|PAKET KOPI " & U & "|" & PL & "|48000.00|5.00|2|T", Db.Value(Row, "pl", PLID, "t", "SET"))
        ' The grid shows the new price with a group separator, as 26,000.
        UI.Run(Sub() Assert.Equal("26,000", F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", "KOPI\200G " & U)).Cells("defprice").Value))

        ' Unset still saves, and it answers with the same message as a save.
        Assert.Equal({"Data Disimpan"}, SetPrice("KOPI\200G ", "26000", "2", True))
        ' Unset keeps the row and turns isactive to F.
        Assert.Equal("F", Db.Value("select isactive from pl_pricelist where plid = @pl and pltype = 'PRODUCT'", "pl", PLID))
        UI.Run(Sub()
                   ' The grid shows TIDAK AKTIF right after the unset, and a fresh search shows
                   ' the same while the set stays AKTIF.
                   Assert.Equal("TIDAK AKTIF", F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", "KOPI\200G " & U)).Cells("isactive").Value)
                   F.BtnSearch.PerformClick()
                   Assert.Equal("TIDAK AKTIF", F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", "KOPI\200G " & U)).Cells("isactive").Value)
                   Assert.Equal("AKTIF", F.DGV1.Rows(Screens.FindRow(F.DGV1, "prodname", "PAKET KOPI " & U)).Cells("isactive").Value)
               End Sub)

        ' An item that a new search has left out is saved; the rows shown stay as they are.
        Assert.Equal({"Data Disimpan"}, UI.Answer(Sub()
                                                      Screens.ClickContent(F.DGV1, Screens.FindRow(F.DGV1, "prodname", "KOPI\200G " & U), "ColSel")
                                                      F.tbsearch.Text = "PAKET KOPI " & U
                                                      F.BtnSearch.PerformClick()
                                                      F.BtnAdd.PerformClick()
                                                  End Sub))
        ' After the hidden product is saved, the set's shown row still has its own price and
        ' multiplier. CStr turns the cells into text, so the multiplier compares as "2".
        UI.Run(Sub() Assert.Equal({"PAKET KOPI " & U, "48,000", "2"}, {"prodname", "defprice", "prodmultiplier"}.Select(Function(c) CStr(F.DGV1.Rows(0).Cells(c).Value))))
    End Sub

    ''' <summary>Opens the add screens in one office window: screen key, tab caption.</summary>
    Private Function AddScreens() As Dictionary(Of String, Form)
        ' Office.Window is given the same numbers the Office.Open calls use for these five
        ' screens, so each screen can be opened as a tab.
        Dim Main As FXMainoffice = Office.Window(1, 2, 11, 12, 21)
        Dim Forms As New Dictionary(Of String, Form)
        UI.Run(Sub()
                   For Each Screen In {"NPriceListMaster|PRICELIST - MASTER", "NCustomerType|CUSTOMER - TIPE", "NCustomerMaster|CUSTOMER - MASTER", "NProductMaster|PRODUCT MASTER", "NProductSetMaster|PRODUCT SET MASTER"}
                       ' CreatedForm selects the tab it opens, so the selected page's form is the
                       ' screen just made.
                       Main.CreatedForm(Screen.Split("|"c)(0), Screen.Split("|"c)(1))
                       ' The forms are keyed by screen key, which is the text before the bar.
                       Forms(Screen.Split("|"c)(0)) = Screens.FormInPage(Main.PVMain.SelectedPage)
                   Next
               End Sub)
        Return Forms
    End Function

    ''' <summary>Shows the screen's tab, fills its fields (control name, text, ...) and clicks TAMBAH.</summary>
    Private Function Add(ByVal F As Form, ParamArray NameText() As String) As List(Of String)
        Return UI.Answer(Sub()
                             ' The form's grandparent is taken as its TabPage. Selecting that page
                             ' brings the screen to the front before it is filled, as a user
                             ' would.
                             Dim Page As TabPage = F.Parent.Parent
                             CType(Page.Parent, TabControl).SelectedTab = Page
                             ' NameText alternates control name and text, and Step 2 visits each
                             ' pair. Four entries give i = 0 and 2, and an odd last name is
                             ' skipped.
                             For i = 0 To NameText.Length - 2 Step 2
                                 ' Find with True also searches nested containers, and the first
                                 ' match is used. A name that matches nothing makes the index
                                 ' fail.
                                 F.Controls.Find(NameText(i), True)(0).Text = NameText(i + 1)
                             Next
                             ' BtnAdd is looked up among the screen's direct children only.
                             CType(F.Controls("BtnAdd"), Button).PerformClick()
                         End Sub)
    End Function

    <Fact>
    Public Sub EmptyFieldsAreRefusedWithAMessage()
        ' One window serves every case, so each refused add leaves its screen for the next call.
        Dim S = AddScreens()
        Dim Name As String = Unique("KOSONG")
        ' A price-list name of one space is refused as empty.
        Assert.Equal({"Isi Nama Pricelist"}, Add(S("NPriceListMaster"), "tbplname", " "))
        Assert.Equal({"Isi Tipe Customer"}, Add(S("NCustomerType"), "tbcusttype", ""))
        ' With a type name but no price list picked, the next check is the one that speaks.
        Assert.Equal({"Pilih Pricelist"}, Add(S("NCustomerType"), "tbcusttype", Name))
        Assert.Equal({"Isi Nama Customer"}, Add(S("NCustomerMaster"), "tbcustname", ""))
        Assert.Equal({"Pilih Tipe Customer"}, Add(S("NCustomerMaster"), "tbcustname", Name))
        ' With the unit filled, the empty name is the only thing missing; the next line swaps
        ' them.
        Assert.Equal({"Isi Nama Product"}, Add(S("NProductMaster"), "tbprodname", "", "tbprodunit", "PCS"))
        Assert.Equal({"Isi Satuan"}, Add(S("NProductMaster"), "tbprodname", Name, "tbprodunit", ""))
        Assert.Equal({"Isi Nama Paket"}, Add(S("NProductSetMaster"), "tbprodsetname", ""))
        ' The three counts are summed, so 0 shows that none of the refused adds wrote a type,
        ' customer or product under the fresh name.
        Assert.Equal("0", Db.Value("select (select count(*) from ax_customertype where custtypename = @n) + (select count(*) from ax_customer where custname = @n) + (select count(*) from ax_product where prodname = @n)", "n", Name))
    End Sub

    <Fact>
    Public Sub DuplicateNamesAreRefused()
        Dim Name As String = Unique("SAMA")
        Insert("ax_pricelist", "plid", "plname", Name)
        ' A name already in ax_pricelist is refused when added through the screen.
        Assert.Equal({"Pricelist SUDAH TERDAFTAR"}, Add(Office.Open(Of FPriceListMaster)("NPriceListMaster", "PRICELIST - MASTER", 21), "tbplname", Name))
        ' The refusal added no second row.
        Assert.Equal("1", Db.Value("select count(*) from ax_pricelist where plname = @n", "n", Name))
    End Sub
End Class
