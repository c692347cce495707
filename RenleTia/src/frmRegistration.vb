' Windows form for entering and reloading outpatient registrations against a MySQL database, with
' module-level fields holding the loaded patient, registration and payment identifiers shared
' between its methods. ShowRegistration reads one registration joined to its patient, consultant,
' panel and OPD type, fills the controls and switches REGTag to "O". validdata then checks the
' entries according to REGTag: only the OPD type for "O", the full patient details for "N".
' Choosing a department and leaving that combo rebuilds the doctor list through PopulateDr, so a
' department must be set before a doctor can be picked.
Imports dratevex
Imports MySql.Data.MySqlClient
Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by ShowRegistration from the loaded row and read by validdata, where any value above
    ''' zero triggers the open-admission check.
    ''' </summary>
    Public lPatientId As Long
    ''' <summary>
    ''' Registration number and serial taken from the loaded row; RegSrNo is also shown in txtRegNo.
    ''' </summary>
    Dim lRegNo As Long
    Dim lRegSrNo As String
    ''' <summary>
    ''' Selects the validation branch in validdata: "O" checks only the OPD type, "N" checks every
    ''' patient field; any other value skips both and leaves only the admission and payment checks.
    ''' </summary>
    Public REGTag As String
    ''' <summary>
    ''' Payment identifiers copied from the loaded registration row.
    ''' </summary>
    Dim lPaymentID As Long
    Dim lPaymentNo As Long
    ''' <summary>
    ''' Set to True, together with lCardIsNew = "N" and lSearch = False, whenever ShowRegistration
    ''' finds a row.
    ''' </summary>
    Dim bOPNoExist As Boolean
    ''' <summary>
    ''' Cleared by validdata on every "N" validation.
    ''' </summary>
    Dim bDefaultPayMode As Boolean
    Dim lCardIsNew As String
    Dim lSearch As Boolean
    ''' <summary>
    ''' Supplies the visit type that ShowRegistration selects in tcVisitType, instead of the row's
    ''' own VISITTYPEID.
    ''' </summary>
    Dim lRevisitId As Integer
    ''' <summary>
    ''' State and district identifiers kept from the loaded patient row; they are held here rather
    ''' than shown in a control.
    ''' </summary>
    Dim lStateId As Long
    Dim lDistrictID As Long
    Dim Transaction As MySqlTransaction
    Dim cmd As MySqlCommand
    Public frmMode As Integer
    Private lPaymentSrNo As String
    Dim lNewERAFormat As Integer

    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeY As System.Windows.Forms.TextBox
    Friend WithEvents txtOcuupation As System.Windows.Forms.TextBox
    Friend WithEvents txtGName As System.Windows.Forms.TextBox
    Friend WithEvents cmbGradian As System.Windows.Forms.ComboBox
    Friend WithEvents txtAgeD As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeM As System.Windows.Forms.TextBox
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents tcVisitType As System.Windows.Forms.ComboBox
    Friend WithEvents tcReferedBy As System.Windows.Forms.ComboBox
    Friend WithEvents tcDr As System.Windows.Forms.ComboBox
    Friend WithEvents tcDept As System.Windows.Forms.ComboBox
    Friend WithEvents tcPanel As System.Windows.Forms.ComboBox
    Friend WithEvents txtConsultationFee As System.Windows.Forms.TextBox
    Friend WithEvents tcOpdType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBal As System.Windows.Forms.TextBox
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAadharNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents PanelPyt As System.Windows.Forms.Panel
    Friend WithEvents txtPytPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtBillAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents tcPreFix As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Sending F4 while the combo has focus opens its drop-down list, so the choices appear as soon
    ''' as the user tabs in; the other combos do the same.
    ''' </summary>
    Private Sub tcPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPanel.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    Private Sub tcPanel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPanel.SelectedIndexChanged

    End Sub

    Private Sub tcOpdType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcOpdType.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' F7 opens the payment panel pre-filled from the consultation fee; Enter is turned into
    ''' whatever key string objFun.KeyPressed returns for the active control.
    ''' </summary>
    Private Sub frmRegistration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 Then
            PanelPyt.Visible = True
            txtBillAmt.Text = txtConsultationFee.Text
            ' Val keeps only the leading number, e.g. a fee of "250.50" gives a paid amount of
            ' 250.5, and a blank fee gives 0.
            txtPytPaidAmt.Text = Val(txtBillAmt.Text)
        ElseIf e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub tcOpdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcOpdType.SelectedIndexChanged

    End Sub

    Private Sub tcDept_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Typing in the department combo is passed to objFun's auto-complete handler; its Leave
    ''' counterpart runs before LostFocus below.
    ''' </summary>
    Private Sub tcDept_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tcDept.KeyUp
        objFun.AutoCompleteCombo_KeyUp(tcDept, e)
    End Sub
    Private Sub tcDept_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.Leave
        objFun.AutoCompleteCombo_Leave(tcDept)
    End Sub

    Private Sub tcDept_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.LostFocus

        ' Every time focus leaves the department combo the doctor list is rebuilt for the selected
        ' department, which also blanks any doctor already chosen.
        PopulateDr(tcDept.SelectedValue)
    End Sub

    Private Sub tcDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDept.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills tcDr with the consultants of one department in the current branch Boid, sorted by
    ''' name, keyed by ConsultantId.
    ''' </summary>
    Private Sub PopulateDr(ByVal pSplID As Object)
        Dim sCombo As String
        sCombo = " Select ConsultantId,ConsultantName,c.deptid,DeptName From ConsultantMaster c,departmentmaster D "
        ' Consultants are kept when notinuse is 0 or NULL, so only rows explicitly flagged as out
        ' of use are dropped.
        sCombo = sCombo & "  Where c.deptid=d.deptid and c.branchid=d.branchid and c.Branchid=" & Boid & " and (c.notinuse=0 OR c.notinuse IS NULL) "
        ' Val turns the department id into a number; an empty or non-numeric value becomes 0 and
        ' filters on deptid 0.
        sCombo = sCombo & "  And c.deptid=" & Val(pSplID)
        sCombo = sCombo & "  Order by  ConsultantName"
        objFun.FillCombo(sCombo, tcDr, "ConsultantName", "ConsultantId")
        ' Clearing the text after the refill keeps a name from the previous department from
        ' showing.
        tcDr.Text = ""
    End Sub

    Private Sub tcDr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDr.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Runs every applicable check without stopping at the first failure, numbering each message,
    ''' and returns False if any failed.
    ''' </summary>
    Private Function validdata() As Boolean
        Dim sMsg As String
        Dim iCount As Integer
        Dim dAmt As Double = 0
        Dim RecordExist As Integer
        Dim sSql As String
        ' The message starts with two line breaks before the numbered items.
        sMsg += vbCrLf
        iCount = 0
        sMsg += vbCrLf
        validdata = True
        Dim lMsg As String
        ' A patient whose IPDHEADER row still has DISCHARGEFLAG 'N' is refused, whichever REGTag
        ' is set.
        If lPatientId > 0 Then
            sSql = "SELECT patientid FROM IPDHEADER WHERE PATIENTID=" & lPatientId & " AND DISCHARGEFLAG='N'"
            RecordExist = Val(objFun.GetTableRecordCountByQuery(sSql))
            If RecordExist > 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".This Patient is already Admitted " & vbCrLf & "So Can't generate OPD Registration" & vbCrLf

            End If
        End If
        If REGTag = "O" Then
            ' Fails if either the bound value is 0 or the visible text is blank; Or evaluates both
            ' sides, so text typed without a matching item still fails on the value.
            If Val(tcOpdType.SelectedValue) = 0 Or Len(Trim(tcOpdType.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Opd Type Not Specified. " & vbCrLf
            End If
        ElseIf REGTag = "N" Then
            ' objFun.CheckValidMobile returns an empty string for an acceptable number; any other
            ' text becomes the error line.
            lMsg = objFun.CheckValidMobile(txtMobile.Text)

            If Len(lMsg) > 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & "." & lMsg & vbCrLf
            End If

            ' Length alone decides: a blank box passes, 12 characters pass, while 11 or 13 fail.
            If Len(txtAadharNo.Text) > 0 And Len(txtAadharNo.Text) <> 12 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Invalid Aadhaar Number. " & vbCrLf
            End If

            ' The consultant, referrer, panel and prefix checks all follow the same value-and-text
            ' rule as the OPD type check.
            If Val(tcDr.SelectedValue) = 0 Or Len(Trim(tcDr.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Consultant Incharge Name Not Specified. " & vbCrLf
            End If
            If Val(tcReferedBy.SelectedValue) = 0 Or Len(Trim(tcReferedBy.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Refered by Not Specified. " & vbCrLf
            End If
            If Val(tcPanel.SelectedValue) = 0 Or Len(Trim(tcPanel.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Panel Name Not Specified. " & vbCrLf
            End If
            If Val(tcPreFix.SelectedValue) = 0 Or Len(Trim(tcPreFix.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Patient Prefix Type Not Specified. " & vbCrLf
            End If
            If Len(Trim(cmbGradian.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Gardian Prefix Not Specified. " & vbCrLf
            End If
            If Len(Trim(cmbSex.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Patient Sex  Not Specified. " & vbCrLf
            End If
            If Len(Trim(txtFirstName.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Patient Name Not Specified. " & vbCrLf
            End If
            If Len(Trim(txtGName.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Gardian Not Specified. " & vbCrLf
            End If
            If Len(Trim(txtAdd.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Address Not Specified. " & vbCrLf
            End If
            ' Age fails only when years, months and days are all blank; for example months "6"
            ' alone passes.
            If Len(Trim(txtAgeY.Text)) = 0 And Len(Trim(txtAgeM.Text)) = 0 And Len(Trim(txtAgeD.Text)) = 0 Then
                validdata = False
                iCount = iCount + 1
                sMsg += iCount & ".Age Not Specified. " & vbCrLf
            End If
            bDefaultPayMode = False
        End If
        ' Applied to both tags: a fee of 200 with 150 paid fails, while two blank boxes give 0 = 0
        ' and pass.
        If Val(txtConsultationFee.Text) <> Val(txtPaid.Text) Then
            validdata = False
            iCount = iCount + 1
            sMsg += iCount & ".Process stoped for changing the Payment. " & vbCrLf
        End If
        ' All collected errors are shown together in one box; the caller receives False.
        If validdata = False Then
            MsgBox(sMsg, MsgBoxStyle.Information, "Errors Generated While Saving : ")
        End If
    End Function


    ''' <summary>
    ''' Loads one registration into the form: pRegID &gt; 0 picks that RegID, otherwise pPatientID
    ''' &gt; 0 picks the patient's highest RegId.
    ''' </summary>
    Private Sub ShowRegistration(ByVal pRegID As Long, ByVal pPatientID As String)
        ' Any runtime error in the query or the assignments jumps to Err and shows its
        ' description; controls filled before the error keep their new values.
        On Error GoTo Err
        Dim tb As DataTable
        Dim lStr As String
        lStr = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        lStr = lStr & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        lStr = lStr & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        lStr = lStr & " ADDRESS2, PHONE1,"
        lStr = lStr & " PHONE2,MOBILENO,P.RELIGIONID,"
        lStr = lStr & " P.COUNTRYID,OCCUPATION, "
        lStr = lStr & " CITYNAME,P.dob,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        lStr = lStr & " CONSULTANTNAME,VISITTYPEID,REGAMOUNT,"
        lStr = lStr & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,R.PANELID,PANELNAME,R.deptid ,"
        lStr = lStr & " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID ,PaymentNo "
        lStr = lStr & " from PatientMaster P,Registration R ,"
        lStr = lStr & " ConsultantMaster C,PanelMaster N,OPDTYPE O "
        lStr = lStr & " Where R.Patientid=P.PatientID "
        ' With both arguments 0 no registration filter is added, so every registration of the
        ' branch is returned and the first row, the highest RegNo, is loaded.
        If Val(pRegID) > 0 Then
            lStr = lStr & "  And R.RegID=" & Val(pRegID) & " "
        ElseIf Val(pPatientID) > 0 Then
            lStr = lStr & "  And RegID=(Select Max(RegId) from Registration Where PatientID=" & Val(pPatientID) & ")"
        End If
        lStr = lStr & " and r.Branchid=" & Boid & " "
        ' Panel, consultant and OPD type are inner joins matched within the same branch, so a
        ' registration without a matching row in any of them returns nothing.
        lStr = lStr & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        lStr = lStr & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        lStr = lStr & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        lStr = lStr & " Order by RegNo desc"
        tb = objFun.GetDataTable(lStr)
        With tb
            ' With no row the form and all fields stay exactly as they were, and no message is
            ' given.
            If .Rows.Count > 0 Then
                lCardIsNew = "N"
                bOPNoExist = True
                ' From here the form treats the entry as an existing registration, so validdata
                ' checks only the OPD type.
                REGTag = "O"
                lSearch = False
                lPatientId = objFun.CheckNullSetValue(.Rows(0)("PatientID"), "N")
                lPaymentID = objFun.CheckNullSetValue(.Rows(0)("PaymentID"), "N")
                lPaymentNo = objFun.CheckNullSetValue(.Rows(0)("PaymentNo"), "N")
                lRegNo = objFun.CheckNullSetValue(.Rows(0)("RegNo"), "N")
                lRegSrNo = objFun.CheckNullSetValue(.Rows(0)("RegSrNo"), "N")
                txtMobile.Text = objFun.CheckNullSetValue(.Rows(0)("MobileNo"), "N")
                txtRegNo.Text = objFun.CheckNullSetValue(.Rows(0)("RegSrNo"), "S")
                tcPreFix.Text = objFun.CheckNullSetValue(.Rows(0)("PREFIX"), "S")
                ' When FirstName is NULL the whole PatientName goes into the first-name box and
                ' the last-name box is emptied.
                If IsDBNull(.Rows(0)("FirstName")) Then
                    txtFirstName.Text = objFun.CheckNullSetValue(.Rows(0)("PatientName"), "S")
                    txtLastName.Text = ""
                Else
                    txtFirstName.Text = objFun.CheckNullSetValue(.Rows(0)("FirstName"), "S")
                    txtLastName.Text = objFun.CheckNullSetValue(.Rows(0)("LastName"), "S")
                End If
                txtAgeY.Text = objFun.CheckNullSetValue(.Rows(0)("AGEYRS"), "N")
                txtAgeM.Text = objFun.CheckNullSetValue(.Rows(0)("PATIENTAGEMONTHS"), "N")
                txtAgeD.Text = objFun.CheckNullSetValue(.Rows(0)("PATIENTAGEDAYS"), "N")
                cmbSex.Text = objFun.CheckNullSetValue(.Rows(0)("Sex"), "S")
                cmbGradian.Text = objFun.CheckNullSetValue(.Rows(0)("GPREGIX"), "S")
                txtGName.Text = objFun.CheckNullSetValue(.Rows(0)("GARDIANNAME"), "S")
                lStateId = objFun.CheckNullSetValue(.Rows(0)("StateID"), "N")
                lDistrictID = objFun.CheckNullSetValue(.Rows(0)("DistrictID"), "N")
                txtCity.Text = objFun.CheckNullSetValue(.Rows(0)("CityName"), "S")
                txtEmail.Text = objFun.CheckNullSetValue(.Rows(0)("PATIENTEMAIL"), "S")
                txtAdd.Text = objFun.CheckNullSetValue(.Rows(0)("address1"), "S")
                ' The doctor list is refilled for the loaded department before drInchargeID is
                ' selected among tcDr's items.
                tcDept.SelectedValue = objFun.CheckNullSetValue(.Rows(0)("DeptID"), "N")
                PopulateDr(objFun.CheckNullSetValue(.Rows(0)("DeptID"), "N"))
                tcDr.SelectedValue = objFun.CheckNullSetValue(.Rows(0)("drInchargeID"), "N")
                tcReferedBy.SelectedValue = objFun.CheckNullSetValue(.Rows(0)("RefDrID"), "N")
                ' The visit type comes from lRevisitId as it stands when this runs.
                tcVisitType.SelectedValue = CStr(lRevisitId)
                tcOpdType.SelectedValue = objFun.CheckNullSetValue(.Rows(0)("OPDTypeID"), "N")
                tcPanel.SelectedValue = objFun.CheckNullSetValue(.Rows(0)("PanelID"), "N")
                ' Fee and paid amount are loaded as stored, so validdata's equality check passes
                ' only if they match in the database.
                txtConsultationFee.Text = objFun.CheckNullSetValue(.Rows(0)("RegAmount"), "S")
                txtPaid.Text = objFun.CheckNullSetValue(.Rows(0)("RegPaidAmt"), "S")
                ' The balance is always shown as 0.00 on load, whatever the two amounts are.
                txtBal.Text = "0.00"
                GoTo Qw
            End If
        End With
Qw:
        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
Err:
        MsgBox(Err.Description)
    End Sub

    Private Sub tcDr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDr.Leave
        objFun.AutoCompleteCombo_Leave(tcDr)
    End Sub

    ''' <summary>
    ''' Despite its name this handles key-up on the doctor combo, feeding objFun's auto-complete as
    ''' the department combo does.
    ''' </summary>
    Private Sub cboName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tcDr.KeyUp
        Call objFun.AutoCompleteCombo_KeyUp(tcDr, e)
    End Sub

    Private Sub tcReferedBy_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tcReferedBy.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    Private Sub tcVisitType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcVisitType.GotFocus
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    Private Sub tcVisitType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcVisitType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The last name is passed to objFun.SetCase each time focus leaves the box; occupation, city,
    ''' guardian name and address are handled the same way.
    ''' </summary>
    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        objFun.SetCase(txtLastName)
    End Sub

    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged

    End Sub

    Private Sub txtOcuupation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOcuupation.LostFocus
        objFun.SetCase(txtOcuupation)
    End Sub

    Private Sub txtOcuupation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOcuupation.TextChanged

    End Sub

    Private Sub txtCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.LostFocus
        objFun.SetCase(txtCity)
    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged

    End Sub

    Private Sub txtGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGName.LostFocus
        objFun.SetCase(txtGName)
    End Sub

    Private Sub txtGName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGName.TextChanged

    End Sub

    Private Sub txtAdd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.LostFocus
        objFun.SetCase(txtAdd)
    End Sub

    Private Sub txtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdd.TextChanged

    End Sub

End Class
