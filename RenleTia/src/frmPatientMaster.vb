''' <summary>
''' Windows form that adds or edits one patient row in PatientMaster, limited to the branch in Boid.
''' The caller sets frmId and ID before showing it: on load the sex, guardian, state, prefix and
''' religion lists are filled first, and when frmId is 2 ShowRecord copies the stored row into the
''' controls. Save runs Validata, then either builds a new code and passes the form values to
''' AddNewPatientID when frmId is 1, or otherwise builds one UPDATE string through SqlText and runs
''' it with SaveStrSqlFun. The district list depends on the chosen state and is rebuilt by
''' PoplateDistrict both while loading and when the state box loses focus.
''' </summary>
Public Class frmPatientMaster
    ''' <summary>
    ''' Shared SQL buffer for ShowRecord and cmdSave_Click; populatecombo and PoplateDistrict
    ''' declare their own local StrSql, which hides this one.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Key of the patient being edited; both the SELECT in ShowRecord and the WHERE of the UPDATE
    ''' filter on it.
    ''' </summary>
    Public ID As Long
    ''' <summary>
    ''' 1 takes the insert path on save; 2 loads the existing row on form load; any value other than
    ''' 1 saves as an update.
    ''' </summary>
    Public frmId As Integer 'Inserting Value in case 1
    Public lPatientId As Long

    ''' <summary>
    ''' The query filters on the form-level ID together with Boid, so a patient from another branch
    ''' returns no row and the controls stay as they are.
    ''' </summary>
    Private Sub ShowRecord(ByVal pItemID As Long)
        ' Any runtime error jumps to L0, shows its text and leaves the controls filled only up to
        ' the failing line.
        On Error GoTo L0

        StrSql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        StrSql &= " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        StrSql &= " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        StrSql &= " ADDRESS2, PHONE1,"
        StrSql &= " PHONE2,MOBILENO,P.RELIGIONID,"
        StrSql &= " P.COUNTRYID,OCCUPATION,DOB, "
        StrSql &= " CITYNAME ,UID ,"

        StrSql &= " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME  ,"
        StrSql &= " P.FIRSTNAME,P.LASTNAME"
        StrSql &= " from PatientMaster P"
        StrSql = StrSql & " Where PatientId=" & ID
        StrSql = StrSql & "  AND Branchid=" & Val(Boid)
        Dim mData As DataTable
        mData = objFun.GetDataTable(StrSql)

        If mData.Rows.Count > 0 Then
            txtPName.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PATIENTNAME"), "S")
            tcPreFix.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PREFIX").ToString, "S")
            txtFirstName.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("FIRSTNAME").ToString, "S")
            txtLastName.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("LASTNAME").ToString, "S")
            cmbGradian.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("GPREGIX").ToString, "S")
            ' Sex is stored as one letter: M shows as Male, F as FeMale, and any other value,
            ' including blank, as Other.
            If objFun.CheckNullSetValue(mData.Rows(0).Item("Sex").ToString, "S") = "M" Then
                cmbSex.Text = "Male"
            ElseIf objFun.CheckNullSetValue(mData.Rows(0).Item("Sex").ToString, "S") = "F" Then
                cmbSex.Text = "FeMale"
            Else
                cmbSex.Text = "Other"
            End If
            txtGName.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("GARDIANNAME").ToString, "S")
            txtAgeY.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("AGEYRS").ToString, "N")
            txtAgeM.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PATIENTAGEMONTHS").ToString, "N")
            txtAgeD.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PATIENTAGEDAYS").ToString, "N")
            txtMobile.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("MOBILENO").ToString, "N")
            ' A patient without an Aadhaar number has UID 0: the box stays blank, as validation requires.
            If Val(mData.Rows(0).Item("UID").ToString) > 0 Then txtAadharNo.Text = mData.Rows(0).Item("UID").ToString
            ' Setting SelectedValue works only because populatecombo has already filled these
            ' lists during Load.
            tcReligion.SelectedValue = objFun.CheckNullSetValue(mData.Rows(0).Item("RELIGIONID").ToString, "N")
            cmbState.SelectedValue = objFun.CheckNullSetValue(mData.Rows(0).Item("StateID").ToString, "N")
            ' The district list must be rebuilt for this state before its SelectedValue is set,
            ' otherwise the stored DistrictID would find no matching item.
            PoplateDistrict(Val(cmbState.SelectedValue))
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(mData.Rows(0).Item("DistrictID").ToString, "N")
            txtCity.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("CityName").ToString, "S")
            txtAdd.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("Address1").ToString, "S")
            txtEmail.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PATIENTEMAIL").ToString, "S")
            txtUHID.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("PatientID").ToString, "N")
            txtOcuupation.Text = objFun.CheckNullSetValue(mData.Rows(0).Item("OCCUPATION").ToString, "S")
            ' A null DOB leaves the date picker at whatever value it already held.
            If Not IsDBNull(mData.Rows(0).Item("DOB")) Then
                dtpkDob.Value = CDate(mData.Rows(0).Item("DOB"))
            End If

        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs every check rather than stopping at the first failure, gathers all messages into sMsg
    ''' and shows them in a single box; returns False if any check failed.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim sMsg As String
        Dim ret As String
        Dim IsValid As Boolean
        IsValid = True
        sMsg = "Please resolve following errors" & vbCrLf

        If Len(Trim(txtFirstName.Text)) = 0 Then
            IsValid = False
            sMsg = sMsg & " First Name Can't be blank" & vbCrLf
        End If

        If Len(Trim(txtLastName.Text)) = 0 Then
            IsValid = False
            sMsg = sMsg & " Last Name Can't be blank" & vbCrLf
        End If

        ' Val of a blank or non-numeric box is 0, so age fails only when years, months and days
        ' are all zero; 0 years and 3 months passes.
        If Val(txtAgeY.Text) = 0 And Val(txtAgeM.Text) = 0 And Val(txtAgeD.Text) = 0 Then
            IsValid = False
            sMsg = sMsg & " Age Can't be blank" & vbCrLf
        End If

        If Len(txtCity.Text) = 0 Then
            IsValid = False
            sMsg = sMsg & " City Name Can't be blank" & vbCrLf
        End If

        If Len(txtAdd.Text) = 0 Then
            IsValid = False
            sMsg = sMsg & " Address Can't be blank" & vbCrLf
        End If


        ' A blank number is allowed; otherwise the untrimmed text must be exactly 12 characters,
        ' so 12 digits with a trailing space fails.
        If Len(Trim(txtAadharNo.Text)) > 0 Then
            If Not Len(txtAadharNo.Text) = 12 Then
                IsValid = False
                sMsg = sMsg & " Invalid Aadhar Number" & vbCrLf
            End If
        End If

        ' CheckValidMobile returns an empty string when the number passes and a message otherwise;
        ' that message is appended to the list.
        ret = objFun.CheckValidMobile(txtMobile.Text)
        If Len(ret) > 0 Then
            IsValid = False
            sMsg = sMsg & "." & ret & vbCrLf
        End If


        If IsValid = False Then
            MsgBox(sMsg)
        End If

        Return IsValid
    End Function

    ''' <summary>
    ''' Doubles backslashes first and then single quotes, so O'Neil becomes O''Neil and a\b becomes
    ''' a\\b before being placed inside quotes in the UPDATE text.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        Return Replace(Replace(sValue, "\", "\\"), "'", "''")
    End Function

    Private Sub cmdCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancle.Click
        Me.Close()
    End Sub

    Private Sub frmPatientMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, sends whatever key string KeyPressed returns for the focused control.
            Call SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If

    End Sub

    Private Sub frmPatientMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists must be filled before ShowRecord assigns their SelectedValue.
        populatecombo()
        If frmId = 2 Then
            frmId = 2
            ShowRecord(Val(ID))
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not Validata() Then Exit Sub
        StrSql = ""
        If frmId = 1 Then ' For New Record
            ' The next number from GetNextId is padded and appended as text to CompanyCode, and
            ' the combined string is converted back to Long when stored in lPatientId.
            lPatientId = objFun.GetNextId("EmpID")
            lPatientId = CompanyCode & Trim(objFun.Pad(lPatientId, 4, "L", "0"))
            ' Only the first letter of the sex text is kept, so MCh saves as M and FCh as F, and
            ' on reload they show as Male and FeMale.
            AddNewPatientID(lPatientId, tcPreFix.Text, txtFirstName.Text, txtLastName.Text, txtFirstName.Text & " " & txtLastName.Text, Val(txtAgeY.Text), Val(txtAgeM.Text), Val(txtAgeD.Text), Mid(cmbSex.Text, 1, 1), Trim(txtAdd.Text), "", Trim(txtCity.Text), 0, "", "-", txtMobile.Text, Trim(txtOcuupation.Text), cmbGradian.Text, Trim(txtGName.Text), "-", "_", "-", dtpkDob.Value, Val(cmbState.SelectedValue), Val(cmbDistrict.SelectedValue), Val(txtAadharNo.Text))
            ' The insert path reports success and closes without checking a result from
            ' AddNewPatientID.
            MsgBox("User Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        Else  ' For Editing
            StrSql = "  Update PatientMaster set  "
            StrSql &= "  PREFIX='" & SqlText(Trim(tcPreFix.Text)) & "', "
            StrSql &= "  firstName='" & SqlText(Trim(txtFirstName.Text)) & "',LastName='" & SqlText(Trim(txtLastName.Text)) & "',"
            StrSql &= "  PATIENTNAME='" & SqlText(Trim(txtFirstName.Text)) & " " & SqlText(Trim(txtLastName.Text)) & "', AGEYRS= " & Val(txtAgeY.Text) & " ,  "
            StrSql &= "  PATIENTAGEMONTHS= " & Val(txtAgeM.Text) & " ,  "
            StrSql &= "  PATIENTAGEDAYS= " & Val(txtAgeD.Text) & ", SEX='" & Mid(Trim(cmbSex.Text), 1, 1) & "', PATIENTEMAIL='" & SqlText(Trim(txtEmail.Text)) & "', "
            StrSql &= "  ADDRESS1='" & SqlText(Trim(txtAdd.Text)) & "', CITYNAME='" & SqlText(Trim(txtCity.Text)) & "', "
            ' PHONE1 and MOBILENO both take the mobile box.
            StrSql &= "  PHONE1='" & SqlText(Trim(txtMobile.Text)) & "', "
            StrSql &= "  MOBILENO='" & SqlText(Trim(txtMobile.Text)) & "', RELIGIONID=" & Val(tcReligion.SelectedValue) & ",  "
            StrSql &= "  OCCUPATION='" & SqlText(Trim(txtOcuupation.Text)) & "', STATEID=" & Val(cmbState.SelectedValue) & " ,DistrictID= " & Val(cmbDistrict.SelectedValue) & " , "
            StrSql &= "  GPREGIX='" & SqlText(Trim(cmbGradian.Text)) & "', "
            StrSql &= "  GARDIANNAME='" & SqlText(Trim(txtGName.Text)) & "', "
            ' A blank Aadhaar box writes UID as an empty quoted string, while ShowRecord shows the
            ' stored UID only when its value is above zero.
            StrSql &= "   dob='" & Format(dtpkDob.Value, DateFormatMySqlSave) & "',UID='" & SqlText(Trim(txtAadharNo.Text)) & "' "
            StrSql &= "  Where PatientId=" & Val(ID) & " AND BRANCHID=" & Boid & ""
            ' SaveStrSqlFun returns an empty string on success; any other text is treated as a
            ' failure and the form stays open for another try.
            StrSql = objFun.SaveStrSqlFun(StrSql)
            If Len(StrSql) > 0 Then
                MsgBox("Error in saving the record", MsgBoxStyle.Information)
            Else
                MsgBox("User Record Saved ", MsgBoxStyle.Information)
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sex and guardian items are fixed text; the state list is not filtered by branch, while
    ''' prefix and religion are limited to Boid.
    ''' </summary>
    Private Sub populatecombo()
        Dim StrSql As String
        'Sex
        cmbSex.Items.Add("Male")
        cmbSex.Items.Add("FeMale")
        cmbSex.Items.Add("MCh")
        cmbSex.Items.Add("FCh")
        cmbSex.Items.Add("Other")
        cmbGradian.Items.Add("S/o")
        cmbGradian.Items.Add("D/o")
        cmbGradian.Items.Add("W/o")
        cmbGradian.Items.Add("C/o")
        cmbGradian.Items.Add("B/o")

        ' State
        StrSql = " Select StateID,StateName From statemaster   "
        StrSql = StrSql & "  Order by  StateName"
        objFun.FillCombo(StrSql, cmbState, "StateName", "StateID")
        ' Clearing Text after each fill leaves the box showing nothing until the user or
        ' ShowRecord picks a value.
        cmbState.Text = ""

        'Prefix
        StrSql = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " "
        StrSql = StrSql & "  Order by  PrefixName"
        objFun.FillCombo(StrSql, tcPreFix, "PrefixName", "PrefixId")
        tcPreFix.Text = ""

        'Religion
        StrSql = " Select ReligionID,ReligionName From ReligionMaster Where Branchid=" & Boid & " "
        StrSql = StrSql & " Order by  ReligionName"
        objFun.FillCombo(StrSql, tcReligion, "ReligionName", "ReligionID")
        tcReligion.Text = ""

    End Sub


    Private Sub frmPatientMaster_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Sizes the form to fill the main window's area below PanelHeader, above Panel9 and to the
        ' right of Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
    End Sub

    Private Sub PoplateDistrict(ByVal pStateID As Long)
        Dim StrSql As String
        ' The tab character only separates words in the SQL text.
        StrSql = "Select " & vbTab & "DistrictID,Name  From DISTRICTMASTER "
        ' With no state chosen Val gives 0, so the query asks for districts of StateID 0.
        StrSql &= " WHERE STATEID= " & Val(pStateID) & " Order by Name "
        objFun.FillCombo(StrSql, cmbDistrict, "Name", "DistrictID")
    End Sub

    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.LostFocus
        ' Rebuilding on every focus loss keeps the district list matched to the state currently
        ' shown, including after the user changes it.
        PoplateDistrict(Val(cmbState.SelectedValue))
    End Sub


    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        ' Each text box passes through SetCase when the user leaves it, so the text is already
        ' adjusted before Validata and the save read it.
        objFun.SetCase(txtFirstName)
    End Sub

    Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub

    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        objFun.SetCase(txtLastName)
    End Sub

    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged

    End Sub

    Private Sub txtGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGName.LostFocus
        objFun.SetCase(txtGName)
    End Sub

    Private Sub txtGName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGName.TextChanged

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

    Private Sub txtAdd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.LostFocus
        objFun.SetCase(txtAdd)
    End Sub

    Private Sub txtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdd.TextChanged

    End Sub
End Class
