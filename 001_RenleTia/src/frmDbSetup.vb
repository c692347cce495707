Public Class frmDbSetup

    Private Sub frmDbSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetConParameter()
        txtServer.Text = lServerName
        txtDbName.Text = lDbName
        txtUserName.Text = ldbUserName
        txtPassword.Text = ldbPasssword
    End Sub

    ''' <summary>Saves the four connection settings OpenConn reads, then connects with them; the dialog stays open until the connection opens.</summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveSetting("MSP", "hmisdb", "lServerName", Trim(txtServer.Text))
        SaveSetting("MSP", "hmisdb", "dbName", Trim(txtDbName.Text))
        SaveSetting("MSP", "hmisdb", "UserName", Trim(txtUserName.Text))
        SaveSetting("MSP", "hmisdb", "UserPwd", txtPassword.Text)
        OpenConn()
        If objFun IsNot Nothing AndAlso objFun.adocn.State = ConnectionState.Open Then Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
