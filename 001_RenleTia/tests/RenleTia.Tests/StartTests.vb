''' <summary>The start: settings dialog, branch and account settings, login, frmMain.</summary>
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
