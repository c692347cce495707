Public Class frmLabUnitAdd
    Dim StrSql As String
    Public ID As Long
    ''' <summary>
    ''' Selects the form's mode: the load handler treats 2 as editing an existing unit and turns any
    ''' other value into 1, adding a new one.
    ''' </summary>
    Public frmId As Integer
    Private Sub frmLabUnitAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmId = 2 Then
            frmId = 2
            ' In edit mode the name box is filled before the user sees the form, so the caller
            ' must set ID before showing it.
            ShowRecord(Val(ID))

        Else
            frmId = 1
        End If
    End Sub

    Private Sub frmLabUnitAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub
    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo lERR
        StrSql = " SELECT   LABUNITID,LABUNITNAME FROM   labunitmaster "
        ' The query matches both the unit ID and the current branch Boid, so an ID from another
        ' branch returns no rows and the name box stays empty.
        StrSql = StrSql + " Where LABUNITID=" & ID & "  AND Branchid=" & Val(Boid)
        Dim dt1 As DataTable
        dt1 = objFun.GetDataTable(StrSql)
        If dt1.Rows.Count > 0 Then
            txtDeptName.Text = objFun.CheckNullSetValue((dt1.Rows(0).Item("LABUNITNAME").ToString), "S")
            ID = objFun.CheckNullSetValue((dt1.Rows(0).Item("LABUNITID").ToString), "N")
        End If
        ' Leaves before the error label, so the message box is shown only when a statement above
        ' raised an error.
        Exit Sub
lERR:
        MsgBox(Err.Description)
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' Only a new unit draws the next free LABUNITID; an edited one keeps the ID it was
            ' loaded with, which the UPDATE below needs.
            ID = objFun.GetNextIdbyTable("LABUNITID", "labunitmaster", "")
        End If
        StrSql = " INSERT INTO labunitmaster ("
        StrSql += " LABUNITID,LABUNITNAME,  "
        StrSql += " BRANCHID,edate,userid "
        StrSql += " )"
        ' Backslashes are doubled and single quotes doubled, so a name such as O'Neil is embedded
        ' as 'O''Neil' inside the literal.
        StrSql += " VALUES (" & Val(ID) & ",'" & Replace(Replace(Trim(txtDeptName.Text), "\", "\\"), "'", "''") & "',  "
        ' The entry time is stored to the minute, e.g. 2024-03-05 14:07, with the same format as
        ' the edit path.
        StrSql += " " & Boid & " ,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & " )"
        ' A non-empty string returned is treated as failure. The form then stays open. Editing
        ' updates the branch's row in place, so an edited unit keeps its ID; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE labunitmaster SET LABUNITNAME=@p0, edate=@p1, userid=@p2 WHERE LABUNITID=@p3 AND BRANCHID=@p4", _
                              Trim(txtDeptName.Text), DateTime.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", vbInformation)
            Exit Sub
        End If
        MsgBox("Record Saved ", vbInformation)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gathers every failed check into one message before showing it; a name of only spaces counts
    ''' as blank because it is trimmed first.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim mvalue As Boolean = True
        Dim mStr As String
        mStr = "Please resolve following errors" + vbCrLf
        If Len(Trim(txtDeptName.Text)) = 0 Then
            mvalue = False
            mStr = mStr + " Description  Can't be blank" + vbCrLf
        End If
        If Not mvalue Then MsgBox(mStr)
        Return mvalue
    End Function
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
 
    Private Sub cmdClose_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtDeptName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.LostFocus

    End Sub

    Private Sub txtDeptName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.TextChanged

    End Sub

    ''' <summary>
    ''' Closes without saving, so nothing typed since the last save is written.
    ''' </summary>
    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHdr.Click

    End Sub
End Class
