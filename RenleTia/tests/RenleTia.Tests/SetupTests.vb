''' <summary>
''' OPD set-up masters, ADMIN users, menus, database setup and backup, frmMain's T-codes and closing,
''' and the ledgers and panels that the voucher picker and registration read.
''' </summary>
<Collection("App")>
Public Class SetupTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each fact, so App.Start runs before every test
    ''' here. The Collection("App") attribute puts these tests in one collection with any other
    ''' class of that name, and xUnit runs such tests one at a time rather than in parallel.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>
    ''' Setup and cleanup SQL goes through objFun.SaveStrSqlFun, the same call the forms use, and is
    ''' wrapped in Ui.Run like every other form call in this class.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String)
        Ui.Run(Sub() objFun.SaveStrSqlFun(sql))
    End Sub

    ''' <summary>Calls a control's protected On... method, as the user's key, click or focus change does.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' The lookup takes e's runtime type as the single parameter type, so EventArgs.Empty finds
        ' OnLostFocus(EventArgs) or OnClick(EventArgs), and a KeyEventArgs finds OnKeyUp or
        ' OnKeyDown. If no non-public instance method matches, GetMethod returns Nothing and the
        ' Invoke call throws. Only the handler runs: no key text reaches the box.
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Clicks the button in column of the first row showing text.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal text As String)
        ' For example, ClickRow(grid, 4, "Setup Cardiology") raises OnCellContentClick at column 4
        ' of the first row with any cell reading "Setup Cardiology". If no row matches, RowOf
        ' throws.
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(column, RowOf(grid, text).Index))
    End Sub

    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal text As String) As DataGridViewRow
        ' A row matches if any of its cells, converted with Convert.ToString, equals text exactly.
        ' Nothing and DBNull convert to an empty string. First returns the earliest match and
        ' throws InvalidOperationException when there is none.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) Convert.ToString(c.Value) = text))
    End Function

    Private Shared Function Texts(ByVal row As DataGridViewRow, ByVal first As Integer, ByVal last As Integer) As String()
        ' Both bounds are inclusive. Texts(row, 2, 5) reads cells 2, 3, 4 and 5, and an index past
        ' the row's cells throws.
        Return Enumerable.Range(first, last - first + 1).Select(Function(i) Convert.ToString(row.Cells(i).Value)).ToArray()
    End Function

    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal text As String)
        ' FindStringExact ignores case and returns -1 when nothing matches. Setting SelectedIndex
        ' to -1 clears the selection rather than throwing, so a misspelt item leaves the combo
        ' empty.
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    ''' <summary>In the search dialog: the list fills as the name is typed, then Enter on the named row picks it.</summary>
    Private Shared Sub Choose(ByVal s As frmSearchSingleItem, ByVal name As String)
        ' The key code only fires the box's KeyUp handler, which fills the grid from whatever text
        ' the box already holds.
        Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.S))
        ' Making a cell of the matched row current selects that row, so the Enter handler picks
        ' that row and not the first one.
        s.DataGridView2.CurrentCell = RowOf(s.DataGridView2, name).Cells(1)
        Raise(s.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The rows frmMain lists under a department button.</summary>
    Private Shared Function MenuOf(ByVal department As String) As String()
        Return Ui.Run(Function()
                          ' Find searches all child controls, and indexing (0) throws if no
                          ' control has that name. The click refills pnlSubSales, whose buttons
                          ' are then read in the panel's Controls order.
                          CType(MainForm.Controls.Find(department, True)(0), Button).PerformClick()
                          Return MainForm.pnlSubSales.Controls.OfType(Of Button).Select(Function(b) b.Text).ToArray()
                      End Function)
    End Function

    ''' <summary>Types code in frmMain's T-code box and leaves it; returns the form then shown.</summary>
    Private Shared Function TCode(ByVal code As String) As Form
        Return Ui.Run(Function()
                          MainForm.txtTCode.Text = code
                          ' Setting Text alone opens nothing. The lookup runs on losing focus.
                          Raise(MainForm.txtTCode, "OnLostFocus", EventArgs.Empty)
                          ' The form comes back from PanelContenar.Tag, which still holds the last
                          ' form opened when a code opens nothing.
                          Return CType(MainForm.PanelContenar.Tag, Form)
                      End Function)
    End Function

    <Fact>
    Public Sub DepartmentAddedAndEditedFromItsListKeepsTheLoggedInUser()
        ' OpenMenu clicks the department button and then each named sub-menu in turn, returning
        ' the form that the last one shows.
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Department"), frmDeptList)
        ' OnDialog handlers are registered before the click that shows the dialog. Here this one
        ' handles the add form that cmdUser opens next.
        Ui.OnDialog(Of frmDeptAdd)(Sub(f)
                                       f.txtDeptName.Text = "Setup Cardiology"
                                       f.txtDisporder.Text = "7"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        ' The assert that follows checks that opening and saving the add form left the global
        ' lUserName at the logged-in "admin".
        Ui.Run(Sub() list.cmdUser.PerformClick())
        ' Receipts print "Received by " & lUserName.
        Assert.Equal("admin", lUserName)
        Ui.OnDialog(Of frmDeptAdd)(Sub(f)
                                       Assert.Equal("Setup Cardiology", f.txtDeptName.Text)
                                       f.txtDeptName.Text = "Setup Cardiac Care"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        Ui.Run(Sub()
                   list.cmdShow.PerformClick()
                   ' Clicking column 4 of the row still holding the old name opens the edit dialog
                   ' registered above. The grid is then already refreshed, so the new name is
                   ' found without another cmdShow.
                   ClickRow(list.DataGridView1, 4, "Setup Cardiology")
                   Assert.Equal({"Setup Cardiac Care", "7"}, Texts(RowOf(list.DataGridView1, "Setup Cardiac Care"), 2, 3))
               End Sub)
        ' A single row matching both names shows that the edit updated the department instead of
        ' inserting a second one.
        Assert.Equal(1, App.Rows("Select * From departmentmaster Where deptname Like 'Setup Cardi%'").Rows.Count)
        ' Ui.Messages collects the text of each message box shown. The trailing space is part of
        ' the form's text.
        Assert.Equal({"User Record Saved ", "User Record Saved "}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub ServiceAddedAndEditedIsListedUnderItsDepartment()
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Services"), frmServiceList)
        Ui.OnDialog(Of frmServiceAdd)(Sub(f)
                                          Pick(f.cmbUserRole, "General")
                                          f.txtUserName.Text = "Setup ECG"
                                          f.txtOPRate.Text = "150"
                                          f.txtIPDRate.Text = "200"
                                          f.cmdSave.PerformClick()
                                      End Sub)
        ' cmdUser opens the add form for a new service. The edit dialog is opened later by the
        ' column 6 click.
        Ui.Run(Sub() list.cmdUser.PerformClick())
        Ui.OnDialog(Of frmServiceAdd)(Sub(f)
                                          f.txtOPRate.Text = "175"
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Dim shown = Ui.Run(Function()
                               Pick(list.cmbUserRole, "General")
                               list.txtServiceName.Text = "Setup ECG"
                               list.cmdShow.PerformClick()
                               ClickRow(list.DataGridView1, 6, "Setup ECG")
                               ' The list is reloaded after the edit, so the row read next shows
                               ' the saved rates formatted to two decimals, for example 175 as
                               ' "175.00".
                               list.cmdShow.PerformClick()
                               Return Texts(RowOf(list.DataGridView1, "Setup ECG"), 2, 5)
                           End Function)
        Assert.Equal({"General", "Setup ECG", "175.00", "200.00"}, shown)
        Assert.Equal({"User Record Saved ", "User Record Saved "}, Ui.Messages)
    End Sub

    ''' <summary>frmDrAdd adds and edits a consultant from frmDrList, with a speciality added through its own list.</summary>
    <Fact>
    Public Sub ConsultantWithANewSpecialityIsAddedEditedAndSetNotInUseFromTheList()
        ' The speciality is added first so that it is present in frmDrAdd's cmbSpeciality when the
        ' consultant is saved.
        Dim specialities = CType(App.OpenMenu("btnOPD", "Setup", "Specialities"), frmSpecialityList)
        Ui.OnDialog(Of frmSpecialityAdd)(Sub(f)
                                             f.txtDeptName.Text = "Setup Cardiology"
                                             f.cmdSave.PerformClick()
                                         End Sub)
        Ui.Run(Sub() specialities.cmdUser.PerformClick())
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Consultants"), frmDrList)
        Ui.OnDialog(Of frmDrAdd)(Sub(f)
                                     f.txtPrefix.Text = "Dr."
                                     f.txtName.Text = "Setup Mehta"
                                     Pick(f.cmbDept, "General")
                                     Pick(f.cmbSpeciality, "Setup Cardiology")
                                     f.txtOPRate.Text = "500"
                                     f.txtIPDRate.Text = "800"
                                     Pick(f.cmbLogin, "admin")
                                     f.cmdSave.PerformClick()
                                 End Sub)
        Ui.Run(Sub() list.cmdUser.PerformClick())
        Ui.OnDialog(Of frmDrAdd)(Sub(f)
                                     Assert.Equal("Setup Cardiology", f.cmbSpeciality.Text)
                                     f.txtOPRate.Text = "600"
                                     f.cmdSave.PerformClick()
                                 End Sub)
        Dim shown = Ui.Run(Function()
                               list.cmdShow.PerformClick()
                               ' Column 9 opens the edit dialog. The list shows the prefix and
                               ' name joined as "Dr. Setup Mehta".
                               ClickRow(list.DataGridView1, 9, "Dr. Setup Mehta")
                               list.cmdShow.PerformClick()
                               Return Texts(RowOf(list.DataGridView1, "Dr. Setup Mehta"), 2, 7)
                           End Function)
        Assert.Equal({"Dr. Setup Mehta", "Setup Cardiology", "General", "600.00", "800.00", "admin"}, shown)
        ' The Yes answer is registered before the column 10 click that asks for confirmation.
        Ui.Answer("Sure to De-Activate", DialogResult.Yes)
        Assert.False(Ui.Run(Function()
                                ClickRow(list.DataGridView1, 10, "Dr. Setup Mehta")
                                Return list.DataGridView1.Rows.Cast(Of DataGridViewRow).Any(Function(r) Convert.ToString(r.Cells(2).Value) = "Dr. Setup Mehta")
                            End Function))
        ' The table stores the name without its prefix, and de-activation sets NotInUse to 1
        ' rather than deleting the row. That is why the row leaves the list.
        Assert.Equal(1, CInt(App.Rows("Select NotInUse From consultantmaster Where consultantName='Setup Mehta'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PackageSavedFromItsFormIsListedUnderItsDepartmentAndOpensForUpdate()
        ' The service is inserted directly with a fixed ID so that the package form has an item to
        ' pick under the department.
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,OPDRate,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9170001,'Setup Holter',300,300,1,0,1)")
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Packages"), frmPackageList)
        Ui.OnDialog(Of frmPackageMaster)(Sub(f)
                                             ' This KeyUp opens the first search dialog, answered
                                             ' by the handler that chooses "General". The KeyUp on
                                             ' txtName opens the second, answered with "Setup
                                             ' Holter", because queued handlers are used in the
                                             ' order they were registered.
                                             Raise(f.txtDept, "OnKeyUp", New KeyEventArgs(Keys.G))
                                             f.txtName.Text = "Setup Holter"
                                             Raise(f.txtName, "OnKeyUp", New KeyEventArgs(Keys.R))
                                             f.txtRate.Text = "250"
                                             ' cmdAdd puts the picked service into the package
                                             ' grid at rate 250 before the description is set and
                                             ' the package saved.
                                             f.cmdAdd.PerformClick()
                                             f.txtPackageDesc.Text = "Setup Heart Check"
                                             f.cmdSave.PerformClick()
                                         End Sub)
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s) Choose(s, "General"))
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s) Choose(s, "Setup Holter"))
        ' The close confirmation raised in this flow is answered Yes in advance.
        Ui.Answer("Are you Sure,You want to Close", DialogResult.Yes)
        Ui.Run(Sub() list.cmdUser.PerformClick())
        Dim opened = ""
        ' This handler serves the second package form, opened for update by the column 4 click. It
        ' records the description, the department and the first item's name.
        Ui.OnDialog(Of frmPackageMaster)(Sub(f) opened = f.txtPackageDesc.Text & "|" & f.txtDept.Text & "|" & Convert.ToString(f.DataGridView1.Rows(0).Cells(1).Value))
        Dim shown = Ui.Run(Function()
                               Pick(list.cmbUserRole, "General")
                               list.cmdShow.PerformClick()
                               Dim row = RowOf(list.DataGridView1, "Setup Heart Check")
                               ' The row is captured before the click, so its cells 1 to 3
                               ' (department, description, rate) are read from that same row
                               ' afterwards.
                               Raise(list.DataGridView1, "OnCellContentClick", New DataGridViewCellEventArgs(4, row.Index))
                               Return Texts(row, 1, 3)
                           End Function)
        Assert.Equal({"General", "Setup Heart Check", "250.00"}, shown)
        Assert.Equal("Setup Heart Check|General|Setup Holter", opened)
    End Sub

    ''' <summary>frmAddNewUser adds and edits a user from frmUserList.</summary>
    <Fact>
    Public Sub UserAddedFromTheListGetsItsLoginBySmsAndOnceSuspendedIsRefusedAtLogin()
        ' Only log lines written after this count are searched later, so older SMS lines cannot
        ' satisfy the assert. SMS_LOG must name an existing file, or ReadAllLines throws.
        Dim smsSeen = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("SMS_LOG")).Length
        ' User Login sits directly under the ADMIN button, so only one menu name follows it.
        Dim list = CType(App.OpenMenu("btnAdmin", "User Login"), frmUserList)
        Ui.OnDialog(Of frmAddNewUser)(Sub(f)
                                          f.txtUserName.Text = "setupclerk"
                                          f.txtEmpName.Text = "Setup Clerk"
                                          f.txtMobile.Text = "9170000001"
                                          f.txtEmail.Text = "clerk@example.com"
                                          Pick(f.cmbUserRole, "Billing")
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Ui.Run(Sub() list.cmdUser.PerformClick())
        Ui.OnDialog(Of frmAddNewUser)(Sub(f)
                                          Assert.Equal("Billing", f.cmbUserRole.Text)
                                          f.chkSuspended.Checked = True
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Dim shown = Ui.Run(Function()
                               list.cmdShow.PerformClick()
                               ' Column 9 opens the edit dialog that marks the user Suspended. The
                               ' list is reloaded before the row is read.
                               ClickRow(list.DataGridView1, 9, "setupclerk")
                               ClickRow(list.DataGridView1, 8, "setupclerk")
                               list.cmdShow.PerformClick()
                               Return Texts(RowOf(list.DataGridView1, "setupclerk"), 2, 7)
                           End Function)
        Assert.Equal({"setupclerk", "Setup Clerk", "9170000001", "clerk@example.com", "Suspended", "Billing"}, shown)
        Dim sms = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("SMS_LOG")).Skip(smsSeen)
        ' The SMS line must hold both the mobile number and the login text to count.
        Assert.Contains(sms, Function(l) l.Contains("9170000001") AndAlso l.Contains("Your Login id is setupclerk Thanks & Regards"))
        ' This handler serves the login form shown at the next line. It types the suspended user
        ' and presses save.
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     f.cmbUser.Text = "setupclerk"
                                     f.cmdSave.PerformClick()
                                 End Sub)
        ' The login dialog does not close with OK, and the refusal adds "User is suspended" as the
        ' third message.
        Assert.NotEqual(DialogResult.OK, Ui.Run(Function() New frmLogin().ShowDialog()))
        Assert.Equal({"User Record Saved ", "User Record Saved ", "User is suspended"}, Ui.Messages)
    End Sub

    ''' <summary>On an empty menu catalogue, T-code 9999 still opens frmAdmin, whose Default User Menu fills the menus again.</summary>
    <Fact>
    Public Sub DefaultUserMenuRunFromAdminFillsTheMenusOfAnEmptyCatalogue()
        ' Every menu row is deleted. The Finally block restores the column and refills the
        ' catalogue, so later tests still find their menus.
        Try
            Exec("Delete From useractivitiesmaster")
            Assert.Empty(MenuOf("btnAdmin"))
            ' T-code 9999 still reaches frmAdmin with no menu rows at all.
            Dim admin = CType(TCode("9999"), frmAdmin)
            Ui.Run(Sub() admin.cmdDefaultUserMenu.PerformClick())
            Assert.Equal({"User Login", "Admin", "Database Setup", "Backup", "Populate Menus"}, MenuOf("btnAdmin"))
            Assert.Equal({"REGISTRATION", "My Patients", "OPD Billing", "OPD Refund", "Cancel Receipt", "Daily Collection", "Collection Summary", "Setup", "Reports"}, MenuOf("btnOPD"))
            ' The store menu is sorted because only its contents are checked, not its button
            ' order.
            Assert.Equal({"Item Categories", "Item Groups", "Items", "MRN", "Opening Stock", "Purchase List", "Sale Bill Series", "Stock Ledger", "Stock Summary"},
                         MenuOf("btnStore").OrderBy(Function(s) s).ToArray())
            ' The forms run their own commands on adocn without opening it.
            Assert.Equal(ConnectionState.Open, adocn.State)
            Assert.Equal({"Statement Executed Sucessfully"}, Ui.Messages)
            ' Without the TCode column the insert fails: the menus stay and no success is shown.
            Exec("Alter Table useractivitiesmaster Change TCode TCodeOld varchar(10) Default '-'")
            Ui.Run(Sub() admin.cmdDefaultUserMenu.PerformClick())
            ' The column is renamed back straight away so MenuOf and the checks after it work on
            ' the restored table.
            Exec("Alter Table useractivitiesmaster Change TCodeOld TCode varchar(10) Default '-'")
            Assert.Equal({"User Login", "Admin", "Database Setup", "Backup", "Populate Menus"}, MenuOf("btnAdmin"))
            ' Assert.Single with a value requires exactly one equal item, so the failed run added
            ' no second success message.
            Assert.Single(Ui.Messages, "Statement Executed Sucessfully")
        Finally
            ' The rename runs again here in case an assert failed between the two renames and left
            ' the column as TCodeOld.
            Exec("Alter Table useractivitiesmaster Change TCodeOld TCode varchar(10) Default '-'")
            ' The catalogue is refilled only when it is still empty.
            If App.Rows("Select * From useractivitiesmaster").Rows.Count = 0 Then Ui.Run(Sub() PosReports.DefaultUserMenu())
        End Try
    End Sub

    ''' <summary>Populate Menus (T-code 9994) edits a row's name, order and T-code; frmMain's menu and T-code box follow.</summary>
    <Fact>
    Public Sub PopulateMenusEditsARowThatFrmMainShowsAndOpensByItsTCode()
        Dim menus = CType(TCode("9994"), frmPopulateMenus)
        Try
            Ui.Run(Sub()
                       ' Picking ADMIN and pressing cmdSave loads that department's rows into
                       ' tgIssue. Cells 2, 5 and 6 hold the name, the T-code and the order.
                       Pick(menus.cmbMainDept, "ADMIN")
                       menus.cmdSave.PerformClick()
                       Dim row = RowOf(menus.tgIssue, "Backup")
                       row.Cells(2).Value = "Backup Now"
                       row.Cells(5).Value = "7033"
                       row.Cells(6).Value = "0"
                       ' The click on PictureBox1 saves the edited grid.
                       Raise(menus.PictureBox1, "OnClick", EventArgs.Empty)
                   End Sub)
            ' With order 0 the renamed row is listed first under ADMIN.
            Assert.Equal("Backup Now", MenuOf("btnAdmin")(0))
            Assert.IsType(Of frmTakeBackup)(TCode("7033"))
        Finally
            ' Row 33 goes back to name Backup, T-code 0 and order 4 whether or not the asserts
            ' passed.
            Exec("Update useractivitiesmaster Set ActivityName='Backup',TCode='0',TCODEorder=4 Where ActivityId=33")
        End Try
        ' An unconfigured code shows the message checked at the end.
        TCode("8888")
        ' Leaving the box empty opens nothing.
        Assert.IsType(Of frmTakeBackup)(TCode(""))
        ' Only one message is recorded, so the empty box showed none.
        Assert.Equal({"Invalid Option or Option not configured"}, Ui.Messages)
    End Sub

    ''' <summary>ADMIN › Database Setup opens frmDbSetup inside frmMain; saving the shown settings connects and closes it.</summary>
    <Fact>
    Public Sub DatabaseSetupFromTheMenuShowsTheSettingsAndConnects()
        Dim f = CType(App.OpenMenu("btnAdmin", "Database Setup"), frmDbSetup)
        Ui.Run(Sub()
                   ' The form shows the current connection settings, the database name coming from
                   ' App.DbName.
                   Assert.Equal({"127.0.0.1", App.DbName, "hmis", "hmis"}, {f.txtServer.Text, f.txtDbName.Text, f.txtUserName.Text, f.txtPassword.Text})
                   f.cmdSave.PerformClick()
                   ' Saving closes and disposes the form.
                   Assert.True(f.IsDisposed)
               End Sub)
        Assert.Equal(ConnectionState.Open, objFun.adocn.State)
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>Closing frmMain asks first (No keeps it open); ADMIN › Backup takes the backup that closing takes.</summary>
    <Fact>
    Public Sub ClosingFrmMainAsksFirstAndTheBackupScreenWritesADump()
        ' The No answer is registered before Close, so the close is cancelled and the form stays
        ' visible.
        Ui.Answer("You want to Close the Software", DialogResult.No)
        Assert.True(Ui.Run(Function()
                               MainForm.Close()
                               Return MainForm.Visible
                           End Function))
        Dim f = CType(App.OpenMenu("btnAdmin", "Backup"), frmTakeBackup)
        Ui.Run(Sub() f.cmdBackup.PerformClick())
        ' The last message carries the dump's path after the fixed prefix.
        Dim file = Ui.Messages.Last().Replace("Backup taken in ", "")
        ' The directory gets a separator appended before comparing, so lImgFolderPath must end
        ' with a separator to match.
        Assert.Equal(IO.Path.GetFullPath(lImgFolderPath), IO.Path.GetDirectoryName(file) & IO.Path.DirectorySeparatorChar)
        Assert.Contains("CREATE TABLE `useractivitiesmaster`", IO.File.ReadAllText(file))
        ' The dump is deleted so test runs do not leave files in the folder.
        IO.File.Delete(file)
    End Sub

    ''' <summary>Issues 8 and 10: a supplier added by F1 in frmMRN's party box and an account head added from Account Ledgers are both ledgers of the voucher picker, each with its own AccountId.</summary>
    <Fact>
    Public Sub SupplierAndAccountHeadAddedThroughTheirFormsAreDistinctLedgersOfTheVoucherPicker()
        Dim mrn = CType(App.OpenMenu("btnStore", "MRN"), frmMRN)
        Ui.OnDialog(Of frmSupplierAdd)(Sub(f)
                                           f.txtName.Text = "Setup Pharma"
                                           f.txtAdd.Text = "Ludhiana"
                                           f.txtMobile.Text = "9170000002"
                                           f.cmdSave.PerformClick()
                                       End Sub)
        ' F1 in the party box opens frmSupplierAdd, answered by the handler registered above.
        Ui.Run(Sub() Raise(mrn.txtPartyName, "OnKeyDown", New KeyEventArgs(Keys.F1)))
        Dim heads = CType(App.OpenMenu("btnAccounts", "Setup", "Account Ledgers"), frmAccountHeadList)
        Ui.OnDialog(Of frmAccountHeadAdd)(Sub(f)
                                              f.txtAccountHead.Text = "Setup Rent"
                                              Pick(f.cmbGroup, "Expenses")
                                              f.cmdSave.PerformClick()
                                          End Sub)
        ' cmdUser opens frmAccountHeadAdd for the new head in group Expenses.
        Ui.Run(Sub() heads.cmdUser.PerformClick())
        Dim listed As String() = Nothing
        ' The handler serves the ACH search shown below. It types "Setup" and fires KeyUp, then
        ' records each row as its first cell, a space, and its second cell.
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s)
                                                s.txtName.Text = "Setup"
                                                Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.P))
                                                listed = s.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(0).Value) & " " & Convert.ToString(r.Cells(1).Value)).ToArray()
                                            End Sub)
        Ui.Run(Sub() Call New frmSearchSingleItem With {.lTag = "ACH"}.ShowDialog())
        ' The first token of each line is the ledger's id. Single requires exactly one row ending
        ' with each text.
        Dim head = listed.Single(Function(l) l.EndsWith(" Setup Rent")).Split(" "c)(0)
        ' A supplier ledger's text joins name, address and mobile with hyphens.
        Dim supplier = listed.Single(Function(l) l.EndsWith("-Setup Pharma-Ludhiana-9170000002")).Split(" "c)(0)
        Assert.NotEqual(head, supplier)
        ' The supplier form and the account-head form each show their own save message.
        Assert.Equal({"Supplier Record Saved ", "Record Saved "}, Ui.Messages)
    End Sub

    ''' <summary>A panel added from OPD › Setup › Panel is offered at registration until it is edited to Not In Use.</summary>
    <Fact>
    Public Sub PanelAddedIsOfferedAtRegistrationUntilEditedToNotInUse()
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Panel"), frmPanelList)
        Ui.OnDialog(Of frmPanelAdd)(Sub(f)
                                        f.txtPanelName.Text = "Setup TPA"
                                        f.cmdSave.PerformClick()
                                    End Sub)
        ' cmdUser opens frmPanelAdd for the new panel.
        Ui.Run(Sub() list.cmdUser.PerformClick())
        Assert.Contains("Setup TPA", RegistrationPanels())
        Ui.OnDialog(Of frmPanelAdd)(Sub(f)
                                        f.chkNotInuse.Checked = True
                                        f.cmdSave.PerformClick()
                                    End Sub)
        ' Column 2 opens the edit dialog registered above, which sets Not In Use.
        Ui.Run(Sub() ClickRow(list.DataGridView1, 2, "Setup TPA"))
        Assert.DoesNotContain("Setup TPA", RegistrationPanels())
    End Sub

    ''' <summary>The panels frmRegistration offers when OPD › REGISTRATION › New Registration opens it.</summary>
    Private Shared Function RegistrationPanels() As String()
        ' Each call opens the registration list again, so frmRegistration reloads its panels every
        ' time.
        Dim list = CType(App.OpenMenu("btnOPD", "REGISTRATION"), frmRegList)
        Dim panels As String() = Nothing
        ' tcPanel's items are DataRowView rows, and their PanelName values are read while the
        ' dialog is shown.
        Ui.OnDialog(Of frmRegistration)(Sub(f) panels = f.tcPanel.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("PanelName"))).ToArray())
        ' cmdNewVisit opens frmRegistration. The handler fills panels before Ui.Run returns.
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())
        Return panels
    End Function
End Class
