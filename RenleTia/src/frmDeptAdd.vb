' Adds or edits one department row in departmentmaster for the branch in Boid. The caller sets
' frmId (2 for edit) and ID before the form loads, and Load then fills the controls from the
' stored row. Save validates the name, then either inserts a row under a newly fetched ID or
' updates the existing row by ID and branch, and closes the form on success. The IPD and OPD
' checkboxes map to 'Y'/'N' text columns, and the not-in-use box maps to 1/0.
Imports MySql.Data.MySqlClient

Public Class frmDeptAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer


    Private Sub frmDeptAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only 2 selects edit mode; any other value, including the default 0, is forced to 1 so
        ' that Save inserts.
        If frmId = 2 Then

            frmId = 2

            ShowRecord(Val(ID))


        Else

            frmId = 1

        End If

    End Sub

    Private Sub frmDeptAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' On Enter, the active control and key code go to objFun.KeyPressed, and whatever
            ' keystrokes it returns are sent on.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, CInt(e.KeyCode)))
        End If
    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)

        On Error GoTo L0

        StrSql = " SELECT   DEPTID, " & _
                " DEPTNAME, " & _
                " IPDDETAIL, OPDDETAILS, " & _
                " DISPORDER,NotInUse" & _
                " FROM   departmentmaster "

        ' The filter uses the form's ID field together with the branch, so the edit loads only a
        ' row of the current branch.
        StrSql = StrSql + " Where DeptID=" & ID & "  AND Branchid=" & Val(Boid)
        Dim dt As DataTable

        dt = objFun.GetDataTable(StrSql)

        ' Only the first row is read; if none matches, the controls keep whatever they already
        ' held.
        If dt.Rows.Count > 0 Then

            txtDeptName.Text = objFun.CheckNullSetValue(dt.Rows(0).Item("DEPTNAME").ToString, "S")
            txtDisporder.Text = objFun.CheckNullSetValue(dt.Rows(0).Item("DISPORDER").ToString, "N")
            ' ID is reloaded from the row, so Save updates under the stored key.
            ID = objFun.CheckNullSetValue(dt.Rows(0).Item("DeptID").ToString, "N")
            If objFun.CheckNullSetValue(dt.Rows(0).Item("IPDDETAIL").ToString, "S") = "Y" Then
                ChkIPDDetail.Checked = True
            Else
                ChkIPDDetail.Checked = False
            End If
            If objFun.CheckNullSetValue(dt.Rows(0).Item("OPDDETAILS"), "S") = "Y" Then
                chkOPDDetail.Checked = True
            Else
                chkOPDDetail.Checked = False
            End If
            ' Any positive NotInUse value ticks the box; 0 or a null mapped to a number leaves it
            ' clear.
            If objFun.CheckNullSetValue(dt.Rows(0).Item("NotInUse"), "N") > 0 Then
                chkNotInuse.Checked = True
            Else
                chkNotInuse.Checked = False
            End If
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If (Not Validata()) Then
            Exit Sub
        End If

        StrSql = ""
        If frmId = 1 Then
            ' A new key is fetched only when adding; in edit mode the ID loaded by ShowRecord is
            ' kept.
            ID = objFun.GetNextIdbyTable("deptid", "departmentmaster", "")
        End If

        StrSql = " INSERT INTO departmentmaster ("
        StrSql += " DEPTID,  DEPTNAME, DISPORDER, "
        StrSql += " IPDDETAIL, OPDDETAILS,   "
        StrSql += " NOtInUse, BRANCHID,edate,userid "
        StrSql += " )"
        ' Val turns the display order into a number, so "3a" saves as 3 and "abc" as 0.
        StrSql = StrSql & " VALUES (" & Val(ID) & _
                            ",'" & MySqlHelper.EscapeString(Trim(txtDeptName.Text)) & "', " & _
                              Val(txtDisporder.Text) & " , "

        If ChkIPDDetail.Checked = True Then
            StrSql = StrSql + " 'Y',"
        Else
            StrSql = StrSql + " 'N',"
        End If
        If chkOPDDetail.Checked = True Then
            StrSql = StrSql + " 'Y',"
        Else
            StrSql = StrSql + " 'N',"
        End If
        If chkNotInuse.Checked = True Then
            StrSql = StrSql + " 1,"
        Else
            StrSql = StrSql + " 0,"
        End If


        ' Branch, a minute-precision timestamp and the user id close the values list in the same
        ' column order as the insert list.
        StrSql = StrSql & " " & Boid & " ,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & " )"
        ' Editing updates the row in place under the same ID and branch, so edate and userid
        ' always reflect the last save; adding inserts it.
        If frmId = 2 Then
            ' The arguments bind to @p0 through @p8 in order, and the insert text built above is
            ' replaced by SaveSqlP's result.
            StrSql = SaveSqlP(" UPDATE departmentmaster SET DEPTNAME=@p0, DISPORDER=@p1, IPDDETAIL=@p2, OPDDETAILS=@p3, NOtInUse=@p4, edate=@p5, userid=@p6 WHERE deptid=@p7 AND BRANCHID=@p8", _
                              Trim(txtDeptName.Text), Val(txtDisporder.Text), IIf(ChkIPDDetail.Checked, "Y", "N"), IIf(chkOPDDetail.Checked, "Y", "N"), _
                              IIf(chkNotInuse.Checked, 1, 0), Date.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(ID), Boid)
        Else
            ' Adding runs the assembled INSERT through objFun.SaveStrSqlFun, whose returned text
            ' is tested below.
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If

        ' An empty string back is taken as success; any text means the save did not go through.
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", vbInformation)


        Else
            MsgBox("User Record Saved ", vbInformation)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Returns False and shows the collected messages when the trimmed name is empty, so a name of
    ''' only spaces is rejected.
    ''' </summary>
    Private Function Validata() As Boolean

        Dim msg As String

        Validata = True
        msg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtDeptName.Text)) = 0 Then
            Validata = False
            msg = msg & " Department Name Can't be blank" & vbCrLf
        End If

        If Validata = False Then
            MsgBox(msg)
        End If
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

    ''' <summary>
    ''' Closes the form without saving; no entered values are written.
    ''' </summary>
    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
