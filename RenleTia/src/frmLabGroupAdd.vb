' Adds or edits one lab group, made of a description and a display order, for the current branch
' in labgroupmaster. The caller sets ID and frmId before showing the form. frmId 2 makes Load fill
' the fields from the stored row, and any other value means adding. Save validates the input, then
' either inserts under a new ID or updates the row by ID and branch, and closes the form only when
' no error is reported.
Imports MySql.Data.MySqlClient
Public Class frmLabGroupAdd

    Private StrSql As String
    Public ID As Long
    ''' <summary>
    ''' Mode flag set by the caller before Load: 2 edits an existing group, and any other value is
    ''' reset to 1 for adding.
    ''' </summary>
    Public frmId As Integer

    Private Sub frmLabGroupAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmId = 2 Then
            frmId = 2
            Call ShowRecord(Val(ID))
        Else
            frmId = 1
        End If
    End Sub

    Private Sub frmLabGroupAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Enter is passed to objFun.KeyPressed along with the active control, and the keystrokes
        ' it returns are replayed through SendKeys.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If

    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)
        Dim dt As DataTable

        On Error GoTo Err_ShowRecord
        StrSql = " SELECT   LabGroupID,LabGroupDesc,disporder FROM   labgroupmaster "
        ' The row is selected by the form's ID field and the current branch Boid, so the same
        ' group ID in another branch is not loaded.
        StrSql = StrSql & " Where LabGroupID=" & ID & "  AND Branchid=" & Val(Boid)

        dt = objFun.GetDataTable(StrSql)
        ' When no row matches, the fields keep their current values and no message is shown.
        If dt.Rows.Count > 0 Then
            txtDeptName.Text = objFun.CheckNullSetValue(dt.Rows(0)("LabGroupDesc").ToString, "S")
            ID = objFun.CheckNullSetValue(dt.Rows(0)("LabGroupID").ToString, "N")
            txtDisporder.Text = objFun.CheckNullSetValue(dt.Rows(0)("disporder").ToString, "N")
        End If
        Exit Sub

Err_ShowRecord:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' Only add mode draws a new ID. Edit mode keeps the caller's ID so the update targets
            ' the same row.
            ID = objFun.GetNextIdbyTable("LabGroupID", "labgroupmaster", "")
        End If
        StrSql = " INSERT INTO labgroupmaster ("
        StrSql = StrSql & " LabGroupID,LabGroupDesc,  "
        StrSql = StrSql & " BRANCHID,edate,userid,disporder "
        StrSql = StrSql & " )"
        StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & MySqlHelper.EscapeString(Trim(txtDeptName.Text)) & "',  "
        ' Val turns a blank or non-numeric display order into 0, and the timestamp is stored to
        ' the minute as year-month-day hours:minutes.
        StrSql = StrSql & " " & Boid & " ,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & "," & Val(txtDisporder.Text) & " )"
        ' StrSql is reused to hold the helper's result; an empty string means the save
        ' succeeded. Editing updates the branch's row in place under the same ID; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE labgroupmaster SET LabGroupDesc=@p0, edate=@p1, userid=@p2, disporder=@p3 WHERE LabGroupID=@p4 AND BRANCHID=@p5", _
                              Trim(txtDeptName.Text), Date.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(txtDisporder.Text), Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Exit Sub
        Else
            MsgBox("Record Saved ", MsgBoxStyle.Information)
        End If
        ' Reached only after a successful save. A failed save exits above and leaves the form open
        ' for correction.
        Me.Close()

    End Sub

    Private Function Validata() As Boolean
        Dim str As String
        Validata = True
        str = "Please resolve following errors" & vbNewLine
        ' Only the description is required. The display order is not checked, because Val maps any
        ' text to a number when saving.
        If Len(Trim(txtDeptName.Text)) = 0 Then
            Validata = False
            str = str & " Description  Can't be blank" & vbNewLine
        End If

        If Validata = False Then MsgBox(str)
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtDeptName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeptName.LostFocus

    End Sub

    Private Sub txtDeptName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.TextChanged

    End Sub

    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHdr.Click

    End Sub
End Class
