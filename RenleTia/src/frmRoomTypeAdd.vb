' Add and edit form for room types: it fills the unit and service lists, loads an existing row in
' edit mode, and saves to roomtypemaster. frmId picks the mode, 2 for edit and anything else for
' add, and the public ID field holds the key. Every query is limited to rows whose Branchid equals
' Boid.
Imports System.Data.SqlClient
Public Class frmRoomTypeAdd
    Dim StrSql As String

    Public ID As Long
    Public frmId As Integer

    Private Sub frmRoomTypeAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The combos must be filled before ShowRecord runs, so that its SelectedValue assignments
        ' can find the stored unit and service.
        PopulateCombo()
        If frmId = 2 Then
            frmId = 2
            ShowRecord(Val(ID))
        Else
            ' Any frmId other than 2 becomes 1, so cmdSave_Click treats the form as adding a new
            ' row.
            frmId = 1
        End If
    End Sub

    Private Sub PopulateCombo()

        StrSql = " Select HUnitID,HUnitName  From HospitalUnits Where     Branchid= " & Boid & "   "
        StrSql = StrSql & " Order by  HUnitName "
        objFun.FillCombo(StrSql, tcWing, "HUnitName", "HUnitID")
        ' SelectedValue is reset to 0 after filling, so nothing stays selected from the fill
        ' itself.
        tcWing.SelectedValue = 0

        StrSql = " Select ServiceID,ServiceName  From ServiceMaster Where     Branchid= " & Boid & "   "
        StrSql = StrSql & " Order by  ServiceName "
        objFun.FillCombo(StrSql, tcService, "ServiceName", "ServiceID")
        tcService.SelectedValue = 0

    End Sub
    Private Sub frmRoomTypeAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' For Enter, objFun.KeyPressed gets the active control and key code, and the text it
        ' returns is sent as keystrokes.
        If e.KeyCode = Keys.Enter Then SendKeys.Send(objFun.KeyPressed(ActiveControl, e.KeyCode))
    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo L0
        StrSql = " Select ROOMTYPEID,ROOMTYPE,HOSPITALUNITID,ServiceID,disporder,"
        StrSql = StrSql & "  (Select HunitName From HospitalUnits Where branchid=" & Boid & " "
        StrSql = StrSql & " And HospitalUnits.HunitID=RoomtypeMaster.HOSPITALUNITID) HName"
        ' The filter uses the form's ID field, together with the branch.
        StrSql = StrSql & " from roomtypemaster where branchid=" & Boid & " And  ROOMTYPEID=" & ID

        Dim dt As DataTable = objFun.GetDataTable(StrSql)
        ' If no row matches, the fields keep whatever they held; the HName column is not read
        ' here.
        If dt.Rows.Count > 0 Then
            txtDeptName.Text = objFun.CheckNullSetValue((dt.Rows(0)("ROOMTYPE").ToString), "S")
            tcWing.SelectedValue = objFun.CheckNullSetValue((dt.Rows(0)("HOSPITALUNITID").ToString), "N")
            tcService.SelectedValue = objFun.CheckNullSetValue((dt.Rows(0)("ServiceID").ToString), "N")
            txtDisporder.Text = objFun.CheckNullSetValue((dt.Rows(0)("disporder").ToString), "N")
            ' ID is set from the row read back, so a later save in edit mode targets that same
            ' key.
            ID = objFun.CheckNullSetValue((dt.Rows(0)("ROOMTYPEID").ToString), "N")

        End If
        Exit Sub
L0:
        ' On any error in the query or field assignment, the form shows the error text and loads
        ' nothing more.
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Validata() = False Then Exit Sub

        StrSql = ""
        If frmId = 1 Then
            ' In add mode the new key comes from GetNextIdbyTable before the INSERT text is built;
            ' edit mode keeps the loaded ID.
            ID = objFun.GetNextIdbyTable("RoomtypeID", "roomtypemaster", "")

        End If


        StrSql = " INSERT INTO roomtypemaster ("
        StrSql = StrSql & " RoomtypeID,ROOMTYPE,  "
        StrSql = StrSql & " serviceid,HOSPITALUNITID,"
        StrSql = StrSql & " BRANCHID,edate,userid, "
        StrSql = StrSql & " disporder)"
        ' Single quotes are doubled to fit the SQL literal, so O'Neil is stored as O''Neil in the
        ' text. Val turns a blank or non-numeric display order into 0.
        StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & Replace(Trim(txtDeptName.Text), "'", "''") & "',  "
        StrSql = StrSql & " " & Val(tcService.SelectedValue) & "," & Val(tcWing.SelectedValue) & ","
        ' edate is written to the minute, in yyyy-MM-dd HH:mm form, with no seconds.
        StrSql = StrSql & " " & Boid & " ,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "'," & lUserId & "," & Val(txtDisporder.Text) & " )"

        ' An empty string back means the save worked; any other text counts as an error. Editing
        ' updates the row in place under the same ID; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE roomtypemaster SET ROOMTYPE=@p0, serviceid=@p1, HOSPITALUNITID=@p2, edate=@p3, userid=@p4, disporder=@p5 WHERE RoomtypeID=@p6 AND BRANCHID=@p7", _
                              Trim(txtDeptName.Text), Val(tcService.SelectedValue), Val(tcWing.SelectedValue), Date.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(txtDisporder.Text), Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
        Else
            MsgBox("Record Saved ", MsgBoxStyle.Information)
            Close()
        End If
    End Sub
    Private Function Validata() As Boolean
        Dim sMsg As String
        ' The function starts as True and only turns False when a check fails; each failure adds a
        ' line to sMsg, and all of them show in one message box.
        Validata = True
        sMsg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtDeptName.Text)) = 0 Then
            Validata = False
            sMsg = sMsg & " Description  Can't be blank" & vbCrLf
        End If

        If Validata = False Then MsgBox(sMsg)
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub cmdClose_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub txtDeptName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeptName.LostFocus

    End Sub

    Private Sub txtDeptName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.TextChanged

    End Sub

    ''' <summary>
    ''' This handler, wired to cmdClose.Click, closes the form without saving.
    ''' </summary>
    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        close()
    End Sub

    Private Sub lblHdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHdr.Click

    End Sub
End Class
