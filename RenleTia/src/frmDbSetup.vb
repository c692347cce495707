''' <summary>
''' Edits the stored database connection settings: Load shows the values GetConParameter leaves in
''' the shared variables, and Save writes new ones and reconnects before closing.
''' </summary>
Public Class frmDbSetup

    Private Sub frmDbSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetConParameter()
        txtServer.Text = lServerName
        txtDbName.Text = lDbName
        txtUserName.Text = ldbUserName
        txtPassword.Text = ldbPasssword
    End Sub

    ''' <summary>Saves the four connection settings OpenConn reads, then connects with them; the dialog stays open until the connection opens. A failed try puts the stored settings and the session's connection back.</summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The password is checked and saved without trimming, so leading or trailing spaces stay
        ' part of it.
        If Trim(txtServer.Text) = "" Or Trim(txtDbName.Text) = "" Or Trim(txtUserName.Text) = "" Or txtPassword.Text = "" Then
            MsgBox("Server, Database, User and Password Can't be blank")
            Exit Sub
        End If
        ' Re-reading first makes the backup match what is stored, not the edited boxes.
        GetConParameter()
        Dim oldSettings() As String = {lServerName, lDbName, ldbUserName, ldbPasssword}
        Dim oldFun = objFun, oldCn = adocn
        SaveConParameter(Trim(txtServer.Text), Trim(txtDbName.Text), Trim(txtUserName.Text), txtPassword.Text)
        OpenConn()
        ' Success needs both a session object and an open connection; Exit Sub skips the restore
        ' below.
        If objFun IsNot Nothing AndAlso objFun.adocn.State = ConnectionState.Open Then Me.Close() : Exit Sub
        SaveConParameter(oldSettings(0), oldSettings(1), oldSettings(2), oldSettings(3))
        ' Reloads the shared variables so they match the restored settings, while the boxes keep
        ' the user's entries.
        GetConParameter()
        objFun = oldFun
        adocn = oldCn
    End Sub

    Private Sub SaveConParameter(ByVal pServer As String, ByVal pDbName As String, ByVal pUserName As String, ByVal pPassword As String)
        ' SaveSetting keeps these per user under the MSP application and hmisdb section.
        SaveSetting("MSP", "hmisdb", "lServerName", pServer)
        SaveSetting("MSP", "hmisdb", "dbName", pDbName)
        SaveSetting("MSP", "hmisdb", "UserName", pUserName)
        SaveSetting("MSP", "hmisdb", "UserPwd", pPassword)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
