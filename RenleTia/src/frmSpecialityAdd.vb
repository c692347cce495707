''' <summary>
''' Adds or edits one row in specialitymaster for the current branch. The caller sets ID and frmId
''' before the form loads. With frmId 2, Load fills the text box from the row with that ID; any
''' other value switches the form to add mode. Save checks that the name is filled in. In add mode
''' it then takes a new SPLID, writes the record with the branch, the current time and the user id,
''' and closes the form only when the save returns empty text.
''' </summary>
Public Class frmSpecialityAdd

    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer


    Private Sub frmSpecialityAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Edit mode is chosen only by 2; any other value that the caller passed is reset to 1,
        ' meaning add.
        If frmId = 2 Then
            frmId = 2
            ShowRecord(Val(ID))
        Else
            frmId = 1
        End If

    End Sub
    Private Sub frmSpecialityAdd_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When Enter is pressed, the form sends whatever key sequence objFun.KeyPressed
            ' returns for the focused control.
            System.Windows.Forms.SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo L0
        Dim DT As DataTable
        StrSql = " SELECT  SPLID,SPLNAME FROM   specialitymaster "
        ' The filter uses the ID field rather than pItemID, which hold the same value when Load
        ' calls this. It also limits the query to rows of the current branch Boid.
        StrSql = StrSql & " Where SPLID=" & ID & "  AND Branchid=" & Val(Boid) & ""
        DT = objFun.GetDataTable(StrSql)

        ' If no row matches, the text box stays empty and ID keeps its value.
        If DT.Rows.Count > 0 Then
            txtDeptName.Text = objFun.CheckNullSetValue(DT.Rows(0)("SPLNAME").ToString, "S")
            ID = objFun.CheckNullSetValue(DT.Rows(0)("SPLID").ToString, "N")
        End If
        ' Returning here keeps the normal path from falling into the error handler below.
        Exit Sub

L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then

            ' Only add mode draws a fresh SPLID before the INSERT is built; edit mode keeps the ID
            ' loaded in ShowRecord.
            ID = objFun.GetNextIdbyTable("SPLID", "specialitymaster", "")

        End If
        StrSql = " INSERT INTO specialitymaster ("
        StrSql = StrSql & " SPLID,SPLNAME,  "
        StrSql = StrSql & " BRANCHID,edate,userid "
        StrSql = StrSql & " )"

        ' Backslashes and single quotes are doubled so that the name stays inside its string
        ' literal; for example, a'b is written as a''b.
        StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & Replace(Replace(Trim(txtDeptName.Text), "\", "\\"), "'", "''") & "',  "
        ' The timestamp is kept to the minute, for example 2000-01-02 13:45.
        StrSql = StrSql & " " & Boid & " ,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & " )"

        ' The save's return value is reused here, and any non-empty text counts as a failed
        ' save. In edit mode the row for this id and branch is updated in place; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE specialitymaster SET SPLNAME=@p0, edate=@p1, userid=@p2 WHERE SPLID=@p3 AND BRANCHID=@p4", _
                              Trim(txtDeptName.Text), Date.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
        Else
            MsgBox("Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If

    End Sub
    '============================================================================================
    '= Function Name      : Validata()
    '= Input Parameter    : None
    '= Output Parameter   : None
    '= Type of Function   : Boolean
    '= Function Does      : THIS FUNCTION IS USED FOR VALIDATEN THE DATA BEFORE DATA SAVING
    '= Calls to           : None.
    '============================================================================================   

    Private Function Validata() As Boolean
        Dim strReturnstring As String
        Dim bFlag As Boolean
        ' The function starts as valid. Each failed check adds a line to one combined message,
        ' which is shown once before the function returns False.
        Validata = True
        bFlag = True
        strReturnstring = "Please resolve following errors" & vbCrLf
        'check for Dept Name 
        If Len(Trim(txtDeptName.Text)) = 0 Then
            bFlag = False
            strReturnstring = strReturnstring & " Description  Can't be blank" & vbCrLf
        End If


        If bFlag = False Then
            MsgBox(strReturnstring)
            Validata = False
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

    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHdr.Click

    End Sub
End Class
