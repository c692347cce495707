''' <summary>
''' The STORES menu on the database schema.sql makes: item categories, groups and items, the MRN
''' that receives them from a supplier, and the stock ledger of an item.
''' </summary>
<Collection("App")>
Public Class StoresTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so App.Start runs before every test in this class
    ''' too.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>Calls a control's protected On... method, as the user's key or click does.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod looks for the overload whose single parameter is exactly the runtime type of
        ' e. For example, a KeyEventArgs finds OnKeyUp(KeyEventArgs) and a MouseEventArgs finds
        ' OnMouseDown(MouseEventArgs). If no overload has that exact type, GetMethod returns
        ' Nothing and Invoke throws.
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal text As String)
        ' FindStringExact returns -1 when no item matches, and SelectedIndex accepts -1 as no
        ' selection. A missing entry therefore fails only at a later assertion, not here.
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    ''' <summary>Types text in a search box, then clicks the name (column 1) of the first row the list shows.</summary>
    Private Shared Sub Search(ByVal box As TextBox, ByVal list As DataGridView, ByVal text As String)
        box.Text = text
        ' Raising OnKeyUp fires the box's KeyUp event as a typed key would. The key itself is
        ' arbitrary; the text set above is what gets searched.
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.A))
        ' The cell event is for column 1 of row 0, the first row the suggestion list shows after
        ' the search.
        Raise(list, "OnCellContentClick", New DataGridViewCellEventArgs(1, 0))
    End Sub

    ''' <summary>The stage, unit and GST lists schema.sql ships let a category, a group and an item be added, and the MRN keeps a rate of 2.50.</summary>
    <Fact>
    Public Sub CategoryItemAndMrnWithAFractionalRateAreMadeFromTheScreens()
        ' Handlers must be registered before the click that opens the dialog. The dialog is modal,
        ' so that click does not return until Ui has given the form to its handler and closed it.
        Ui.OnDialog(Of frmItemCategoryAdd)(Sub(f)
                                               f.txtTable.Text = "Medicines"
                                               ' The stage, unit and GST entries picked in these
                                               ' dialogs come from the lists schema.sql ships; each
                                               ' Pick gives -1 if a name is absent.
                                               Pick(f.cmbStage, "Finished Goods")
                                               f.cmdSave.PerformClick()
                                           End Sub)
        Ui.Run(Sub() CType(App.OpenMenu("btnStore", "Item Categories"), frmItemCategoryList).Button1.PerformClick())
        Ui.OnDialog(Of frmItemGroupAdd)(Sub(f)
                                            f.txtItemGroup.Text = "Tablets"
                                            Pick(f.cmbCat, "Medicines")
                                            f.cmdSaveKOT.PerformClick()
                                        End Sub)
        Ui.Run(Sub() CType(App.OpenMenu("btnStore", "Item Groups"), frmItemGroupList).Button1.PerformClick())
        Ui.OnDialog(Of frmItemsMaster)(Sub(f)
                                           f.txtItemName.Text = "Paracetamol 500"
                                           Pick(f.cmbGroup, "Tablets")
                                           Pick(f.cmbCat, "Medicines")
                                           Pick(f.cmbUnit, "Strip")
                                           Pick(f.cmbInUnit, "Box")
                                           Pick(f.cmbGST, "GST 12%")
                                           f.cmdSave.PerformClick()
                                       End Sub)
        Ui.Run(Sub() CType(App.OpenMenu("btnStore", "Items"), frmItemList).Button1.PerformClick())

        ' The supplier handler is registered before the F1 press, which is expected to open
        ' frmSupplierAdd as a modal dialog. The new supplier is then found by the search that
        ' follows.
        Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
        Ui.OnDialog(Of frmSupplierAdd)(Sub(f)
                                           f.txtName.Text = "Stores Pharma"
                                           f.cmdSave.PerformClick()
                                       End Sub)
        Ui.Run(Sub()
                   Raise(mrn.txtPartyName, "OnKeyDown", New KeyEventArgs(Keys.F1))
                   Search(mrn.txtPartyName, mrn.DataGridView2, "Stores Pharma")
                   mrn.txtBillNo.Text = "5501"
                   Search(mrn.txtName, mrn.DataGridView2, "Paracetamol 500")
                   mrn.txtQty.Text = "10"
                   ' With quantity 10 and rate 2.50, the line amount is 25.00. The fractional rate
                   ' must survive both the add and the save.
                   mrn.txtRate.Text = "2.50"
                   mrn.cmdAdd.PerformClick()
                   mrn.cmdSave.PerformClick()
               End Sub)
        ' One row per MRN line of bill 5501. The joins are header to detail to item, then on to
        ' the item's category, stage, unit and GST (levismaster), and the header's supplier.
        Dim saved = App.Rows("Select C.ItemCategoryName,S.Stage_Desc,I.ITEMNAME,U.UnitName,L.levis,P.NAME,D.rate,D.Quantity,D.Amount From stitemsinwardheader H,stitemsinwarddetail D,itemsmaster I,itemcategorymaster C,stage_master S,unitmaster U,levismaster L,supplier P" &
                             " Where H.InwardID=D.InwardID And D.ITEMID=I.ITEMID And I.ITEMCATEGORYID=C.ITEMCATEGORYID And C.sid=S.sid And I.UNITID=U.unitid And I.GSTID=L.LEVISID And H.PartyId=P.PartyId And H.Billno=5501")
        ' Each row's ItemArray is joined with "|". The stored decimals come back with two places,
        ' so the line reads 2.50|10.00|25.00.
        Assert.Equal({"Medicines|Finished Goods|Paracetamol 500|Strip|GST 12%|Stores Pharma|2.50|10.00|25.00"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    ''' <summary>The GST box shows the picked item's rate, and each line is stored with the GSTID and rate of its item; a nil-rated line after a taxed one has no tax.</summary>
    <Fact>
    Public Sub MrnLinesTakeTheGstOfTheirItems()
        Ui.Run(Sub()
                   ' The GSTIDs 2, 3 and 1 match the boxes the test expects to show GST 5%, GST
                   ' 12% and GST 0%.
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GSTID,BRANCHID) Values (9350001,'Gst Five Syrup',2,1),(9350002,'Gst Twelve Gel',3,1),(9350003,'Gst Nil Cream',1,1)")
                   objFun.SaveStrSqlFun("Insert into supplier (PartyId,NAME) Values (9350001,'Gst Traders')")
               End Sub)
        Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
        Dim shown = Ui.Run(Function()
                               Search(mrn.txtPartyName, mrn.DataGridView2, "Gst Traders")
                               mrn.txtBillNo.Text = "5503"
                               Dim boxes As New List(Of String)
                               For Each item In {"Gst Five Syrup", "Gst Twelve Gel", "Gst Nil Cream"}
                                   Search(mrn.txtName, mrn.DataGridView2, item)
                                   ' The GST box is read right after the item is picked, before
                                   ' the line is added, so it shows the rate the pick itself set.
                                   boxes.Add(mrn.cmbGst.Text)
                                   mrn.txtQty.Text = "10"
                                   mrn.txtRate.Text = "10"
                                   mrn.cmdAdd.PerformClick()
                               Next
                               mrn.cmdSave.PerformClick()
                               Return boxes.ToArray()
                           End Function)
        Assert.Equal({"GST 5%", "GST 12%", "GST 0%"}, shown)
        ' Ordering by ITEMID gives the lines in the order they were entered: 9350001, 9350002,
        ' then 9350003.
        Dim saved = App.Rows("Select D.GSTID,D.GSTPER,D.GSTAmt,D.NetAmt From stitemsinwardheader H,stitemsinwarddetail D Where H.InwardID=D.InwardID And H.Billno=5503 Order by D.ITEMID")
        ' Each line is 10 × 10 = 100. At 5% the tax is 5.00 and the net 105.00, and at 12% the tax
        ' is 12.00 and the net 112.00. The nil line last must show 0.00 tax and a net of 100.00,
        ' taking no rate from the line before it.
        Assert.Equal({"2|5.00|5.00|105.00", "3|12.00|12.00|112.00", "1|0.00|0.00|100.00"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    ''' <summary>An MRN opened again (Mode 2) shows its supplier, bill and lines, and saving it keeps its one header under its own id and number.</summary>
    <Fact>
    Public Sub MrnOpenedForEditShowsItsLinesAndSavesUnderItsOwnId()
        Ui.Run(Sub()
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GSTID,BRANCHID) Values (9480001,'Edit Bandage',3,1)")
                   objFun.SaveStrSqlFun("Insert into supplier (PartyId,NAME) Values (9480001,'Edit Traders')")
               End Sub)
        Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
        Ui.Run(Sub()
                   Search(mrn.txtPartyName, mrn.DataGridView2, "Edit Traders")
                   mrn.txtBillNo.Text = "5504"
                   Search(mrn.txtName, mrn.DataGridView2, "Edit Bandage")
                   mrn.txtBatchNo.Text = "B9"
                   mrn.txtQty.Text = "4"
                   mrn.txtRate.Text = "12.50"
                   mrn.cmdAdd.PerformClick()
                   mrn.cmdSave.PerformClick()
               End Sub)
        ' The ids string is "InwardID|InwardNo" of the one saved header. It is compared whole in
        ' the final assertion.
        Dim ids = String.Join("|", App.Rows("Select InwardID,InwardNo From stitemsinwardheader Where Billno=5504").Rows(0).ItemArray)
        Dim shown = Ui.Run(Function()
                               ' Val reads the leading number and stops at "|", so ids such as
                               ' "123|45" give Id 123, the InwardID.
                               Dim f As New frmMRN With {.Mode = 2, .Id = Val(ids)}
                               f.Show()
                               ' Cells 1, 2, 4 and 5 hold the item name, batch, quantity and rate,
                               ' read before the form is saved again.
                               Dim s = f.txtPartyName.Text & "|" & f.lblPartyID.Text & "|" & f.txtBillNo.Text & "|" & f.lblNet.Text & "|" & String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & "/" & r.Cells(2).Value & "/" & r.Cells(4).Value & "/" & r.Cells(5).Value))
                               f.cmdSave.PerformClick()
                               Return s
                           End Function)
        ' Four at 12.50 is 50.00, and GSTID 3 at 12% adds 6.00, giving the net of 56.00. The grid
        ' shows the rate as 12.5 while the database keeps 12.50.
        Assert.Equal("Edit Traders|9480001|5504|56.00|Edit Bandage/B9/4/12.5", shown)
        Dim saved = App.Rows("Select H.InwardID,H.InwardNo,D.ITEMID,D.Quantity,D.rate,D.BatchNo From stitemsinwardheader H,stitemsinwarddetail D Where H.InwardID=D.InwardID And H.Billno=5504")
        ' Exactly one row with the same InwardID and InwardNo means the second save updated the
        ' MRN rather than adding a header.
        Assert.Equal({ids & "|9480001|4.00|12.50|B9"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub

    ''' <summary>Opens STORES › Stock Ledger for the item picked from its suggestions and returns each row as "particulars|receipt".</summary>
    Private Shared Function LedgerOf(ByVal item As String) As String()
        ' A fresh ledger is opened on each call. Button3 fills DataGridView1 for the item picked;
        ' cell 2 is the particulars and cell 4 the receipt.
        Dim ledger = CType(App.OpenMenu("btnStore", "Stock Ledger"), frmStockLedger)
        Return Ui.Run(Function()
                          Search(ledger.txtName, ledger.DataGridView2, item)
                          ledger.Button3.PerformClick()
                          Return ledger.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value & "|" & r.Cells(4).Value)).ToArray()
                      End Function)
    End Function

    ''' <summary>A supplier bill number with letters and leading zeros is stored and shown in the ledger as typed, and a second MRN of that supplier with the same bill number is refused.</summary>
    <Fact>
    Public Sub MrnKeepsABillNumberWithLettersAndRefusesItTwice()
        Ui.Run(Sub()
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GSTID,BRANCHID) Values (9510001,'Bill Text Gloves',1,1)")
                   objFun.SaveStrSqlFun("Insert into supplier (PartyId,NAME) Values (9510001,'Bill Text Traders')")
               End Sub)
        ' The same supplier, bill number and item are entered in two separate MRN forms. Only the
        ' first save is expected to be stored.
        For Each k In {1, 2}
            Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
            Ui.Run(Sub()
                       Search(mrn.txtPartyName, mrn.DataGridView2, "Bill Text Traders")
                       mrn.txtBillNo.Text = "INV-0042"
                       Search(mrn.txtName, mrn.DataGridView2, "Bill Text Gloves")
                       mrn.txtQty.Text = "3"
                       mrn.txtRate.Text = "4"
                       mrn.cmdAdd.PerformClick()
                       mrn.cmdSave.PerformClick()
                   End Sub)
        Next
        ' Ui recorded the refusal's message box, which it closed on its own since no handler was
        ' registered for it.
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Supplier Bill No already exist"))
        Dim saved = App.Rows("Select H.Billno,D.Quantity From stitemsinwardheader H,stitemsinwarddetail D Where H.InwardID=D.InwardID And H.PartyId=9510001")
        ' A single row for this supplier proves the second MRN wrote neither a header nor a line.
        Assert.Equal({"INV-0042|3.00"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
        ' The particulars keep the bill number as typed, letters and leading zero included,
        ' followed by today as dd-MM-yyyy. The receipt is the 3 received.
        Assert.Equal({"Receipt Against MRN INV-0042 Dated " & Today.ToString("dd-MM-yyyy") & "|3"}, LedgerOf("Bill Text Gloves"))
    End Sub

    ''' <summary>A click on the delete icon of an MRN line, answered Yes, removes that line and its amount; the grid keeps one icon column however many lines it has.</summary>
    <Fact>
    Public Sub MrnLineIsDeletedWithItsIcon()
        Ui.Run(Sub() objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GSTID,BRANCHID) Values (9520001,'Icon Splint',1,1),(9520002,'Icon Sling',1,1)"))
        Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
        ' The answer is registered before the click that asks the question. Ui answers Yes and
        ' records the text.
        Ui.Answer("delete this row", DialogResult.Yes)
        Dim shown = Ui.Run(Function()
                               For Each item In {"Icon Splint", "Icon Sling"}
                                   Search(mrn.txtName, mrn.DataGridView2, item)
                                   mrn.txtQty.Text = "2"
                                   mrn.txtRate.Text = If(item = "Icon Splint", "10", "7")
                                   mrn.cmdAdd.PerformClick()
                               Next
                               Dim grid = mrn.DataGridView1
                               ' The column count is taken before the click, so it shows the grid
                               ' has 24 columns with both lines in it.
                               Dim columns = grid.ColumnCount
                               ' GetCellDisplayRectangle returns an empty rectangle for a column
                               ' not on screen. The grid is scrolled first so column 23 has a real
                               ' rectangle to click.
                               grid.FirstDisplayedScrollingColumnIndex = 23
                               ' Row 1 is the second line added, Icon Sling.
                               Dim cell = grid.GetCellDisplayRectangle(23, 1, False)
                               Dim at As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
                               ' A mouse down, up and click at the centre of the icon cell repeat
                               ' the events of a real click.
                               Raise(grid, "OnMouseDown", at)
                               Raise(grid, "OnMouseUp", at)
                               Raise(grid, "OnMouseClick", at)
                               Return columns & "|" & String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value)) & "|" & mrn.lblNet.Text
                           End Function)
        ' 24 columns with the icon at index 23 leave a single icon column. After Icon Sling (2 × 7
        ' = 14) is deleted, Icon Splint remains at 2 × 10 = 20.00.
        Assert.Equal("24|Icon Splint|20.00", shown)
    End Sub

    ''' <summary>An MRN opened again and cancelled with a reason is marked cancelled with that reason, and the stock ledger, the stock summary and the purchase list leave it out.</summary>
    <Fact>
    Public Sub MrnCancelledFromItsFormLeavesTheStockAndThePurchaseList()
        Ui.Run(Sub()
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GSTID,BRANCHID) Values (9530001,'Cancel Crepe',1,1)")
                   ' Two MRNs of the same item are inserted directly: bill 5531 with InwardID
                   ' 9530001 and bill 5532 with InwardID 9530002. Only the second is cancelled
                   ' below.
                   objFun.SaveStrSqlFun("Insert into stitemsinwardheader (InwardID,InwardNo,InwardDate,Billno,Billdate,InWardTime,branchid) Values (9530001,9530001,CurDate(),5531,CurDate(),'10:00',1),(9530002,9530002,CurDate(),5532,CurDate(),'11:00',1)")
                   ' The lines are 20 at 8 (160) under the first header and 7 at 5 (35) under the
                   ' second.
                   objFun.SaveStrSqlFun("Insert into stitemsinwarddetail (InwardID,ITEMID,rate,Quantity,Amount,GSTID,Expiry,branchid) Values (9530001,9530001,8,20,160,1,CurDate(),1),(9530002,9530001,5,7,35,1,CurDate(),1)")
               End Sub)
        Ui.Answer("Are you sure to cancel", DialogResult.Yes)
        ' Take uses the first matching handler in the order they were registered. The confirmation
        ' therefore goes to the Answer above, and this any-form handler is left for the next modal
        ' form, the reason prompt. Its first text box takes the reason and its OK button is
        ' clicked.
        Ui.OnDialog(Of Form)(Sub(f)
                                 f.Controls.OfType(Of TextBox)().First().Text = "Wrong supplier"
                                 f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                             End Sub)
        Ui.Run(Sub()
                   Dim f As New frmMRN With {.Mode = 2, .Id = 9530002}
                   f.Show()
                   ' Button8 of the reopened MRN starts the cancel that the two handlers above
                   ' answer.
                   f.Button8.PerformClick()
               End Sub)
        Assert.Contains("Order Cancelled", Ui.Messages)
        Dim saved = App.Rows("Select InwardID,CancelKOT,CancelKOTRemarks From stitemsinwardheader Where InwardID In (9530001,9530002) Order by InwardID")
        ' The untouched MRN keeps CancelKOT 0 and empty remarks. The cancelled one has 1 and the
        ' reason typed in the prompt.
        Assert.Equal({"9530001|0|", "9530002|1|Wrong supplier"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
        ' Only bill 5531's receipt of 20 remains; the 7 of the cancelled bill 5532 is left out.
        Assert.Equal({"Receipt Against MRN 5531 Dated " & Today.ToString("dd-MM-yyyy") & "|20"}, LedgerOf("Cancel Crepe"))
        Dim summary = CType(App.OpenMenu("btnStore", "Stock Summary"), frmStockSummary)
        Dim inSummary = Ui.Run(Function()
                                   summary.Button3.PerformClick()
                                   ' Cell 0 is compared with the item id as text. Cells 2 and 3
                                   ' give the name and the stock, which must be 20, not 27.
                                   Return summary.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells(0).Value = "9530001").Select(Function(r) r.Cells(2).Value & "|" & r.Cells(3).Value).ToArray()
                               End Function)
        Assert.Equal({"Cancel Crepe|20"}, inSummary)
        Dim list = CType(App.OpenMenu("btnStore", "Purchase List"), frmPurchaseList)
        ' The bill numbers are read by the column name "Billno", so the check does not depend on
        ' column order.
        Dim listed = Ui.Run(Function() list.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Billno").Value)).ToArray())
        Assert.Contains("5531", listed)
        Assert.DoesNotContain("5532", listed)
    End Sub

    ''' <summary>After one MRN the ledger shows its receipt and no issue that no transaction made.</summary>
    <Fact>
    Public Sub StockLedgerAfterOneMrnShowsOnlyItsReceipt()
        Ui.Run(Sub()
                   ' The item is inserted without a GSTID, and the MRN rows directly, so no screen
                   ' code adds other stock movements.
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,BRANCHID) Values (9280001,'Ledger Gauze',1)")
                   objFun.SaveStrSqlFun("Insert into stitemsinwardheader (InwardID,InwardNo,InwardDate,Billno,Billdate,branchid) Values (9280001,9280001,CurDate(),5502,CurDate(),1)")
                   objFun.SaveStrSqlFun("Insert into stitemsinwarddetail (InwardID,ITEMID,rate,Quantity,Amount,branchid) Values (9280001,9280001,8,20,160,1)")
               End Sub)
        Dim ledger = CType(App.OpenMenu("btnStore", "Stock Ledger"), frmStockLedger)
        Dim shown = Ui.Run(Function()
                               Search(ledger.txtName, ledger.DataGridView2, "Ledger Gauze")
                               ledger.Button3.PerformClick()
                               ' Cells 2, 4 and 5 are particulars, receipt and issue. The issue
                               ' must be 0 because nothing was issued.
                               Return ledger.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & "|" & r.Cells(4).Value & "|" & r.Cells(5).Value).ToArray()
                           End Function)
        Assert.Equal({"Receipt Against MRN 5502 Dated " & Today.ToString("dd-MM-yyyy") & "|20|0"}, shown)
    End Sub

    ''' <summary>An item picked from the suggestions with Enter, after another was clicked, is the one the ledger shows.</summary>
    <Fact>
    Public Sub StockLedgerShowsTheItemPickedWithEnter()
        Ui.Run(Sub()
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,BRANCHID) Values (9500001,'Enter Pick Lint',1),(9500002,'Enter Pick Swab',1)")
                   objFun.SaveStrSqlFun("Insert into stitemsinwardheader (InwardID,InwardNo,InwardDate,Billno,Billdate,branchid) Values (9500001,9500001,CurDate(),5511,CurDate(),1),(9500002,9500002,CurDate(),5512,CurDate(),1)")
                   objFun.SaveStrSqlFun("Insert into stitemsinwarddetail (InwardID,ITEMID,rate,Quantity,Amount,branchid) Values (9500001,9500001,8,20,160,1),(9500002,9500002,5,7,35,1)")
               End Sub)
        Dim ledger = CType(App.OpenMenu("btnStore", "Stock Ledger"), frmStockLedger)
        Dim shown = Ui.Run(Function()
                               Search(ledger.txtName, ledger.DataGridView2, "Enter Pick Lint")
                               ' After Lint is clicked, the text is cut back to "Enter Pick" and
                               ' KeyUp searches again, so the list offers both items.
                               ledger.txtName.Text = "Enter Pick"
                               Raise(ledger.txtName, "OnKeyUp", New KeyEventArgs(Keys.K))
                               ' The current cell is put on the Swab row, and Enter then picks
                               ' that row, not the one clicked before.
                               ledger.DataGridView2.CurrentCell = ledger.DataGridView2.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = "Enter Pick Swab").Cells(1)
                               Raise(ledger.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                               ledger.Button3.PerformClick()
                               Return ledger.txtName.Text & ": " & String.Join(",", ledger.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value & "|" & r.Cells(4).Value))
                           End Function)
        ' The ledger must show Swab's 7 under bill 5512, not Lint's 20, and the box must hold
        ' Swab's name.
        Assert.Equal("Enter Pick Swab: Receipt Against MRN 5512 Dated " & Today.ToString("dd-MM-yyyy") & "|7", shown)
    End Sub

    ''' <summary>A click on the BOQ button of an item with no bill yet opens its bill: a searched line with a quantity and no unit picked is saved as the item's bill, and the bill opened again shows that line and keeps it on saving.</summary>
    <Fact>
    Public Sub BoqFromTheItemListIsSavedAndKeptWhenReopened()
        Ui.Run(Sub()
                   ' A group is inserted with two items in it: the kit 9490001, which gets the
                   ' bill, and the cotton roll 9490002, which becomes its line.
                   objFun.SaveStrSqlFun("Insert into itemgroupmaster (ItemGroupId,ItemGroupDesc,BRANCHID) Values (9490001,'Boq Kits',1)")
                   objFun.SaveStrSqlFun("Insert into itemsmaster (ITEMID,ITEMNAME,GROUPID,BRANCHID) Values (9490001,'Boq Dressing Kit',9490001,1),(9490002,'Boq Cotton Roll',9490001,1)")
               End Sub)
        Dim list = CType(App.OpenMenu("btnStore", "Items"), frmItemList)
        Ui.Run(Sub()
                   ' The list is filtered by the new group before cmdShow, so the kit's row is
                   ' among those shown.
                   Pick(list.ComboBox1, "Boq Kits")
                   list.cmdShow.PerformClick()
               End Sub)
        Dim clickBoq = Sub() Ui.Run(Sub()
                                        ' Column 9 holds the BOQ button. The row is found by
                                        ' comparing cell 0 with the kit's id, and the press lands
                                        ' 5 pixels inside that cell.
                                        Dim cell = list.DataGridView1.GetCellDisplayRectangle(9, list.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value = 9490001).Index, False)
                                        Raise(list.DataGridView1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0))
                                    End Sub)
        ' Each handler takes one frmBOM. The first, registered before the first click, builds the
        ' bill. The second, registered before the second click, reads the reopened bill and saves
        ' it again.
        Ui.OnDialog(Of frmBOM)(Sub(f)
                                   ' "Boq Cotton" is only part of the name. The first suggestion
                                   ' is picked, a quantity of 3 is entered with no unit, and
                                   ' Button1 adds the line.
                                   Search(f.txtName, f.DataGridView2, "Boq Cotton")
                                   f.txtQty.Text = "3"
                                   f.Button1.PerformClick()
                                   f.cmdSave.PerformClick()
                               End Sub)
        clickBoq()
        Dim shown As String = Nothing
        Ui.OnDialog(Of frmBOM)(Sub(f)
                                   ' Cells 1 and 3 of the reopened bill are the item name and
                                   ' quantity. They are kept in shown for the assertion after the
                                   ' dialog closes.
                                   shown = String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & "|" & r.Cells(3).Value))
                                   f.cmdSave.PerformClick()
                               End Sub)
        clickBoq()
        ' The quantity comes back as 3.00, the stored two-place value.
        Assert.Equal("Boq Cotton Roll|3.00", shown)
        Assert.Empty(Ui.Messages)
        ' The kit's bomid links it to one bill header, whose PRODUCTID is the kit, and to the
        ' detail lines under that header.
        Dim saved = App.Rows("Select H.PRODUCTID,D.ITEMID,D.ITEMQTY From itemsmaster I,bomheader H,bomdetail D Where I.ITEMID=9490001 And H.BOMID=I.bomid And D.BOMID=H.BOMID")
        ' A single detail row shows the second save kept the line without adding a copy.
        Assert.Equal({"9490001|9490002|3.00"}, saved.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub
End Class
