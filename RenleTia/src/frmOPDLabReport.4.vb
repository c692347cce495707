' Handles patient lookup, registration lookup and grid editing for the OPD lab report form,
' reading MySQL rows through objFun. GetDataTable always filters by branch Boid. Patients come in
' two ways. The search box opens a modal picker, whose chosen id and name come back through
' lSingleSearchId and lSingleSearchName before ShowPatientInfoOnly fills the form. Leaving a
' 10-character mobile box can call ShowPatientData instead. Loaded values go both into form-level
' fields (lPatientID, lRegId, ages, names) and into text boxes. Row deletes and payment adds
' recompute totals through CalListTotal and CalTotalPyt. Saving goes through a confirmation and
' then SaveRecord.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class frmOPDLabReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one PatientMaster row for this branch and copies it into fields and controls. Only row
    ''' 0 is read, and when no row matches nothing on the form changes. Any runtime error jumps to
    ''' L0 and shows its description.
    ''' </summary>
    Private Sub ShowPatientInfoOnly(pPatientId As Long)
        On Error GoTo L0
        Dim rs As DataTable
        Dim sSql As String
        ' Builds three derived columns. NAME joins prefix and patient name, and GName joins
        ' guardian prefix and guardian name. PAge uses CONCAT_WS, so ages 35, 2 and 10 give
        ' "35-2-10", and a NULL part is skipped rather than making the whole value NULL as CONCAT
        ' would.
        sSql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        sSql = sSql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME, "
        sSql = sSql & " P.SEX,P.PATIENTEMAIL,ADDRESS1, CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        sSql = sSql & " ADDRESS2, PHONE1,CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,"
        sSql = sSql & " PHONE2,MOBILENO,P.RELIGIONID,PanelID,"
        sSql = sSql & " P.COUNTRYID,OCCUPATION, "
        sSql = sSql & " CITYNAME,P.dob,"
        sSql = sSql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"
        sSql = sSql & " P.FIRSTNAME,P.LASTNAME"
        sSql = sSql & " from PatientMaster P"
        sSql = sSql & " Where Branchid=" & Boid & " And PatientID=" & pPatientId & " "
        rs = objFun.GetDataTable(sSql)
        If rs.Rows.Count > 0 Then
            tcPreFix.Text = objFun.CheckNullSetValue(rs.Rows(0)("PREFIX"), "S")
            ' Any SEX value other than exactly "M" falls to the else branch.
            If objFun.CheckNullSetValue(rs.Rows(0)("SEX"), "S") = "M" Then
                cmbSex.Text = "Male"
            Else
                cmbSex.Text = "FeMale"
            End If
            cmbGradian.Text = objFun.CheckNullSetValue(rs.Rows(0)("GPREGIX"), "S")

            Me.lPatientID = objFun.CheckNullSetValue(rs.Rows(0)("PatientID"), "N")
            Me.txtMobile.Text = objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N")
            Me.lPatientID = objFun.CheckNullSetValue(rs.Rows(0)("PatientID"), "N")
            lPatientName = objFun.CheckNullSetValue(rs.Rows(0)("Name"), "S")
            lGName = objFun.CheckNullSetValue(rs.Rows(0)("GName"), "S")
            Me.lPatientAgeYrs = objFun.CheckNullSetValue(rs.Rows(0)("AGEYRS"), "N")
            Me.lPatientAgeMnth = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEMONTHS"), "N")
            Me.lPatientAgeDays = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEDAYS"), "N")
            Me.txtMobile.Text = objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N")

            ' The department fields are reset because this lookup has no registration row.
            ' ShowRegistration fills them from Registration instead.
            lDeptId = 0
            lDeptName = ""
            Me.txtPatientID.Text = lPatientID
            ' Builds a column-aligned summary with MAKELONG widths of 20 for each label, 60 for
            ' the first value, 50 for the second and 120 for the address. Pairs of lines are
            ' separated by a blank line.
            Dim pstrPInfo As String
            pstrPInfo = objFun.MAKELONG("Name", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(lPatientName, 60, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Gardian", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("" & lGName, 50, True)

            pstrPInfo = pstrPInfo & vbCrLf & vbCrLf
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Age/Gender", 20, True)
            ' The value is PAge and Sex joined by a slash, for example "35-2-10/M".
            pstrPInfo = pstrPInfo & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(rs.Rows(0)("Sex"), "S"), 60, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Mobile/Email", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(rs.Rows(0)("PATIENTEMAIL"), "S"), 50, True)
            pstrPInfo = pstrPInfo & vbCrLf & vbCrLf

            ' City and Address1 are joined with no separator between them.
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Address", 20) & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(rs.Rows(0)("Address1"), "N"), 120, True)
            pstrPInfo = pstrPInfo & vbCrLf
            lPatientID = objFun.CheckNullSetValue(rs.Rows(0)("PatientID"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N")

            tcPreFix.Text = objFun.CheckNullSetValue(rs.Rows(0)("PREFIX"), "S")
            ' Only FirstName is tested for NULL. Records without split names show the whole
            ' PatientName as first name and an empty last name.
            If IsDBNull(rs.Rows(0)("FirstName")) Then
                txtFirstName.Text = objFun.CheckNullSetValue(rs.Rows(0)("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(rs.Rows(0)("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(rs.Rows(0)("LastName"), "S")
            End If
            txtAgeY.Text = objFun.CheckNullSetValue(rs.Rows(0)("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEDAYS"), "N")

            ' This sets the Male/FeMale text again from the Sex column, matching the mapping
            ' used earlier.
            cmbSex.Text = If(objFun.CheckNullSetValue(rs.Rows(0)("Sex"), "S") = "M", "Male", "FeMale")
            cmbGradian.Text = objFun.CheckNullSetValue(rs.Rows(0)("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(rs.Rows(0)("GARDIANNAME"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(rs.Rows(0)("address1"), "S")
            ' Locking the id box matters elsewhere. txtMobile_LostFocus only looks up a mobile
            ' while txtPatientID is empty, so a filled, locked id stops a second lookup.
            txtPatientID.Enabled = False
            txtMobile.Enabled = False
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Loads a registration joined with patient, consultant, panel, OPD type and department. If
    ''' lRegId is already set, that registration is used. Otherwise, when pPatientID is positive,
    ''' the patient's highest RegId in this branch is used. If neither applies, no RegID filter is
    ''' added and row 0 is whatever the query returns first.
    ''' </summary>
    Private Sub ShowRegistration(pMobileNo As Long, pPatientID As Long)
        On Error GoTo L0
        Dim rs As New DataTable
        Dim Sqls As String
        Sqls = " Select P.PatientId,P.PatientCode,P.PREFIX,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        Sqls = Sqls & "  P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS ,CONCAT_WS('-', P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) as PAge,"
        Sqls = Sqls & " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        Sqls = Sqls & " ADDRESS2, PHONE1,d.deptName,IsNew,"
        Sqls = Sqls & " PHONE2,MOBILENO,P.RELIGIONID,C.CONSULTANTNAME,"
        Sqls = Sqls & " P.COUNTRYID,OCCUPATION,C.CONSULTANTID, "
        Sqls = Sqls & " CITYNAME, R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        Sqls = Sqls & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT,"
        Sqls = Sqls & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        Sqls = Sqls & " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        Sqls = Sqls & " P.FIRSTNAME,P.LASTNAME,R.RegID "
        Sqls = Sqls & " from PatientMaster P,Registration R ,"
        Sqls = Sqls & " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        ' These joins live in WHERE, so they act as inner joins. A registration whose panel,
        ' in-charge consultant, OPD type or department is missing for this branch returns no row,
        ' and then nothing is loaded.
        Sqls = Sqls & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        If lRegId > 0 Then
            Sqls = Sqls & "  And RegID=" & lRegId
        Else
            If Val(pPatientID) > 0 Then
                Sqls = Sqls & "  And RegID=(Select Max(RegId) from Registration Where Branchid=" & Boid & " And PatientID=" & Val(pPatientID) & " )"
            End If
        End If
        Sqls = Sqls & " and r.Branchid=" & Boid & " "
        Sqls = Sqls & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        Sqls = Sqls & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        Sqls = Sqls & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        rs = objFun.GetDataTable(Sqls)
        If rs.Rows.Count > 0 Then
            ' Because the join requires R.DRINCHARGEID = C.CONSULTANTID, the ConsultantID assigned
            ' to lDrId further down holds the same value.
            lDrId = objFun.CheckNullSetValue(rs.Rows(0)("DRINCHARGEID"), "N")
            Me.lPatientID = objFun.CheckNullSetValue(rs.Rows(0)("PatientID"), "N")
            ' Storing the loaded RegId ties the form to this registration. From then on, later
            ' calls with lRegId > 0 select it directly and txtMobile_LostFocus exits at once.
            Me.lRegId = objFun.CheckNullSetValue(rs.Rows(0)("Regid"), "N")
            tcPreFix.Text = objFun.CheckNullSetValue(rs.Rows(0)("PREFIX"), "S")
            Me.lPatientName = objFun.CheckNullSetValue(rs.Rows(0)("Name"), "S")
            Me.lGName = objFun.CheckNullSetValue(rs.Rows(0)("GName"), "S")

            Me.lPatientAgeYrs = objFun.CheckNullSetValue(rs.Rows(0)("AGEYRS"), "N")
            Me.lPatientAgeMnth = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEMONTHS"), "N")
            Me.lPatientAgeDays = objFun.CheckNullSetValue(rs.Rows(0)("PATIENTAGEDAYS"), "N")
            Me.lDrId = objFun.CheckNullSetValue(rs.Rows(0)("ConsultantID"), "N")
            Me.ldrName = objFun.CheckNullSetValue(rs.Rows(0)("CONSULTANTNAME"), "S")
            Me.lPanelID = objFun.CheckNullSetValue(rs.Rows(0)("PanelID"), "N")
            Me.lPanelName = objFun.CheckNullSetValue(rs.Rows(0)("PanelName"), "S")
            Me.txtMobile.Text = objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N")
            lDeptId = objFun.CheckNullSetValue(rs.Rows(0)("DeptID"), "N")
            lDeptName = objFun.CheckNullSetValue(rs.Rows(0)("DeptName"), "N")
            Me.txtPatientID.Text = lPatientID

            Dim pstrPInfo As String
            pstrPInfo = objFun.MAKELONG("Name", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(lPatientName, 60, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Gardian", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("" & lGName, 50, True)

            pstrPInfo = pstrPInfo & vbCrLf & vbCrLf
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Age/Gender", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(rs.Rows(0)("Sex"), "S"), 60, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Mobile/Email", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(rs.Rows(0)("PATIENTEMAIL"), "S"), 50, True)
            pstrPInfo = pstrPInfo & vbCrLf & vbCrLf

            ' Unlike the patient-only summary, this block adds a Department/Consultant line. CNAME
            ' is the consultant prefix and name joined by a dash.
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Department", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(lDeptName, 60)
            pstrPInfo = pstrPInfo & objFun.MAKELONG("Consultant", 20, True)
            pstrPInfo = pstrPInfo & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("CNAME"), "S"), 50, True)
            pstrPInfo = pstrPInfo & vbCrLf & vbCrLf

            pstrPInfo = pstrPInfo & objFun.MAKELONG("Address", 20) & objFun.MAKELONG(objFun.CheckNullSetValue(rs.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(rs.Rows(0)("Address1"), "N"), 120, True)
            pstrPInfo = pstrPInfo & vbCrLf

        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs only while no registration is loaded, the patient id box is empty and the trimmed
    ''' mobile is exactly 10 characters long. Errors jump to L0, which ends the sub without any
    ''' message.
    ''' </summary>
    Private Sub txtMobile_LostFocus(sender As Object, e As EventArgs) Handles txtMobile.LostFocus
        On Error GoTo L0
        Dim lCnt As Long
        Dim sSql As String
        If lRegId > 0 Then Exit Sub
        If Len(Trim(txtMobile.Text)) = 10 And Len(txtPatientID.Text) = 0 Then
            ' Val turns the text into a number before it goes into the query. For example,
            ' "0987654321" becomes 987654321 and is matched numerically against MobileNo.
            sSql = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            lCnt = objFun.GetTableRecordCountByQuery(sSql)
            ' Any count above zero, including several patients sharing one number, hands off to
            ' ShowPatientData.
            If lCnt > 0 Then
                Call ShowPatientData()
            End If
        End If

        Exit Sub
L0:
    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' DefaultButton2 makes "No" the default, so pressing Enter on the prompt leaves the form
        ' open.
        If MsgBox("Are you sure to Close", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Me.Close()
        End If

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' SaveRecord runs only on Yes. Any other answer shows the aborted message and changes
        ' nothing.
        If MsgBox("OPD Lab Report Will generated" & vbCrLf & "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Call SaveRecord()
        Else
            MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub frmOPDLabReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, the string objFun.KeyPressed returns for the active control is sent as
            ' keystrokes, so what Enter does is decided inside KeyPressed.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub


    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Columns 4 and 9 switch to edit mode as soon as they are entered, so typing goes straight
        ' into the cell.
        If e.ColumnIndex = 9 Or e.ColumnIndex = 4 Then
            DataGridView1.BeginEdit(True)
        End If

    End Sub

    Private Sub DataGridView1_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValidated

    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 10 is the delete image FillGridItems adds after the ten text columns. The totals
        ' are recalculated after removal so the net amount matches the remaining rows.
        If e.ColumnIndex = 10 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Removes the first selected row rather than e.RowIndex. This relies on the click
                ' having selected a row, because SelectedRows(0) throws if none is selected.
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                Call CalListTotal()
            End If
        Else
        End If
    End Sub

    Private Sub txtPaid_TextChanged(sender As Object, e As EventArgs) Handles txtPaid.TextChanged
        ' Balance is net minus paid. With a net of 500 and 200 paid it shows 300. Val of an empty
        ' box is 0, so clearing the paid box shows the full net.
        lblBillBalance.Text = Val(lblNetAmt.Text) - Val(txtPaid.Text)
    End Sub

    Private Sub cmdAddtoGrid_Click(sender As Object, e As EventArgs) Handles cmdAddtoGrid.Click
        ' Only a positive amount adds a payment row, with ComboBox1's selected value as the id and
        ' its text as the label. Totals are then recomputed and the amount box is cleared for the
        ' next entry.
        If Val(txtPytPaidAmt.Text) > 0 Then
            FillPytGrid(1, ComboBox1.SelectedValue, ComboBox1.Text, Val(txtPytPaidAmt.Text))
            Call CalTotalPyt()
            txtPytPaidAmt.Text = ""
        End If

    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick

    End Sub

    Private Sub DataGridView3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 4 of the payment grid triggers the delete confirmation. The same SelectedRows(0)
        ' requirement applies as in the item grid.
        If e.ColumnIndex = 4 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView3.Rows.RemoveAt(DataGridView3.SelectedRows(0).Index)
                Call CalListTotal()
            End If
        Else
        End If

    End Sub

    ''' <summary>
    ''' Fits the form into frmMain's client area: below PanelHeader, above Panel9 and to the right
    ''' of Panel1. For example, a main height of 900 with a header of 80 and Panel9 of 40 gives a
    ''' height of 780. On Error Resume Next skips any failing step, such as a missing second tab
    ''' page.
    ''' </summary>
    Private Sub frmOPDLabReport_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        TabControl1.Left = 10
        ' The tab control takes what is left after the header label, Panel6, the bottom button
        ' panel and a 10-pixel margin. The item grid is then sized 15 pixels shorter than the
        ' second tab page.
        TabControl1.Height = Me.Height - lblHdr.Height - Panel6.Height - pnlBtmBtn.Height - 10
        DataGridView1.Height = (TabControl1.TabPages(1).Height) - 15
    End Sub

    Private Sub txtPackage_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Every key release opens the modal picker, seeded with the trimmed search text. After it
    ''' closes, the returned id and name are shown, the patient is loaded and focus moves to the
    ''' department box. Errors are skipped, so the focus change still runs if the lookup fails.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        On Error Resume Next
        Dim pForm As New frmSearchSingleItem
        pForm.lTag = "SP" 'Registred Patients Each Word
        pForm.lStartChar = Trim(txtSearch.Text)
        pForm.txtName.Focus()
        pForm.ShowDialog()
        pForm.Dispose()
        txtPatientID.Text = lSingleSearchId
        txtSearch.Text = lSingleSearchName
        ShowPatientInfoOnly(lSingleSearchId)
        txtDept.Focus()
    End Sub

    Private Sub txtSearch_Layout(sender As Object, e As LayoutEventArgs) Handles txtSearch.Layout

    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged

    End Sub
End Class
