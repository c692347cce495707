''' <summary>
''' A dialog that adds or edits one item group row in ITEMGROUPMASTER, linked to a category picked
''' from ITEMCATEGORYMASTER. The caller sets frmId and ID before showing it. A frmId of 2 means
''' edit: Load fills the category combo and then reloads the row for ID. Any other value is reset to
''' 1, which means add. On save, Validata checks the input first. Add mode then takes a new ID and
''' runs the built INSERT, while edit mode runs a parameterised UPDATE through SaveSqlP.
''' </summary>
Public Class frmItemGroupAdd
    Dim StrSql As String
    ''' <summary>
    ''' In edit mode this is the key supplied by the caller; in add mode it is overwritten at save
    ''' time.
    ''' </summary>
    Public ID As Long
    Public frmId As Integer
    Private Sub ShowRecord(ByVal pItemID As Long)

        On Error GoTo err
        StrSql = "SELECT "
        StrSql = StrSql & " I.ItemCategoryName,ItemGroupDesc, G.DISPLAYORDER,"
        StrSql = StrSql & "  G.ITEMCATEGORYID,G.ItemGroupId  "
        StrSql = StrSql & "  FROM  ITEMGROUPMASTER G,ITEMCATEGORYMASTER I"
        ' The join matches on both category id and branch, so a group whose category is missing in
        ' this branch loads nothing.
        StrSql = StrSql & "  WHERE G.ITEMCATEGORYID = I.ITEMCATEGORYID And G.BRANCHID = I.BRANCHID "
        StrSql = StrSql & "  AND G.BRANCHID=" & Boid
        StrSql = StrSql & "  AND ItemGroupId=" & Val(Me.ID)

        Dim dt As DataTable = objFun.GetDataTable(StrSql)
        ' If no row matches, the controls are simply left empty, with no message.
        If dt.Rows.Count > 0 Then
            txtItemGroup.Text = CType(objFun.CheckNullSetValue(dt.Rows(0).Item("ItemGroupDesc").ToString(), "S"), String)
            ' This only selects an entry because Load filled cmbCat before calling ShowRecord.
            cmbCat.SelectedValue = CType(objFun.CheckNullSetValue(dt.Rows(0).Item("ITEMCATEGORYID").ToString(), "N"), String)
            txtDisporder.Text = CType(objFun.CheckNullSetValue(dt.Rows(0).Item("displayorder").ToString(), "N"), String)
        End If
        Exit Sub
err:
        MsgBox(Err.Description)
    End Sub

    Private Function Validata() As Boolean
        Validata = True
        Dim strValdMsg As String
        strValdMsg = "Please resolve following errors" & vbCrLf
        ' Text made only of spaces counts as blank.
        If Len(Trim(txtItemGroup.Text)) = 0 Then
            Validata = False
            strValdMsg = strValdMsg & " Item Group Can't be blank" & vbCrLf
        End If
        ' A category id of 0 counts as no choice; messages build up so that both errors are shown
        ' together.
        If Val(cmbCat.SelectedValue) = 0 Then
            Validata = False
            strValdMsg = strValdMsg & " Item Category Can't be blank" & vbCrLf
        End If
        If Not Validata Then MsgBox(strValdMsg)
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub


    Private Sub txtItemGroup_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemGroup.LostFocus
        ' For example, "soft DRINKS" becomes "Soft Drinks".
        txtItemGroup.Text = StrConv(txtItemGroup.Text, VbStrConv.ProperCase)
    End Sub

    Private Sub frmItemGroupAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StrSql = "SELECT   ItemCategoryId,  ItemCategoryName, displayorder" & " FROM  ITEMCATEGORYMASTER ORDER BY ItemCategoryName "
        objFun.FillCombo(StrSql, cmbCat, "ItemCategoryName", "ItemCategoryId")
        If frmId = 2 Then
            ShowRecord(Val(Me.ID))
        Else
            frmId = 1
        End If
    End Sub

    Private Sub cmdSaveKOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveKOT.Click
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' Edit mode keeps the caller's ID, so the UPDATE targets the same row.
            Me.ID = objFun.GetNextIdbyTable("ItemGroupId", "ITEMGROUPMASTER", "")
        End If
        StrSql = " INSERT INTO ITEMGROUPMASTER (  ItemGroupId,  ItemGroupDesc, "
        StrSql = StrSql & " DISPLAYORDER,  ITEMCATEGORYID,  BRANCHID,"
        StrSql = StrSql & " USERID,  EDATE   )"
        ' Quotes are doubled so that O'Neil is written as 'O''Neil'; Val gives 0 when the display
        ' order is empty or not numeric.
        StrSql = StrSql & " VALUES (" & Val(Me.ID) & ",'" & Replace(Replace(Trim(txtItemGroup.Text), "\", "\\"), "'", "''") & "'," & Val(txtDisporder.Text) & ", "
        StrSql = StrSql & " " & Val(cmbCat.SelectedValue) & ","
        ' The timestamp keeps only the minute, with no seconds.
        StrSql = StrSql & " " & Boid & " ," & lUserId & ",'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "' )"
        ' Any non-empty return counts as a failed save, and the dialog stays open. Editing updates
        ' the existing row in place under the same ItemGroupId; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE ITEMGROUPMASTER SET ItemGroupDesc=@p0, DISPLAYORDER=@p1, ITEMCATEGORYID=@p2, USERID=@p3, EDATE=@p4 WHERE ItemGroupId=@p5 AND BRANCHID=@p6", _
                              Trim(txtItemGroup.Text), Val(txtDisporder.Text), Val(cmbCat.SelectedValue), lUserId, Date.Now.ToString("yyyy-MM-dd HH:mm"), Val(Me.ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Exit Sub
        End If
        MsgBox("Item Record Saved ", MsgBoxStyle.Information)
        ' The dialog closes only after the save succeeds.
        Me.Close()
    End Sub


    Private Sub txtItemGroup_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemGroup.TextChanged

    End Sub
End Class
