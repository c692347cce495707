''' <summary>
''' Lets the user add a service or edit one in servicemaster for the current branch (Boid). Callers
''' set frmId and ID before the form loads: frmId 2 loads the matching row into the controls, and
''' any other value is treated as a new record. On load the department combo is filled, so
''' ShowRecord can then select the stored department. Saving validates the required fields, then
''' either takes a fresh ServiceID and runs a text-built INSERT, or runs a parameterised UPDATE for
''' the loaded ID. The form closes only when the save call returns an empty string.
''' </summary>
Public Class frmServiceAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer
    ''' <summary>
    ''' Pressing Enter sends whatever keystroke text objFun.KeyPressed returns for the active
    ''' control.
    ''' </summary>
    Private Sub frmServiceAdd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub


    ''' <summary>
    ''' The combo is filled before ShowRecord runs because setting SelectedValue only matches items
    ''' already in the list. Any frmId other than 2 becomes 1, which is the value cmdSave_Click
    ''' checks to decide on a new ServiceID.
    ''' </summary>
    Private Sub frmServiceAdd_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        StrSql = "Select DeptId,DeptName From DepartmentMaster Where Branchid=" & Boid & "  order by DeptName"
        objFun.FillCombo(StrSql, cmbUserRole, "DeptName", "DeptId")
        If frmId = 2 Then
            frmId = 2
            ShowRecord(Val(ID))
        Else
            frmId = 1
        End If
    End Sub
    ''' <summary>
    ''' Joins the service to its department on both deptid and branchid, filtered by the form's ID
    ''' and branch. Only the first row is read, and when none comes back the controls keep their
    ''' current values. Any error shows its description in a message box instead of propagating.
    ''' </summary>
    Private Sub ShowRecord(ByVal pItemID As Long)

        On Error GoTo L0
        StrSql = " SELECT   SERVICEID,DeptName,  SERVICENAME,   OPDRATE,  IPDRATE,  DRREQ,"
        StrSql = StrSql & "  SPLID,  s.NOTINUSE,s.DeptID "
        StrSql = StrSql & "  FROM       servicemaster s,departmentmaster d "
        StrSql = StrSql & "  Where s.deptid=d.deptid and s.branchid=d.branchid"
        StrSql = StrSql & " And ServiceID=" & ID & ""
        StrSql = StrSql & " AND s.Branchid=" & Val(Boid)

        StrSql = StrSql & " Order by DeptName "
        Dim Mrs As DataTable
        Mrs = objFun.GetDataTable(StrSql)
        If Mrs.Rows.Count > 0 Then
            cmbUserRole.SelectedValue = objFun.CheckNullSetValue(Mrs.Rows(0).Item("DeptID").ToString, "N")
            txtUserName.Text = objFun.CheckNullSetValue(Mrs.Rows(0).Item("SERVICENAME").ToString, "S")
            ID = objFun.CheckNullSetValue(Mrs.Rows(0).Item("ServiceID").ToString, "S")
            txtOPRate.Text = objFun.CheckNullSetValue(Mrs.Rows(0).Item("OPDRate").ToString, "S")
            txtIPDRate.Text = objFun.CheckNullSetValue(Mrs.Rows(0).Item("IPDRate").ToString, "S")
            ' DrReq and NotInUse are stored as numbers: a value above zero checks the box, and
            ' anything else clears it.
            If objFun.CheckNullSetValue(Mrs.Rows(0).Item("DrReq").ToString, "N") > 0 Then
                chkDrReq.Checked = True
            Else
                chkDrReq.Checked = False
            End If
            If objFun.CheckNullSetValue(Mrs.Rows(0).Item("NOtInUse").ToString, "N") > 0 Then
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
        If Not Validata() Then Exit Sub
        StrSql = ""
        ' Only new records get an ID here, so an edit keeps the ServiceID that ShowRecord loaded.
        If frmId = 1 Then
            ID = objFun.GetNextIdbyTable("serviceid", "servicemaster", "")
        End If
        StrSql = " INSERT INTO servicemaster ("
        StrSql = StrSql & " ServiceID, ServiceNAME, OPDRate,"
        StrSql = StrSql & " IPDRate,DeptID,DrReq,"
        StrSql = StrSql & " NOtInUse, BRANCHID,edate,UserID "
        StrSql = StrSql & " )"
        ' Text is trimmed and single quotes are doubled so a name such as O'Neil becomes O''Neil
        ' inside the SQL literal. Both rates go in as quoted text.
        StrSql = StrSql & " VALUES (" & Val(ID) & ",'" & Replace(Trim(txtUserName.Text), "'", "''") & "','" & Replace(Trim(txtOPRate.Text), "'", "''") & "', "
        StrSql = StrSql & " '" & Replace(Trim(txtIPDRate.Text), "'", "''") & "', "
        StrSql = StrSql & "  " & Val(cmbUserRole.SelectedValue) & ","
        If chkDrReq.Checked = True Then
            StrSql = StrSql & " 1,"
        Else
            StrSql = StrSql & " 0,"
        End If
        If chkNotInUse.Checked = True Then
            StrSql = StrSql & " 1,"
        Else
            StrSql = StrSql & " 0,"
        End If
        ' edate is written to the minute and drops the seconds.
        StrSql = StrSql & " " & Boid & " ,'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "' ," & lUserId & ")"
        ' The return value is read as an error text: non-empty means the save failed, empty
        ' means it was saved. Editing updates the existing row under the same ServiceID in one
        ' statement: every column the form shows, edate and UserID are rewritten, and SPLID keeps
        ' its value.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE servicemaster SET ServiceNAME=@p0, OPDRate=@p1, IPDRate=@p2, DeptID=@p3, DrReq=@p4," & _
                              " NOtInUse=@p5, edate=@p6, UserID=@p7 WHERE serviceid=@p8 AND BRANCHID=@p9", _
                              Trim(txtUserName.Text), Trim(txtOPRate.Text), Trim(txtIPDRate.Text), Val(cmbUserRole.SelectedValue), _
                              IIf(chkDrReq.Checked, 1, 0), IIf(chkNotInUse.Checked, 1, 0), Date.Now.ToString("yyyy-MM-dd HH:mm"), lUserId, Val(ID), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        ' On failure the form stays open with the entries intact, so the user can retry.
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Exit Sub
        Else
            MsgBox("User Record Saved ", MsgBoxStyle.Information)
            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' All three fields are checked before returning, so one message lists every blank field. It
    ''' returns True only when none is empty after trimming. The rates are not checked for being
    ''' numeric.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim sCompMsg As String
        Validata = True

        sCompMsg = "Please resolve following errors" & vbCrLf
        If (Len(Trim(txtOPRate.Text)) = 0) Then
            Validata = False
            sCompMsg = sCompMsg & " OPD Rate Can't be blank" & vbCrLf
        End If
        If (Len(Trim(txtIPDRate.Text)) = 0) Then
            Validata = False
            sCompMsg = sCompMsg & " IPD Rate Can't be blank" & vbCrLf
        End If
        If (Len(Trim(txtUserName.Text)) = 0) Then
            Validata = False
            sCompMsg = sCompMsg & " Service Name Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(sCompMsg)
        End If
    End Function


    ''' <summary>
    ''' This has no Handles clause, so it is not wired to the button. cmdClose_Click1 handles the
    ''' close button.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txtUserName_LostFocus(sender As Object, e As System.EventArgs) Handles txtUserName.LostFocus


    End Sub

    Private Sub txtEmpName_LostFocus(sender As Object, e As System.EventArgs) Handles txtOPRate.LostFocus
        ' The OPD rate text is converted to proper case when the box loses focus.
        txtOPRate.Text = StrConv(txtOPRate.Text, vbProperCase)
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub cmdClose_Click1(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtEmpName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOPRate.TextChanged

    End Sub

    Private Sub txtUserName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtUserName.TextChanged

    End Sub
End Class
