Imports MySql.Data.MySqlClient
Public Class frmLogin

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objFun.FillCombo("Select UserID,UserName From UserMaster Order By UserName", cmbUser, "UserName", "UserID")
        ' Clearing the selection means no user is picked at first, so the name must be chosen or
        ' typed before logging in.
        cmbUser.SelectedIndex = -1
    End Sub

    ''' <summary>Sets Module1's user information from the UserMaster row named in the box; suspended users are refused.</summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The lookup uses the combo's text, not its selected value, and only the first matching
        ' row is read.
        Dim cmd As New MySqlCommand("Select UserID,UserName,EmpID,UserMobile,Suspended From UserMaster Where UserName=@UserName", objFun.adocn)
        Dim Dt As New DataTable
        cmd.Parameters.AddWithValue("@UserName", Trim(cmbUser.Text))
        Call New MySqlDataAdapter(cmd).Fill(Dt)
        If Dt.Rows.Count = 0 Then
            MsgBox("User not found", MsgBoxStyle.Information)
        ElseIf Val(objFun.CheckNullSetValue(Dt.Rows(0)("Suspended"), "N")) = 1 Then
            MsgBox("User is suspended", MsgBoxStyle.Information)
        Else
            lUserId = Dt.Rows(0)("UserID")
            lUserName = Dt.Rows(0)("UserName")
            lEmpUserId = Val(objFun.CheckNullSetValue(Dt.Rows(0)("EmpID"), "N"))
            lEmpUserMobile = Val(objFun.CheckNullSetValue(Dt.Rows(0)("UserMobile"), "N"))
            ' Setting DialogResult closes a modal form and returns OK to the caller. The user
            ' fields above are set only on this path.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Cancel closes the dialog and leaves the user fields unchanged.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
