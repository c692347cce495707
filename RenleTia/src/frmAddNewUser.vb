''' <summary>
''' Adds a login user (frmId 1) or edits the UserMaster row held in ID (frmId 2).
''' </summary>
Public Class frmAddNewUser
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer

    Private Sub frmAddNewUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub frmAddNewUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The role list is filled before ShowRecord, so the stored role finds its item.
        objFun.FillCombo("Select Id,Description From UserRole Order by Description", cmbUserRole, "Description", "Id")
        ' Under Mono FillCombo leaves the first role selected, not its blank first row.
        cmbUserRole.SelectedIndex = 0
        ' frmId 2 means edit the user held in ID; any other value is forced to 1, meaning add.
        If frmId = 2 Then
            ShowRecord()
        Else
            frmId = 1
        End If
    End Sub

    Private Sub ShowRecord()
        On Error GoTo L0
        Dim dt As DataTable
        dt = GetTableP("Select UserName,EmpName,UserMobile,UserEmail,Suspended,UserRoleID From UserMaster Where UserID=@p0", ID)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                txtUserName.Text = .Item("UserName").ToString
                txtEmpName.Text = .Item("EmpName").ToString
                txtMobile.Text = .Item("UserMobile").ToString
                txtEmail.Text = .Item("UserEmail").ToString
                SelectComboValue(cmbUserRole, .Item("UserRoleID"))
                ' frmUserList shows Suspended only for 1.
                chkSuspended.Checked = Val(.Item("Suspended").ToString) = 1
            End With
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not Validata() Then Exit Sub
        ' Both statements take the same values in the same order.
        If frmId = 1 Then
            ID = objFun.GetNextIdbyTable("UserID", "UserMaster", "")
            ' A new user's EmpID is its UserID: consultants link their login through EmpUserId,
            ' which some lists match to UserID and others to EmpID.
            StrSql = "Insert into UserMaster (UserName,EmpName,UserMobile,UserEmail,Suspended,UserRoleID,UserID,EmpID)"
            StrSql += " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p6)"
        Else
            StrSql = "Update UserMaster Set UserName=@p0,EmpName=@p1,UserMobile=@p2,UserEmail=@p3,Suspended=@p4,"
            StrSql += " UserRoleID=@p5 Where UserID=@p6"
        End If
        StrSql = SaveSqlP(StrSql, Trim(txtUserName.Text), Trim(txtEmpName.Text), Trim(txtMobile.Text), Trim(txtEmail.Text), _
                          IIf(chkSuspended.Checked, 1, 0), Val(cmbUserRole.SelectedValue), ID)
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record" & vbCrLf & StrSql, MsgBoxStyle.Information)
        Else
            MsgBox("User Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Function Validata() As Boolean
        Dim msg As String
        Validata = True
        msg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtUserName.Text)) = 0 Then
            Validata = False
            msg = msg & " User Name Can't be blank" & vbCrLf
        End If
        If Len(Trim(txtEmpName.Text)) = 0 Then
            Validata = False
            msg = msg & " Employee Name Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(msg)
        End If
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
