''' <summary>The start: settings dialog, branch and account settings, login, frmMain.</summary>
<Collection("App")>
Public Class StartTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so App.Start runs before every test. The "App"
    ''' collection runs these tests one at a time with the other classes in that collection, which
    ''' share the same program state.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    <Fact>
    Public Sub StartLoadsBranchSettingsAndUserIntoFrmMain()
        ' App.StartMessages must be empty, meaning the start path showed no messages while it
        ' loaded settings and logged in.
        Assert.Empty(App.StartMessages)
        Assert.Equal(1, Boid)
        Assert.False(String.IsNullOrEmpty(CompanyName))
        Assert.Equal(1L, lUserId)
        Assert.True(lCashAccountId > 0 AndAlso lRefundID > 0)
        ' The label is read inside Ui.Run because frmMain's controls belong to the UI thread.
        ' Contains rather than Equal lets other text sit around the welcome.
        Assert.Contains("Welcome: " & lUserName, Ui.Run(Function() MainForm.lblUser.Text))
    End Sub

    <Fact>
    Public Sub DepartmentButtonsListTheirMenuAndFunctionKeysOpenTheirForms()
        ' Controls.Find with True also searches nested containers, and its (0) throws if a button
        ' is missing. Each click must leave at least one submenu button in pnlSubSales.
        For Each dept In {"btnOPD", "btnIPD", "btnAccounts", "btnStore", "btnAdmin", "btnLab"}
            Assert.NotEmpty(Ui.Run(Function()
                                       CType(MainForm.Controls.Find(dept, True)(0), Button).PerformClick()
                                       Return MainForm.pnlSubSales.Controls.OfType(Of Button).ToList()
                                   End Function))
        Next
        Dim fKeys = {Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6}
        Dim shown = fKeys.Select(Function(k) Ui.Run(Function()
                                                       ' frmMain_KeyDown is private, so it is invoked
                                                       ' through reflection with the form as sender, as a
                                                       ' real key press would. The hosted form is then
                                                       ' identified by the type name of PanelContenar.Tag.
                                                       Dim press = GetType(frmMain).GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                       press.Invoke(MainForm, {MainForm, New KeyEventArgs(k)})
                                                       Return MainForm.PanelContenar.Tag.GetType().Name
                                                   End Function)).ToArray()
        ' Select keeps the order of fKeys, so F2 must give frmRegList, F3 frmOPDBillList, and so
        ' on up to F6 giving frmIPDDischargedPatients.
        Assert.Equal({"frmRegList", "frmOPDBillList", "frmIPDPatientList", "frmIPDDetails", "frmIPDDischargedPatients"}, shown)
        ' Ui records the text of every message box it closes, so an empty list means no key or
        ' button raised one.
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub LoginRefusesSuspendedAndUnknownUsers()
        ' The user row is inserted directly with Suspended set to 1, so the login form's own check
        ' is what refuses it.
        Ui.Run(Sub() objFun.SaveStrSqlFun("Insert into UserMaster (UserID,UserName,Suspended) Values (99,'gone',1)"))
        ' Both refused tries happen inside the one dialog. Each refusal's message box is closed by
        ' Ui's watcher and recorded, so the dialog stays open for the second try.
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     f.cmbUser.Text = "gone"
                                     f.cmdSave.PerformClick()
                                     f.cmbUser.Text = "nobody"
                                     f.cmdSave.PerformClick()
                                 End Sub)
        ' When the handler ends, Ui closes the still-open dialog, and a modal form closed that way
        ' does not return OK.
        Assert.NotEqual(DialogResult.OK, Ui.Run(Function() New frmLogin().ShowDialog()))
        Assert.Equal({"User is suspended", "User not found"}, Ui.Messages)
        ' The failed logins leave the user id from startup, 1, in place.
        Assert.Equal(1L, lUserId)
    End Sub

    <Fact>
    Public Sub SetupDialogKeepsAWrongPasswordOutAndConnectsWithTheRightOne()
        App.SaveSettings("")
        Ui.OnDialog(Of frmDbSetup)(Sub(f)
                                       f.txtPassword.Text = "wrong"
                                       f.cmdSave.PerformClick()
                                       ' An assertion that fails inside this handler is caught by
                                       ' Ui and rethrown from the next Ui.Run call, so the test
                                       ' still fails.
                                       Assert.True(f.Visible)
                                       f.txtPassword.Text = "hmis"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        ' The frmDbSetup handler above acts only when Ui finds such a modal form open, so its
        ' steps run during this OpenConn call.
        Ui.Run(Sub() OpenConn())
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Access denied"))
        ' GetSetting reads VB's stored application settings: application "MSP", section "hmisdb",
        ' key "UserPwd". Only the password that connected is kept.
        Assert.Equal("hmis", GetSetting("MSP", "hmisdb", "UserPwd", ""))
        Assert.Equal(ConnectionState.Open, objFun.adocn.State)
    End Sub

    <Fact>
    Public Sub SetupDialogLeavesSettingsAndSessionAsTheyWereAfterAFailedTry()
        ' The current objFun instance is kept here so Assert.Same can later prove by reference
        ' that the failed tries did not replace it.
        Dim session = Ui.Run(Function() objFun)
        Ui.OnDialog(Of frmDbSetup)(Sub(f)
                                       ' A blank server is tried first, so the blank-field message
                                       ' must be the first one recorded.
                                       f.txtServer.Text = ""
                                       f.cmdSave.PerformClick()
                                       f.txtServer.Text = "127.0.0.1"
                                       f.txtPassword.Text = "wrong"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        ' VB cannot start a statement with New, so Call is needed to show a dialog built in place.
        Ui.Run(Sub() Call New frmDbSetup().ShowDialog())
        Assert.Equal("Server, Database, User and Password Can't be blank", Ui.Messages(0))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Access denied"))
        Assert.Equal("hmis", GetSetting("MSP", "hmisdb", "UserPwd", ""))
        Assert.Same(session, Ui.Run(Function() objFun))
        Assert.Equal(ConnectionState.Open, Ui.Run(Function() adocn.State))
    End Sub

    <Fact>
    Public Sub TCodeTypedKeyByKeyOpensItsForm()
        Ui.Run(Sub()
                   ' This handler is private and is invoked with the text box as sender. Each
                   ' KeyDown comes before its character is appended, the order in which a typed
                   ' key reaches the box.
                   Dim keyDown = GetType(frmMain).GetMethod("txtTCode_KeyDown1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   For Each c In "9999"
                       keyDown.Invoke(MainForm, {MainForm.txtTCode, New KeyEventArgs(Keys.D9)})
                       MainForm.txtTCode.AppendText(c)
                   Next
                   ' Enter moves on, and leaving the box runs its T-code.
                   GetType(frmMain).GetMethod("txtTCode_LostFocus1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm, {MainForm.txtTCode, EventArgs.Empty})
               End Sub)
        ' The T-code 9999 must leave frmAdmin hosted in the main panel.
        Assert.Equal("frmAdmin", Ui.Run(Function() MainForm.PanelContenar.Tag.GetType().Name))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub HostedFormSettlesAtOneSize()
        ' The counter is captured by the Resize handler, which runs on the UI thread, so it is
        ' always read back through Ui.Run.
        Dim resizes = 0
        Ui.Run(Sub()
                   GetType(frmMain).GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm, {MainForm, New KeyEventArgs(Keys.F2)})
                   AddHandler CType(MainForm.PanelContenar.Tag, Form).Resize, Sub() resizes += 1
               End Sub)
        ' The count after one second is taken as settled. An unchanged count one second later
        ' shows the hosted form is not resizing itself in a loop.
        Threading.Thread.Sleep(1000)
        Dim settled = Ui.Run(Function() resizes)
        Threading.Thread.Sleep(1000)
        Assert.Equal(settled, Ui.Run(Function() resizes))
    End Sub

    ''' <summary>A list's rows are tall enough for their font and padding (Mono draws no text in a row that is not).</summary>
    <Fact>
    Public Sub ListRowsAreTallEnoughForTheirFontAndPadding()
        ' CType throws if OpenMenu returns a form of another type, so the menu entry is checked as
        ' well.
        Dim list = CType(App.OpenMenu("btnAdmin", "User Login"), frmUserList)
        Ui.Run(Sub()
                   Dim cell = list.DataGridView1.Rows(0).Cells(2)
                   ' The lower bound is the font height plus top and bottom padding. For example,
                   ' a 13-pixel font with 2 pixels of padding above and below needs a row of at
                   ' least 17. The 1000 is only a ceiling.
                   Assert.InRange(cell.OwningRow.Height, cell.InheritedStyle.Font.Height + cell.InheritedStyle.Padding.Vertical, 1000)
               End Sub)
    End Sub

    ''' <summary>A list's date boxes show their date (Mono draws a Custom format without a pattern as an empty box).</summary>
    <Fact>
    Public Sub ListDateBoxesShowTodaysDate()
        Dim list = CType(App.OpenMenu("btnOPD", "REGISTRATION"), frmRegList)
        ' Both date boxes are compared with today formatted as dd/MM/yyyy.
        Assert.Equal({Today.ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy")}, Ui.Run(Function() {list.dtpkFrom.Text, list.dtpkTo.Text}))
    End Sub

    ''' <summary>A click on frmMain itself (where Mono delivers a click beside an open message box) leaves the program as it was.</summary>
    <Fact>
    Public Sub ClickOnFrmMainItselfLeavesTheProgramAsItWas()
        Dim shown = App.OpenMenu("btnAdmin", "User Login")
        ' Control.OnClick is protected, so reflection raises a click on frmMain itself rather than
        ' on any child control.
        Ui.Run(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm, {EventArgs.Empty}))
        Assert.Same(shown, Ui.Run(Function() MainForm.PanelContenar.Tag))
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>frmMain's timer brings the main window's time and date to the clock.</summary>
    <Fact>
    Public Sub MainWindowTimeAndDateFollowTheClock()
        ' Both labels are looked up once, and the (0) throws if either is missing.
        Dim labels = Ui.Run(Function() {MainForm.Controls.Find("lblhour", True)(0), MainForm.Controls.Find("lblDate", True)(0)})
        Ui.Run(Sub()
                   ' The labels are cleared so the wait below can tell when the tick has written
                   ' them again.
                   For Each l In labels : l.Text = "" : Next
                   ' Timer.OnTick is protected. Invoking it raises Tick at once instead of waiting
                   ' for the interval.
                   MainForm.Timer2.GetType().GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm.Timer2, {EventArgs.Empty})
               End Sub)
        Dim waited = Stopwatch.StartNew()
        ' The test thread polls every 100 ms for up to 5 seconds, sleeping off the UI thread so
        ' the UI can go on processing, until the date label is filled.
        Do While Ui.Run(Function() labels(1).Text) = "" AndAlso waited.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(100)
        Loop
        ' The time must be hh:mm:ss followed by exactly one trailing space.
        Assert.Matches("^\d\d:\d\d:\d\d $", Ui.Run(Function() labels(0).Text))
        Assert.Equal(Today.ToLongDateString(), Ui.Run(Function() labels(1).Text))
    End Sub
End Class
