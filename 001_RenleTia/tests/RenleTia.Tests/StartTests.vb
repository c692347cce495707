''' <summary>The start: settings dialog, branch and account settings, login, frmMain.</summary>
<Collection("App")>
Public Class StartTests
    Public Sub New()
        App.Start()
    End Sub

    <Fact>
    Public Sub StartLoadsBranchSettingsAndUserIntoFrmMain()
        Assert.Empty(App.StartMessages)
        Assert.Equal(1, Boid)
        Assert.False(String.IsNullOrEmpty(CompanyName))
        Assert.Equal(1L, lUserId)
        Assert.True(lCashAccountId > 0 AndAlso lRefundID > 0)
        Assert.Contains("Welcome: " & lUserName, Ui.Run(Function() MainForm.lblUser.Text))
    End Sub

    <Fact>
    Public Sub DepartmentButtonsListTheirMenuAndFunctionKeysOpenTheirForms()
        For Each dept In {"btnOPD", "btnIPD", "btnAccounts", "btnStore", "btnAdmin", "btnLab"}
            Assert.NotEmpty(Ui.Run(Function()
                                       CType(MainForm.Controls.Find(dept, True)(0), Button).PerformClick()
                                       Return MainForm.pnlSubSales.Controls.OfType(Of Button).ToList()
                                   End Function))
        Next
        Dim fKeys = {Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6}
        Dim shown = fKeys.Select(Function(k) Ui.Run(Function()
                                                       Dim press = GetType(frmMain).GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                       press.Invoke(MainForm, {MainForm, New KeyEventArgs(k)})
                                                       Return MainForm.PanelContenar.Tag.GetType().Name
                                                   End Function)).ToArray()
        Assert.Equal({"frmRegList", "frmOPDBillList", "frmIPDPatientList", "frmIPDDetails", "frmIPDDischargedPatients"}, shown)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub LoginRefusesSuspendedAndUnknownUsers()
        Ui.Run(Sub() objFun.SaveStrSqlFun("Insert into UserMaster (UserID,UserName,Suspended) Values (99,'gone',1)"))
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     f.cmbUser.Text = "gone"
                                     f.cmdSave.PerformClick()
                                     f.cmbUser.Text = "nobody"
                                     f.cmdSave.PerformClick()
                                 End Sub)
        Assert.NotEqual(DialogResult.OK, Ui.Run(Function() New frmLogin().ShowDialog()))
        Assert.Equal({"User is suspended", "User not found"}, Ui.Messages)
        Assert.Equal(1L, lUserId)
    End Sub

    <Fact>
    Public Sub SetupDialogKeepsAWrongPasswordOutAndConnectsWithTheRightOne()
        App.SaveSettings("")
        Ui.OnDialog(Of frmDbSetup)(Sub(f)
                                       f.txtPassword.Text = "wrong"
                                       f.cmdSave.PerformClick()
                                       Assert.True(f.Visible)
                                       f.txtPassword.Text = "hmis"
                                       f.cmdSave.PerformClick()
                                   End Sub)
        Ui.Run(Sub() OpenConn())
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Access denied"))
        Assert.Equal("hmis", GetSetting("MSP", "hmisdb", "UserPwd", ""))
        Assert.Equal(ConnectionState.Open, objFun.adocn.State)
    End Sub
End Class
