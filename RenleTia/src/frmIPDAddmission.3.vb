' Admits a patient as an in-patient. SaveIPD writes the admission header and its first room charge
' inside one MySQL transaction on the shared connection, and first creates a patient record when
' none has been picked. frmMode sets the path: mode 1 draws fresh ids and links any open advance
' registration, while mode 2 deletes the header and room rows for lIPDID and writes them again.
' The load handler picks the mode and pre-fills the form. The mobile, room and patient search
' handlers fill lPatientId, lRoomTypeId and lRoomId through modal search dialogs before a save.
Imports MySql.Data.MySqlClient

Partial Public Class frmIPDAddmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key of the admission. In mode 2 it must be set before the form loads; in mode 1 SaveIPD
    ''' draws it from GetNextId.
    ''' </summary>
    Public lIPDID As Long
    Dim Transaction As MySqlTransaction
    Dim cmd As MySqlCommand
    ''' <summary>
    ''' A value of 2 means edit an existing admission. The load handler turns any other value into
    ''' 1, a new admission.
    ''' </summary>
    Public frmMode As Integer
    Dim StrSql As String
    ''' <summary>
    ''' Found in mode 1 as an open advance registration for the patient, then written to the
    ''' header's AdvRegID.
    ''' </summary>
    Dim lAdvRegId As Long
    Dim lOPDID As Long
    Dim lRoomTypeId As Long
    ''' <summary>
    ''' Set by the room-number search. It is stored as ROOMID, used again as SERVICEID and BEDID of
    ''' the room charge, and used to look up the rate.
    ''' </summary>
    Dim lRoomId As Long
    ''' <summary>
    ''' Above 0, the load handler pre-fills from this registration, the mobile lookup is skipped and
    ''' the resize handler docks the form.
    ''' </summary>
    Public lRegID As Long

    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents dtpkDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents dtpkRegTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpkRegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    Private Sub SaveIPD()
        Dim lRate As Double
        Dim lNewPatientNo As Long
        ' GetNextId commits its own update and closes the connection, so the ids are drawn
        ' before the transaction begins.
        If frmMode = 1 Then
            lIPDID = objFun.GetNextId("KeyIdValue")
            ' A patient number is drawn only when no existing patient has been chosen on the form.
            If lPatientId = 0 Then lNewPatientNo = objFun.GetNextId("EmpID")
        End If
        ' Every command below uses this one connection and transaction, so the header and room row
        ' commit together.
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Transaction = adocn.BeginTransaction
        cmd = New MySqlCommand
        cmd.Connection = adocn
        cmd.Transaction = Transaction

        If frmMode = 1 Then
            If lPatientId = 0 Then
                ' The new patient id is CompanyCode followed by the patient number padded to four
                ' characters by objFun.Pad.
                lPatientId = CompanyCode & Trim(objFun.Pad(lNewPatientNo, 4, "L", "0"))

                ' The patient row is created before the header insert, which stores lPatientId as
                ' PATIENTID. Sex is cut to its first character, so "Male" is saved as "M".
                AddNewPatientID(lPatientId, tcPreFix.Text, txtFirstName.Text, txtLastName.Text, _
                     txtFirstName.Text & " " & txtLastName.Text, Val(txtAgeY.Text), Val(txtAgeM.Text), Val(txtAgeD.Text), Mid(cmbSex.Text, 1, 1), _
                    Trim(txtAdd.Text), "", Trim(txtCity.Text), 0, "", "-", txtMobile.Text, Trim(txtOcuupation.Text), cmbGradian.Text, _
                    Trim(txtGName.Text), "-", "_", "-", dtpkDob.Value, Val(cmbState.SelectedValue), Val(cmbDistrict.SelectedValue), 0)
            End If

            ' A positive lIPDNoManual means the IPD number is typed into txtRegNo. Otherwise the
            ' next number is taken within this branch and financial year.
            If lIPDNoManual > 0 Then
                lIPDNo = Val(txtRegNo.Text)
            Else
                lIPDNo = objFun.GetNextIdbyTable("IPDNo", "IPDHeader", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            End If

            ' Looks for an advance registration of this patient that is not cancelled (a null
            ' ADVCANCEL counts as not cancelled) and not yet tied to an admission (IPDID=0). A
            ' match is claimed by writing the new IPDID into it.
            lAdvRegId = Val(objFun.FindFieldbyQuery("Select AdvRegID  From IPDAdvReg Where ifnull(ADVCANCEL,0)<>1 AND PATIENTID=" & lPatientId & " AND IPDID=0"))

            If lAdvRegId > 0 Then
                StrSql = "Update IPDAdvReg Set IPDID=" & Val(lIPDID) & " Where AdvRegID=" & Val(lAdvRegId) & " And Branchid=" & Boid
                cmd.CommandText = StrSql
                cmd.ExecuteNonQuery()
            End If

        Else
            ' In edit mode the rows are replaced, not updated. The header and room rows are
            ' deleted inside the transaction and inserted again below with the current form values
            ' and the existing lIPDNo.
            StrSql = "delete from IPDHeader Where Branchid=" & Boid & " And IPDID=" & lIPDID
            cmd.CommandText = StrSql
            cmd.ExecuteNonQuery()

            StrSql = ""

            StrSql = "delete from IPDROOMDETAIL Where Branchid=" & Boid & " And IPDID=" & lIPDID
            cmd.CommandText = StrSql
            cmd.ExecuteNonQuery()

            StrSql = ""

        End If

        ' DISCHARGEFLAG 'N' and Discharged 0 mark the admission as open. IPDDATE and ADMISSIONDATE
        ' both come from dtpkRegDate, EDATE is today, and IPDTIME is the 24-hour hours and minutes
        ' of dtpkRegTime.
        StrSql = " Insert into IPDHEADER (IPDID,IPDNO,IPDDATE,"
        StrSql = StrSql & " ADMISSIoNDATE, PATIENTID, AGEYRS, "
        StrSql = StrSql & " PATIENTAGEMONTHS, PATIENTAGEDAYS,OPDID,"
        StrSql = StrSql & " REFDRID, PANELID, DRINCHARGEID, "
        StrSql = StrSql & " BRANCHID, CompanyID, userId, "
        StrSql = StrSql & " EDATE, SURGIONID, IPDTYPE, "
        StrSql = StrSql & " DEPTID,ROOMID,INSURANCEID,"
        StrSql = StrSql & " REFEREDTYPEID,OLDIPDNO,AdvRegID,"
        StrSql = StrSql & " Discharged,DISCHARGEFLAG,IPDTIME,cfyid "
        StrSql = StrSql & "    )"
        StrSql = StrSql & "  values ("
        ' SaveIPD declares no local StrSql, so Me.StrSql and StrSql are the same form field and
        ' the mixed assignments build one string.
        Me.StrSql = StrSql & " '" & Val(lIPDID) & "'," & lIPDNo & ",'" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "',"
        StrSql = StrSql & " '" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "'," & Val(lPatientId) & "," & Val(txtAgeY.Text) & ","
        Me.StrSql = StrSql & " " & Val(txtAgeM.Text) & ", " & Val(txtAgeD.Text) & "," & Val(lOPDID) & ","
        Me.StrSql = StrSql & " " & Val(tcReferedBy.SelectedValue) & "," & Val(tcPanel.SelectedValue) & "," & Val(tcDr.SelectedValue) & ","
        Me.StrSql = StrSql & " '" & Boid & "','" & CompanyID & "'," & lUserId & ","
        Me.StrSql = StrSql & " '" & Format(Now.Date, DateFormatMySqlSave) & "'," & Val(tcSurgion.SelectedValue) & "," & Val(tcIPDType.SelectedValue) & ", "
        Me.StrSql = StrSql & " " & Val(tcDept.SelectedValue) & "," & Val(lRoomId) & "," & Val(tcInsurance.SelectedValue) & ","
        ' OLDIPDNO is "IPD" followed by the IPD number padded to five characters, the same text
        ' shown in the closing message.
        Me.StrSql = StrSql & " " & Val(tcReferedType.SelectedValue) & ",'IPD" & Trim(objFun.Pad(lIPDNo, 5, "L", "0")) & "'," & (lAdvRegId) & ","
        Me.StrSql = StrSql & " 0,'N','" & Format(dtpkRegTime.Value, "HH:mm") & "'," & lFyId & " )"

        cmd.CommandText = StrSql
        cmd.ExecuteNonQuery()

        lRate = Val(objFun.FindField("RoomMaster", "RoomRate", "RoomID", Val(lRoomId)))
        ' One room charge row, quantity 1, with no discount. Rate, Amount, ORGIONALRATE and NETAMT
        ' all equal the room rate, so a rate of 1500 gives 1500 in each. The consultant is the
        ' doctor in charge.
        StrSql = " Insert INTO IPDROOMDETAIL(IPDID,IPDDate,BRANCHID," '1
        StrSql = StrSql & " CompanyID, userId, EDATE, " '2
        StrSql = StrSql & " SERVICEID, QUANTITY,Rate," '3
        StrSql = StrSql & " Amount, ORGIONALRATE, DISCPER, " '4
        StrSql = StrSql & " DISCAMT,NETAMT,CONSULTANTID," '5
        StrSql = StrSql & " SERVICETIME,BEDID" '6
        StrSql = StrSql & " )"
        Me.StrSql = StrSql & " Values(" & lIPDID & ",'" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "'," & Boid & ","
        Me.StrSql = StrSql & "" & CompanyID & "," & lUserId & ",        '" & Format(Now.Date, DateFormatMySqlSave) & "',"
        Me.StrSql = StrSql & "" & Val(lRoomId) & ",1," & lRate & ","
        Me.StrSql = StrSql & "" & lRate & "," & lRate & ",0,"
        Me.StrSql = StrSql & " 0," & lRate & "," & Val(tcDr.SelectedValue) & ",'" & Format(dtpkRegTime.Value, "HH:mm") & "',"
        StrSql = StrSql & " " & Val(lRoomId) & ")"
        cmd.CommandText = StrSql
        cmd.ExecuteNonQuery()

        ' The SMS and the message below run only after this commit has been reached.
        Transaction.Commit()

        ' The SMS is sent only for new admissions.
        If frmMode = 1 Then
            StrSql = "Welcome to " & lCompShortName & " Your have been Admitted to our Hospital with IPD No.: " & lIPDNo
            objFun.SendSMS(txtMobile.Text, StrSql)
        End If

        ' lIPDNo stays set after the form closes, so the message box still shows the generated
        ' number.
        Me.Close()

        MsgBox("IPD Number IPD" & Trim(objFun.Pad(lIPDNo, 5, "L", "0")) & "  Generated")

    End Sub
    ''' <summary>
    ''' Runs only when the form was not opened from a registration, lSearch is on (new mode) and
    ''' exactly 10 characters were entered. If any patient in this branch has that mobile number,
    ''' the matching records are shown.
    ''' </summary>
    Private Sub txtMobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMobile.LostFocus
        Dim StrSql As String
        If lRegID > 0 Then Exit Sub

        If lSearch = True And Len(txtMobile.Text) = 10 Then

            ' The mobile number is compared as a number through Val.
            StrSql = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            If objFun.GetTableRecordCountByQuery(StrSql) > 0 Then
                ShowPatientData()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lists every patient in this branch with the typed mobile number in a picker, and the chosen
    ''' id replaces lPatientId. A patient with a Registration row is loaded through that
    ''' registration; otherwise only the patient details are loaded. If the picker returns 0,
    ''' lPatientId becomes 0 and SaveIPD would create a new patient.
    ''' </summary>
    Private Sub ShowPatientData()
        Dim StrSql As String
        Dim frm As frmPatientMatchingRecords
        Dim lFoundRegId As Long


        StrSql = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,Mobileno,"
        StrSql = StrSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        StrSql = StrSql & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1,  "
        StrSql = StrSql & " CITYNAME, P.dob, P.PATIENTEMAIL"
        StrSql = StrSql & " FROM PatientMaster P "
        StrSql = StrSql & " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid
        StrSql = StrSql & " "
        frm = New frmPatientMatchingRecords
        frm.lStrSql = StrSql
        frm.ShowDialog()
        lPatientId = frm.lRegId
        frm.Dispose()

        If lPatientId > 0 Then
            lFoundRegId = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientId))
            If lFoundRegId > 0 Then
                ShowRegistration(0, lPatientId)
            Else
                ShowPatientInfoOnly(lPatientId)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Combos are filled before any record is shown, so the loaders have lists to select into.
    ''' </summary>
    Private Sub frmIPDAddmission_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        populatecombo()
        bDefaultPayMode = True
        If frmMode = 2 Then
            ShowIPDAdmission(lIPDID)
        Else
            ' Any mode other than 2 becomes a new admission. lSearch turns on the mobile-number
            ' lookup only in this mode.
            frmMode = 1
            If lRegID > 0 Then ShowRegistration(lRegID, 0)
            lSearch = True
        End If

    End Sub
    ''' <summary>
    ''' With lRegID set, the form fills the main window's area right of Panel1 and below the header;
    ''' otherwise only its height is fitted. GroupBox3 is then kept 20 wide narrower and fitted to
    ''' the space left below the header label and Panel4, less 80.
    ''' </summary>
    Private Sub frmIPDAddmission_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If lRegID > 0 Then
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
            Me.Width = frmMain.Width - frmMain.Panel1.Width
            Me.Left = frmMain.Panel1.Width
            Me.Top = frmMain.PanelHeader.Height
        Else
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        End If
        GroupBox3.Width = Me.Width - 20
        Panel1.Width = Me.Width
        GroupBox3.Height = Me.Height - lblHdr.Height - Panel4.Height - 80
    End Sub
    ''' <summary>
    ''' Any key release opens the search dialog with tag "RN", seeded with the typed text. The
    ''' result is read from the shared lSingleSearchId and lSingleSearchName. Because of On Error
    ''' Resume Next, an error does not stop the copy of whatever those values hold.
    ''' </summary>
    Private Sub txtRoomNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRoomNo.KeyUp
        Dim frm As frmSearchSingleItem

        On Error Resume Next

        frm = New frmSearchSingleItem
        frm.lTag = "RN"
        frm.lStartChar = Trim(txtRoomNo.Text)

        frm.txtName.Focus()

        frm.ShowDialog()
        frm.Dispose()
        lRoomId = lSingleSearchId
        txtRoomNo.Text = lSingleSearchName
        Button1.Focus()
    End Sub
    Private Sub txtRoomNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoomNo.TextChanged

    End Sub

    ''' <summary>
    ''' Works like the room-number search but with tag "RT", then moves focus to the room number as
    ''' the next field.
    ''' </summary>
    Private Sub txtRoomType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRoomType.KeyUp
        Dim frm As frmSearchSingleItem

        On Error Resume Next

        frm = New frmSearchSingleItem
        frm.lTag = "RT"
        frm.lStartChar = Trim(txtRoomType.Text)
        frm.txtName.Focus()

        frm.ShowDialog()
        frm.Dispose()
        lRoomTypeId = lSingleSearchId
        txtRoomType.Text = lSingleSearchName
        txtRoomNo.Focus()
    End Sub
    Private Sub txtRoomType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRoomType.TextChanged

    End Sub
    Private Sub txtMobile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged

    End Sub

    ''' <summary>
    ''' Patient search with tag "SP". The chosen id replaces the typed text, that patient's details
    ''' are loaded, and focus moves to the IPD type.
    ''' </summary>
    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        Dim frm As frmSearchSingleItem

        On Error Resume Next

        frm = New frmSearchSingleItem
        frm.lTag = "SP"
        frm.lStartChar = Trim(txtSearch.Text)
        frm.txtName.Focus()

        frm.ShowDialog()
        frm.Dispose()
        txtSearch.Text = lSingleSearchId

        ShowPatientInfoOnly(lSingleSearchId)
        tcIPDType.Focus()
    End Sub
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub
End Class
