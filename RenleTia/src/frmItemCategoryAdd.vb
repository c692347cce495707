''' <summary>
''' Adds or edits one item category row in ITEMCATEGORYMASTER for the current branch Boid, holding a
''' name, a display order and a stage chosen from stage_master. The caller sets ID and frmId before
''' showing the form, where 2 means edit and any other value means add. Load fills the stage combo
''' and, when editing, loads the row. Save validates the input, then runs a parameterized UPDATE or
''' an INSERT with a fresh ID, and closes the form only if the save helper returns an empty string.
''' </summary>
Public Class frmItemCategoryAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer
    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo Err_Handler
        StrSql = ""
        ' The combo is refilled here before a stage is selected, so SelectedValue can match a
        ' listed Sid.
        StrSql = "SELECT   Sid,  Stage_Desc         FROM stage_master "
        objFun.FillCombo(StrSql, cmbStage, "Stage_Desc", "Sid")

        StrSql = " SELECT   ItemCategoryId,  ItemCategoryName, displayorder,sid "
        StrSql = StrSql & "  FROM ITEMCATEGORYMASTER Where Branchid=" & Boid & ""
        ' The row is looked up by the ID field together with the branch.
        StrSql = StrSql & " AND ItemCategoryId=" & Val(ID)
        Dim ODt As New DataTable
        ODt = objFun.GetDataTable(StrSql)
        ' If no row matches, the fields keep whatever they already held.
        If ODt.Rows.Count > 0 Then
            txtTable.Text = objFun.CheckNullSetValue(ODt.Rows(0).Item("ItemCategoryName").ToString, "S")
            txtDisporder.Text = objFun.CheckNullSetValue(ODt.Rows(0).Item("displayorder").ToString, "N")
            cmbStage.SelectedValue = objFun.CheckNullSetValue(ODt.Rows(0).Item("sid").ToString, "N")
        End If
        Exit Sub

Err_Handler:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Validata shows its own error list, so a failed check just stops here.
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' A new key is taken first, and the INSERT below then runs because frmId is not 2.
            ID = objFun.GetNextIdbyTable("ItemCategoryId", "ITEMCATEGORYMASTER", "")
        ElseIf frmId = 2 Then
            ' Edit updates the row in place by ID and branch, keeping the same ID.
            StrSql = SaveSqlP(" UPDATE ITEMCATEGORYMASTER SET ItemCategoryName=@p0, displayorder=@p1, USERID=1, EDATE=@p2, sid=@p3 WHERE ItemCategoryId=@p4 AND BRANCHID=@p5", _
                              Trim(txtTable.Text), Val(txtDisporder.Text), Date.Now.ToString("yyyy-MM-dd HH:mm"), Val(cmbStage.SelectedValue), Val(ID), Boid)
        End If

        If frmId <> 2 Then
            StrSql = " INSERT INTO ITEMCATEGORYMASTER (ItemCategoryId,  ItemCategoryName, displayorder, "
            StrSql = StrSql & " BRANCHID,USERID,EDATE,sid )"
            ' Backslashes and single quotes are doubled so the name sits inside a SQL literal,
            ' e.g. O'Neil becomes 'O''Neil'.
            StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & Replace(Replace(Trim(txtTable.Text), "\", "\\"), "'", "''") & "'," & Val(txtDisporder.Text) & ", "
            StrSql = StrSql & " " & Boid & " ,1,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "'," & Val(cmbStage.SelectedValue) & " )"
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        ' Both save helpers give an empty string on success, so any text means failure and the
        ' form stays open.
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Exit Sub
        Else
            MsgBox("Item Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Function Validata() As Boolean
        Dim ErrorMsg As String
        Validata = True
        ErrorMsg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtTable.Text)) = 0 Then
            Validata = False
            ErrorMsg = ErrorMsg & " Item Category Can't be blank" & vbCrLf
        End If
        ' A stage with empty text or with a SelectedValue of 0 is rejected.
        If Len(Trim(cmbStage.Text)) = 0 Or Val(cmbStage.SelectedValue) = 0 Then
            Validata = False
            ErrorMsg = ErrorMsg & " Item Stage Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(ErrorMsg)
        End If

    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtTable_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTable.LostFocus
        ' Leaving the box recases the name, e.g. "cold drinks" becomes "Cold Drinks".
        txtTable.Text = StrConv(txtTable.Text, VbStrConv.ProperCase)
    End Sub

    Private Sub txtTable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTable.TextChanged

    End Sub

    Private Sub frmItemCategoryAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StrSql = "SELECT   Sid,  Stage_Desc FROM    stage_master ORDER BY sid"
        objFun.FillCombo(StrSql, cmbStage, "Stage_Desc", "Sid")

        ' Any frmId other than 2 is reset to 1, so Save takes the insert path.
        If frmId = 2 Then
            ShowRecord(Val(ID))
        Else
            frmId = 1
        End If
    End Sub
End Class
