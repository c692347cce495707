''' <summary>
''' Adds or edits one RoomMaster row for the current branch (Boid). The caller sets frmId and ID
''' before the form loads. Load fills the wing list and, when frmId is 2, ShowRecord fills the
''' controls from the stored row. The room-type list depends on the chosen wing, and PopulateRoom
''' rebuilds it after the wing changes. On save, Validata runs first; add mode then takes a fresh
''' RoomID and runs the built insert, while edit mode runs a parameterised update. All queries share
''' the StrSql field.
''' </summary>
Public Class frmRoomMasterAd
    Dim StrSql As String
    ''' <summary>
    ''' RoomID of the row being edited. The caller sets it for edit mode; in add mode cmdSave_Click
    ''' overwrites it with a new id.
    ''' </summary>
    Public ID As Long
    ''' <summary>
    ''' Mode flag: 2 means edit, and any other value is forced to 1 (add) in Load.
    ''' </summary>
    Public frmId As Integer

    Private Sub frmRoomMasterAd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is replaced by the keystroke objFun.KeyPressed returns for the active control,
            ' which is sent back to the form.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub frmRoomMasterAd_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The wing list must be filled before ShowRecord runs, because ShowRecord selects a wing
        ' by value from this list.
        StrSql = " Select HUnitID,HUnitName  From HospitalUnits Where     Branchid= " & Boid & "   "
        StrSql = StrSql & " Order by  HUnitName "
        objFun.FillCombo(StrSql, Me.tcWing, "HUnitName", "HUnitID")

        If frmId = 2 Then
            frmId = 2
            Call ShowRecord(Val(ID))
        Else
            frmId = 1
        End If


    End Sub
    Private Sub PopulateRoom()
        StrSql = " Select RoomTypeID,RoomType  From RoomTypeMaster Where     Branchid= " & Boid & "   "
        ' Val of an empty SelectedValue is 0, so with no wing chosen the query asks for
        ' HospitalUnitID=0.
        StrSql = StrSql & "  And HospitalUnitID=" & Val(tcWing.SelectedValue) & ""
        StrSql = StrSql & "  Order by  RoomType "
        objFun.FillCombo(StrSql, Me.tcRoomtype, "RoomType", "RoomTypeID")
    End Sub
    Private Sub ShowRecord(ByVal pItemID As Long)
        ' On any error the message is shown, and controls filled so far keep their values.
        On Error GoTo L0
        StrSql = " SELECT "
        StrSql = " Select WingID,RoomTypeId,ROOMID,ROOMNAME,ROOMRATE,ROOMCODE,notinuse,ROOMNO From RoomMaster "
        Me.StrSql = StrSql & "Where  Branchid= " & Boid & "  And RoomID = " & ID & ""
        Dim dtable As DataTable = objFun.GetDataTable(StrSql)
        ' When no row matches ID and branch, the controls keep their default values.
        If dtable.Rows.Count > 0 Then

            tcWing.SelectedValue = objFun.CheckNullSetValue(dtable.Rows(0).Item("WingID").ToString(), "N")
            txtServiceName.Text = objFun.CheckNullSetValue(dtable.Rows(0).Item("ROOMNAME").ToString(), "N")
            txtRoomNo.Text = objFun.CheckNullSetValue(dtable.Rows(0).Item("ROOMNO").ToString(), "N")
            txtServiceCode.Text = objFun.CheckNullSetValue(dtable.Rows(0).Item("ROOMCODE").ToString(), "N")
            txtIPDRate.Text = objFun.CheckNullSetValue(dtable.Rows(0).Item("ROOMRATE").ToString(), "S")
            ' The wing is set above before this call, so the list holds that wing's types and the
            ' stored RoomTypeId can be selected below.
            PopulateRoom()
            tcRoomtype.SelectedValue = objFun.CheckNullSetValue(dtable.Rows(0).Item("RoomTypeId").ToString(), "N")

            ID = objFun.CheckNullSetValue(dtable.Rows(0).Item("ROOMID").ToString(), "S")
            ' Any NotInUse value above zero ticks the box: 1 checks it and 0 clears it.
            If objFun.CheckNullSetValue(dtable.Rows(0).Item("NOtInUse").ToString(), "N") > 0 Then
                chkNotInUse.Checked = True
            Else
                chkNotInUse.Checked = False
            End If


        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' When validation fails, Validata has already shown the messages, and nothing is written.
        If Not Validata() Then Exit Sub
        Me.StrSql = ""
        ' Only add mode draws a new RoomID; edit mode keeps the ID loaded by ShowRecord.
        If frmId = 1 Then
            ID = objFun.GetNextIdbyTable("RoomID", "RoomMaster", "")

        End If
        ' The insert text is built in both modes, but only add mode runs it; edit mode replaces
        ' StrSql with the SaveSqlP result.
        StrSql = " Insert into  RoomMaster  (RoomID, RoomName,RooMNo,"
        StrSql = StrSql & "WINGID, ROOMTYPEID, notinuse, "
        StrSql = StrSql & "branchid, CompanyID, userid, edate, "
        StrSql = StrSql & " roomrate,RoomCode )"
        StrSql = StrSql & " values "
        ' Text fields go through EscapeString, and numbers go through Val, so a room number of
        ' "12A" is stored as 12 and "A12" as 0.
        Me.StrSql = StrSql & " ('" & Val(ID) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtServiceName.Text)) & "'," & Val(txtRoomNo.Text) & ","
        StrSql = StrSql & "" & Val(tcWing.SelectedValue) & "," & Val(tcRoomtype.SelectedValue) & "," & IIf(chkNotInUse.Checked = True, 1, 0) & ","
        ' edate holds today's date with no time, written in the DateFormatMySqlSave format.
        StrSql = StrSql & "" & Boid & "," & CompanyID & "," & lUserId & ",'" & Format(Now.Date, DateFormatMySqlSave) & "', "
        Me.StrSql = StrSql & " " & Val(txtIPDRate.Text) & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtServiceCode.Text)) & "' "
        StrSql = StrSql & " )"
        ' An empty string back means success; any text is treated as a failed save and the form
        ' stays open. Editing updates the existing row in place under the same RoomID; adding
        ' inserts it.
        If frmId = 2 Then
            ' Parameters @p0 to @p11 bind to the values in the order listed. The WHERE clause
            ' matches both RoomID and the branch, so only this branch's row changes.
            StrSql = SaveSqlP(" UPDATE RoomMaster SET RoomName=@p0, RooMNo=@p1, WINGID=@p2, ROOMTYPEID=@p3, notinuse=@p4, CompanyID=@p5, userid=@p6, edate=@p7," & _
                              " roomrate=@p8, RoomCode=@p9 WHERE RoomID=@p10 AND BRANCHID=@p11", _
                              Trim(txtServiceName.Text), Val(txtRoomNo.Text), Val(tcWing.SelectedValue), Val(tcRoomtype.SelectedValue), IIf(chkNotInUse.Checked = True, 1, 0), _
                              CompanyID, lUserId, Format(Now.Date, DateFormatMySqlSave), Val(txtIPDRate.Text), Trim(txtServiceCode.Text), Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Exit Sub
        Else
            MsgBox("User Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every check runs, and one message box lists all failures. Combos are judged by their
    ''' displayed text, not their SelectedValue.
    ''' </summary>
    Private Function Validata() As Boolean

        Dim Ermessage As String = ""
        Dim validate As Boolean = True
        Ermessage = "Please resolve following errors" & vbNewLine
        ' Only blank input is rejected here; non-numeric text passes and becomes a number through
        ' Val at save.
        If Len(Trim(txtRoomNo.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " OPD Rate Can't be blank" & vbNewLine
        End If

        If Len(Trim(txtIPDRate.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " IPD Rate Can't be blank" & vbNewLine
        End If

        If Len(Trim(txtServiceName.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " Service Name Can't be blank" & vbNewLine
        End If
        If Len(Trim(tcWing.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " Hospital Building/Wing Name Can't be blank" & vbNewLine
        End If
        If Len(Trim(tcRoomtype.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " Room Type Name Can't be blank" & vbNewLine
        End If
        If Len(Trim(txtServiceName.Text)) = 0 Then
            validate = False
            Ermessage = Ermessage & " Service Name Can't be blank" & vbNewLine
        End If

        If validate = False Then
            MsgBox(Ermessage)
        End If

        Return validate


    End Function

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtUserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServiceName.LostFocus
        ' The name is proper-cased on leaving the box, so "deluxe room" becomes "Deluxe Room".
        Me.txtServiceName.Text = StrConv(Me.txtServiceName.Text, vbProperCase)
    End Sub

    Private Sub txtEmpName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoomNo.LostFocus
        ' Proper-casing the room number changes only its letters, so "a12" becomes "A12".
        Me.txtRoomNo.Text = StrConv(Me.txtRoomNo.Text, vbProperCase)
    End Sub

    Private Sub cmdClose_Click1(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtEmpName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRoomNo.TextChanged

    End Sub

    Private Sub txtUserName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtServiceName.TextChanged

    End Sub

    Private Sub txtAdd_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Leaving the wing box reloads the room types for whichever wing is now selected.
    ''' </summary>
    Private Sub tcWing_LostFocus(sender As Object, e As System.EventArgs) Handles tcWing.LostFocus
        PopulateRoom()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tcWing.SelectedIndexChanged

    End Sub
End Class
