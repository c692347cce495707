' Loads and shows patient details for a lab report form and handles its controls: patient lookup,
' registration display, the item and payment grids, saving and window sizing. ShowRegistration
' reads one registration row, joined with patient, consultant, panel, OPD type and department
' tables, into form-level fields such as lRegId, lPatientID and lDrId. It also fills the mobile
' and patient ID boxes. txtMobile_LostFocus and txtSearch_KeyUp find a patient and pass control to
' ShowPatientData or ShowPatientInfoOnly. Once lRegId is positive, the mobile-number lookup is
' skipped. Grid row deletions and payment additions call CalListTotal or CalTotalPyt so that
' totals follow each change.
Partial Public Class frmIPDLabReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first returned row is used, and when no row matches, the form fields and state keep
    ''' their earlier values.
    ''' </summary>
    Private Sub ShowRegistration(ByVal pMobileNo As Long, ByVal pPatientID As Long)
        On Error GoTo L0
        Dim dt As New DataTable
        Dim strQry As String
        strQry = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME," _
                    & "  P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS ,CONCAT_WS('-', P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) as PAge," _
                    & " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName," _
                    & " ADDRESS2, PHONE1,d.deptName,IsNew," _
                    & " PHONE2,MOBILENO,P.RELIGIONID,C.CONSULTANTNAME," _
                    & " P.COUNTRYID,OCCUPATION,C.CONSULTANTID, " _
                    & " CITYNAME, R.OPDTYPEID,REFDRID,DRINCHARGEID," _
                    & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT," _
                    & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ," _
                    & " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , " _
                    & " P.FIRSTNAME,P.LASTNAME,R.RegID,P.PREFIX "
        strQry = strQry & " from PatientMaster P,Registration R ,"
        strQry = strQry & " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        strQry = strQry & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        ' A positive lRegId takes precedence over pPatientID. With no registration ID, the
        ' patient's highest RegID in branch Boid is chosen. If neither value is positive, no RegID
        ' filter is added and the first joined row in the branch is loaded.
        If lRegId > 0 Then
            strQry = strQry & "  And RegID=" & lRegId
        Else
            If Val(pPatientID) > 0 Then
                strQry = strQry & "  And RegID=(Select Max(RegId) from Registration Where Branchid=" _
                    & Boid & " And PatientID=" & Val(pPatientID) & " )"
            End If
        End If
        ' Each master table is joined on the registration's branch as well as its key, so master
        ' rows from another branch never match.
        strQry = strQry & " and r.Branchid=" & Boid & " "
        strQry = strQry & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        strQry = strQry & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        strQry = strQry & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "

        dt = objFun.GetDataTable(strQry)
        If dt.Rows.Count > 0 Then
            ' The join makes DRINCHARGEID equal to CONSULTANTID, so the later read of ConsultantID
            ' stores the same value in lDrId.
            lDrId = objFun.CheckNullSetValue(dt.Rows(0)("DRINCHARGEID"), "N")
            lPatientID = objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N")
            ' lRegId is replaced by the loaded row's RegID, so later mobile lookups on this form
            ' are skipped.
            lRegId = objFun.CheckNullSetValue(dt.Rows(0)("Regid"), "N")
            tcPreFix.Text = objFun.CheckNullSetValue(dt.Rows(0)("PREFIX"), "S")
            lPatientName = objFun.CheckNullSetValue(dt.Rows(0)("Name"), "S")
            lGName = objFun.CheckNullSetValue(dt.Rows(0)("GName"), "S")
            lPatientAgeYrs = objFun.CheckNullSetValue(dt.Rows(0)("AGEYRS"), "N")
            lPatientAgeMnth = objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEMONTHS"), "N")
            lPatientAgeDays = objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEDAYS"), "N")
            lDrId = objFun.CheckNullSetValue(dt.Rows(0)("ConsultantID"), "N")
            ldrName = objFun.CheckNullSetValue(dt.Rows(0)("CONSULTANTNAME"), "S")
            lPanelID = objFun.CheckNullSetValue(dt.Rows(0)("PanelID"), "N")
            lPanelName = objFun.CheckNullSetValue(dt.Rows(0)("PanelName"), "S")
            txtMobile.Text = objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N")
            lDeptId = objFun.CheckNullSetValue(dt.Rows(0)("DeptID"), "N")
            lDeptName = objFun.CheckNullSetValue(dt.Rows(0)("DeptName"), "N")
            txtPatientID.Text = lPatientID
            ' Builds a text block of label and value pairs, two pairs per line, with a blank line
            ' between rows. Labels are given width 20, and values are given 60 or 50, or 120 for
            ' the address.
            strQry = objFun.MAKELONG("Name", 20, True) & objFun.MAKELONG(lPatientName, 60, True) & objFun.MAKELONG("Gardian", 20, True)
            strQry = strQry & objFun.MAKELONG("" & lGName, 50, True) & vbCrLf & vbCrLf
            strQry = strQry & objFun.MAKELONG("Age/Gender", 20, True) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("Sex"), "S"), 60, True) _
                            & objFun.MAKELONG("Mobile/Email", 20, True) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("PATIENTEMAIL"), "S"), 50, True) _
                            & vbCrLf & vbCrLf
            strQry = strQry & objFun.MAKELONG("Department", 20, True) & objFun.MAKELONG(lDeptName, 60, False) & objFun.MAKELONG("Consultant", 20, True) _
                            & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("CNAME"), "S"), 50, True) & vbCrLf & vbCrLf
            ' The address value joins CityName and Address1 with nothing between them.
            strQry = strQry & objFun.MAKELONG("Address", 20, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(dt.Rows(0)("Address1"), "N"), 120, True) & vbCrLf
        End If
        Exit Sub
' On any error the message is shown, and fields already assigned above keep their new values.
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub txtMobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMobile.LostFocus
        On Error GoTo L0
        ' A registration that is already loaded blocks this lookup, so leaving the mobile box
        ' cannot replace it.
        If lRegId > 0 Then Exit Sub
        ' The lookup runs only when the trimmed text is exactly 10 characters long and no patient
        ' ID has been entered yet.
        If Len(Trim(txtMobile.Text)) = 10 And Len(txtPatientID.Text) = 0 Then
            Dim lSubQrystr As String
            ' Counts patients in the current branch with this mobile number. ShowPatientData is
            ' called when at least one exists.
            lSubQrystr = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            If objFun.GetTableRecordCountByQuery(lSubQrystr) > 0 Then
                ShowPatientData()
            End If
        End If
        Exit Sub
' Errors in this handler are ignored without any message.
L0:
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' DefaultButton2 makes No the default, so pressing Enter at the prompt keeps the form
        ' open.
        If MsgBox("Are you sure to Close", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' SaveRecord runs only after a Yes answer; any other answer shows the abort message.
        If MsgBox("OPD Lab Report Will generated" & vbCrLf & "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            SaveRecord()
        Else
            MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
        End If
    End Sub


    Private Sub frmIPDLabReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is translated by objFun.KeyPressed for the active control, and the result is
            ' sent as keystrokes.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Columns 4 and 9 go straight into edit mode when a cell is entered, so typing needs no
        ' extra click.
        If e.ColumnIndex = 9 Or e.ColumnIndex = 4 Then DataGridView1.BeginEdit(True)
    End Sub

    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated

    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks have a negative row index and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' After a confirmed delete, CalListTotal recomputes the totals from the remaining
                ' rows.
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub txtPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaid.TextChanged
        ' Val gives 0 for text that is not numeric, so with net 500 and paid "abc" the balance
        ' shows 500.
        lblBillBalance.Text = Val(lblNetAmt.Text) - Val(txtPaid.Text)
    End Sub

    Private Sub cmdAddtoGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddtoGrid.Click
        ' Only a positive amount is added. CInt rounds the value, for example 250.6 becomes 251.
        ' The box is cleared only after a successful add.
        If Val(txtPytPaidAmt.Text) > 0 Then
            FillPytGrid(1, CInt(ComboBox1.SelectedValue), ComboBox1.Text, CInt(Val(txtPytPaidAmt.Text)))
            CalTotalPyt()

            txtPytPaidAmt.Text = ""
        End If
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick

    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 4 of the payment grid acts as the delete button, and a confirmed removal calls
        ' CalListTotal.
        If e.ColumnIndex = 4 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DataGridView3.Rows.RemoveAt(DataGridView3.SelectedRows(0).Index)
                CalListTotal()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub frmIPDLabReport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Sizing errors are ignored. The form fills the area of frmMain to the right of Panel1,
        ' below PanelHeader and above Panel9.
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        TabControl1.Left = 10
        ' Tab height leaves room for the header label, Panel6, the bottom button panel and a
        ' 10-pixel margin.
        TabControl1.Height = Me.Height - lblHdr.Height - Panel6.Height - pnlBtmBtn.Height - 10
        DataGridView1.Height = TabControl1.TabPages(1).Height - 15
    End Sub

    Private Sub txtPackage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        ' Every key release opens the modal search dialog, and errors in this handler are skipped.
        On Error Resume Next
        Dim objFrm As frmSearchSingleItem
        objFrm = New frmSearchSingleItem
        ' The dialog receives tag "SP" and the trimmed search text as its starting characters.
        objFrm.lTag = "SP"
        objFrm.lStartChar = Trim(txtSearch.Text)
        objFrm.txtName.Focus()
        objFrm.ShowDialog()
        objFrm.Dispose()
        ' After the dialog closes, its choice is read from lSingleSearchId and lSingleSearchName.
        ' That ID is mapped through PatientIPDID before ShowPatientInfoOnly loads the details.
        txtPatientID.Text = lSingleSearchId
        txtSearch.Text = lSingleSearchName
        ShowPatientInfoOnly(PatientIPDID(lSingleSearchId))
        txtDept.Focus()
    End Sub

    Private Sub txtSearch_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles txtSearch.Layout

    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub
End Class
