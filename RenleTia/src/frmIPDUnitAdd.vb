''' <summary>
''' Lets the user add a hospital unit name, or edit an existing one, for the current branch (Boid)
''' in the HospitalUnits table. The caller sets ID and frmId before showing the form; on load, frmId
''' 2 fills the text box from the stored row, and any other value is treated as a new entry.
''' cmdSave_Click first runs Validata and then sends either an UPDATE through SaveSqlP or an INSERT
''' through SaveStrSqlFun.
''' </summary>
Public Class frmIPDUnitAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer
    Private Sub frmIPDUnitAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any frmId other than 2 is forced to 1, so cmdSave_Click takes the INSERT path.
        If frmId = 2 Then
            frmId = 2
            ShowRecord(Val(ID))
        Else
            frmId = 1
        End If

    End Sub

    Private Sub frmIPDUnitAdd_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo ErrHand
        Dim pTable As DataTable
        StrSql = " SELECT   HUnitID,HUnitName FROM   HospitalUnits "
        ' The branch filter means an ID belonging to another branch loads nothing.
        StrSql += " Where HUnitID=" & ID & "  AND Branchid=" & Val(Boid)
        pTable = objFun.GetDataTable(StrSql)

        ' With no matching row, the text box stays empty and ID keeps its passed value.
        If pTable.Rows.Count > 0 Then
            txtDeptName.Text = objFun.CheckNullSetValue(pTable.Rows(0)("HUnitName").ToString(), "S")
            ID = objFun.CheckNullSetValue(pTable.Rows(0)("HUnitID").ToString(), "N")
        End If
        Exit Sub
ErrHand:
        MsgBox(Err.Description)
    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' If the name is blank, Validata shows its message and nothing is written.
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' The new ID is taken before the INSERT is built, because the INSERT embeds it.
            ID = objFun.GetNextIdbyTable("HUnitID", "HospitalUnits", "")
        ElseIf frmId = 2 Then
            ' Editing rewrites the row for this unit and branch in place, in a single statement,
            ' keeping the same ID.
            StrSql = SaveSqlP(" UPDATE HospitalUnits SET HUnitName=@p0, edate=@p1, userid=@p2 WHERE HUnitID=@p3 AND BRANCHID=@p4", _
                              Trim(txtDeptName.Text), DateTime.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(ID), Boid)
        End If
        If frmId <> 2 Then
            StrSql = " INSERT INTO HospitalUnits ("
            StrSql = StrSql & " HUnitID,HUnitName,  "
            StrSql = StrSql & " BRANCHID,edate,userid "
            StrSql = StrSql & " )"
            ' Single quotes are doubled so the name fits the SQL literal, for example O'Neil
            ' becomes O''Neil.
            StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & Replace(Trim(txtDeptName.Text), "'", "''") & "',  "
            StrSql = StrSql & " " & Boid & " ,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & " )"
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        ' Both save helpers return a string, and a non-empty result counts as failure, so the form
        ' stays open.
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", vbInformation)
        Else
            MsgBox("Record Saved ", vbInformation)
            Me.Close()

        End If
    End Sub

    Private Function Validata() As Boolean
        Dim strMsg As String
        Validata = True
        strMsg = "Please resolve following errors" & vbCrLf
        ' Trimming makes a name of only spaces count as blank.
        If Len(Trim(txtDeptName.Text)) = 0 Then
            Validata = False
            strMsg = strMsg & " Description  Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(strMsg)
        End If
    End Function

    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click1(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub txtDeptName_LostFocus(sender As Object, e As EventArgs) Handles txtDeptName.LostFocus


    End Sub

    Private Sub txtDeptName_TextChanged(sender As Object, e As EventArgs) Handles txtDeptName.TextChanged


    End Sub

    ''' <summary>
    ''' This is the handler wired to cmdClose.Click.
    ''' </summary>
    Private Sub cmdClose_Click_1(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lblHdr_Click(sender As Object, e As EventArgs) Handles lblHdr.Click

    End Sub
End Class
