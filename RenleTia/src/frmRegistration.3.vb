' Runs the registration form's entry flow: at load it fills the pick lists, then either opens an
' existing registration or starts a new one. Patients are found by mobile number or by typed name
' through search dialogs, whose results arrive in shared variables such as lPatientId,
' lSingleSearchId and lSingleSearchName. Focus handlers chain the fields in order: the time picker
' leads to the title, the title fills gender and guardian prefix, and the doctor fills the fee,
' which fills the paid amount. Payments are collected as rows in DataGridView3, and each add or
' delete recomputes the payment total and the balance.
#Region " IMPORTS "



#End Region

Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtGrdPytTotal As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscrict As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Id of the registration that frmMode 2 opens at load; ShowPatientData also overwrites it with
    ''' the found patient's registration id.
    ''' </summary>
    Public lRegID As Long

#Region " FORM EVENTS "
#Region " load form "

    ''' <summary>
    ''' The combos are filled first, so that the ids set by ShowRegistration and AddMode find
    ''' their items. frmMode 2 opens the registration in lRegID; any other mode starts a new one.
    ''' </summary>
    Private Sub frmRegistration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        populatecombo()
        ' Val turns the stored setting into a number, so text that does not start with a digit
        ' gives 0.
        lNewERAFormat = Val(IPDDEFAULTValue("NewERAOPDLabel"))
        If frmMode = 2 Then
            ShowRegistration(lRegID, 0)
        Else
            AddMode()
        End If
    End Sub

#End Region
#End Region

#Region " SHOW FUNCTIONS "

    ''' <summary>
    ''' Looks up patients of the current branch by the mobile number typed, lets the user pick one
    ''' in frmPatientMatchingRecords, and loads that patient. A patient who already has a
    ''' registration is shown in full, followed by the visit history; otherwise only the personal
    ''' details are filled.
    ''' </summary>
    Private Sub ShowPatientData()
        On Error GoTo err_Handler
        Dim strSql As String

        strSql = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME, P.dob,Mobileno,"
        strSql = strSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        strSql = strSql & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1   "
        strSql = strSql & " FROM PatientMaster P "
        ' Val makes the mobile number numeric before it is joined into the SQL, so an empty box
        ' searches for 0 and leading zeros are dropped.
        strSql = strSql & " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid

        Dim frm = New frmPatientMatchingRecords
        frm.lStrSql = strSql
        frm.ShowDialog()

        ' The picker returns the chosen patient in its lRegId field; 0 or less means nothing was
        ' picked, and the form is left unchanged.
        lPatientId = frm.lRegId
        frm.Dispose()

        If lPatientId > 0 Then
            lRegID = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientId))
            If lRegID > 0 Then
                ' The registration is loaded by patient id, so the id passed first is 0.
                ShowRegistration(0, lPatientId)
                Dim frm1 As New frmOPDVisitDetails
                frm1.lPatientId = lPatientId
                frm1.ShowDialog()
                frm1.Dispose()

            Else
                ShowPatientInfoOnly(lPatientId)
            End If
        Else

        End If

        Exit Sub
' Any error ends the lookup and its description is shown to the user.
err_Handler:
        MsgBox(Err.Description)

    End Sub


#End Region

#Region " FUNCTIONS "

    Private Sub populatecombo()
        Dim StrSql As String

        ' These strings must match exactly what tcPreFix_LostFocus writes into cmbSex and
        ' cmbGradian, including the spelling "FeMale".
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

        StrSql = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " Order by PrefixName"
        objFun.FillCombo(StrSql, tcPreFix, "PrefixName", "PrefixId")
        ' Blank, so that the title is chosen (its LostFocus sets gender and guardian prefix).
        tcPreFix.Text = ""

        StrSql = " Select ReligionID,ReligionName From ReligionMaster Where Branchid=" & Boid & " Order by ReligionName"
        objFun.FillCombo(StrSql, tcReligion, "ReligionName", "ReligionID")

        StrSql = " Select PanelID,PanelName From PanelMaster Where Branchid=" & Boid & " And (NotInuse=0 or NotInuse is null) Order by PanelName"
        objFun.FillCombo(StrSql, tcPanel, "PanelName", "PanelID")

        StrSql = " Select DEPTID,DEPTNAME From DEPARTMENTMASTER Where Branchid=" & Boid & " Order by DEPTNAME"
        objFun.FillCombo(StrSql, tcDept, "DEPTNAME", "DEPTID")

        ' All consultants of the branch, so that a loaded registration finds its doctor before
        ' the department box refills the list through PopulateDr.
        StrSql = " Select ConsultantId,ConsultantName From ConsultantMaster Where Branchid=" & Boid & " And (notinuse=0 OR notinuse IS NULL) Order by ConsultantName"
        ' The same consultant query fills both the doctor and the referrer lists, so either can
        ' hold any active consultant of the branch.
        objFun.FillCombo(StrSql, tcDr, "ConsultantName", "ConsultantId")
        objFun.FillCombo(StrSql, tcReferedBy, "ConsultantName", "ConsultantId")

        StrSql = " Select OPDTYPEID,OPDTYPE From OPDTYPE Where Branchid=" & Boid & " Order by OPDTYPE"
        objFun.FillCombo(StrSql, tcOpdType, "OPDTYPE", "OPDTYPEID")

        StrSql = " Select PYTMODEID,PYTTYPE From PAYMENTMODE Where Branchid=" & Boid & " Order by PYTTYPE"
        ' The payment-mode list supplies the id and name that cmdAddtoGrid puts into each payment
        ' row.
        objFun.FillCombo(StrSql, ComboBox1, "PYTTYPE", "PYTMODEID")
    End Sub

    ''' <summary>
    ''' A new registration starts on the branch's default department, doctor (also as the
    ''' referrer, as ShowPatientInfoOnly does) and panel, which SetDefValues loads.
    ''' </summary>
    Private Sub SetDefaultValues()
        tcDept.SelectedValue = CStr(lDefaultDeptId)
        tcDr.SelectedValue = CStr(lDefaultDrId)
        tcReferedBy.SelectedValue = CStr(lDefaultDrId)
        tcPanel.SelectedValue = CStr(lDefaultPanelId)
    End Sub

#End Region


#Region " CONTROL EVENTS "

    Private Sub btnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximize.Click

    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click

    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

    End Sub
    Private Sub txtConsultationFee_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConsultationFee.LostFocus
        ' Copies the fee into the paid amount on leaving the fee box; tcDr_LostFocus sets the fee
        ' first, so choosing a doctor and tabbing on fills both.
        txtPaid.Text = Val(txtConsultationFee.Text)
    End Sub
    Private Sub txtConsultationFee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtConsultationFee.TextChanged

    End Sub
    Private Sub dtpkRegTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpkRegTime.LostFocus
        ' Moving focus to the title fires its GotFocus, which drops the list open.
        tcPreFix.Focus()
    End Sub
    ''' <summary>
    ''' Both this handler and cmdPaid_Click_1 handle cmdPaid.Click, and each only hides the payment
    ''' panel.
    ''' </summary>
    Private Sub cmdPaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaid.Click
        PanelPyt.Hide()
    End Sub


    ''' <summary>
    ''' Adds one payment row with hidden serial and mode-id columns, a visible mode name and amount,
    ''' and a delete image column added on the first call only. Widths are taken from the grid's
    ''' current width: a grid 400 wide gives columns of 160, 80 and 60. On Error Resume Next skips
    ''' any failing step, such as a missing image file, and the rest still run.
    ''' </summary>
    Private Sub FillPytGrid(ByVal lSr As Integer, _
                               ByVal pPayModeID As Integer, _
                               ByVal pPayMode As String, _
                               ByVal pPaidAmt As Integer)
        '******* Fill Grid ********* 

        On Error Resume Next
        Dim lvItem As String()
        With DataGridView3
            ' Four text columns are made before the first row is added, so the image column ends
            ' up at index 4, which the delete click checks for.
            If .ColumnCount < 4 Then .ColumnCount = 4
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

            Dim padding As New Padding(4, 4, 2, 4)
            .RowTemplate.DefaultCellStyle.Padding = padding
            objFun.SetGridRowHeight(DataGridView3)

            lvItem = New String() {lSr, _
                                    pPayModeID, _
                                    pPayMode, _
                                    pPaidAmt
                                   }
            ' pPaidAmt is an Integer, so an amount typed as 250.6 is stored as 251.
            DataGridView3.Rows.Add(lvItem)

            If Not DataGridView3.Columns.Contains("img") Then
            Dim dc As New System.Windows.Forms.DataGridViewImageColumn

            Dim img As Image
            Using lTmpImage As Image = Image.FromFile(lImgFolderPath & "del.png")
                img = New Bitmap(lTmpImage)
            End Using
            dc.Image = img


            DataGridView3.Columns.Add(dc)
            dc.HeaderText = "Image"
            dc.Name = "img"
            End If
            DataGridView3.Columns(0).Width = 0
            DataGridView3.Columns(1).Width = 0

            DataGridView3.Columns(2).Width = DataGridView3.Width * 40 / 100
            DataGridView3.Columns(3).Width = DataGridView3.Width * 20 / 100
            DataGridView3.Columns(4).Width = DataGridView3.Width * 15 / 100
            DataGridView3.Columns(0).Visible = False
            DataGridView3.Columns(1).Visible = False


            DataGridView3.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataGridView3.BackgroundColor = Color.WhiteSmoke
            DataGridView3.DefaultCellStyle.SelectionBackColor = Color.White
            DataGridView3.DefaultCellStyle.SelectionForeColor = Color.Black
            DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView3.AllowUserToResizeColumns = False
            DataGridView3.RowsDefaultCellStyle.BackColor = Color.White
            DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DataGridView3.DefaultCellStyle.Font = New Font("Arial Narrow", 10)
        End With

    End Sub
    ''' <summary>
    ''' Sums column 3 of every payment row into the total. The balance is the bill minus that total,
    ''' formatted to two decimals, minus the discount: a bill of 500 with 300 paid and 50 discount
    ''' gives "200.00" less 50, that is 150.
    ''' </summary>
    Private Sub CalTotalPyt()
        Dim lTotalAmt As Double = 0
        For i As Integer = 0 To DataGridView3.Rows.Count - 1
            lTotalAmt = lTotalAmt + Val(DataGridView3.Rows(i).Cells(3).Value())
        Next
        txtGrdPytTotal.Text = lTotalAmt
        txtBal.Text = Format(Val(txtBillAmt.Text) - Val(lTotalAmt), "0.00") - Val(txtDiscount.Text)
    End Sub
    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        ' Header clicks give row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 4 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Removes the selected row rather than the one in e.RowIndex; full-row selection
                ' is set in FillPytGrid. The totals are then recomputed.
                DataGridView3.Rows.RemoveAt(DataGridView3.SelectedRows(0).Index)
                CalTotalPyt()
            End If
        Else

        End If
    End Sub
    Private Sub dtpkRegTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpkRegTime.ValueChanged
    End Sub
    Private Sub dtpkDob_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpkDob.LostFocus

        On Error Resume Next

        ' Ends the date-of-birth step by moving on to the guardian prefix.
        cmbGradian.Focus()
    End Sub
    Private Sub dtpkDob_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpkDob.ValueChanged
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        PanelPyt.Hide()
    End Sub

    Private Sub cmdPaid_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaid.Click
        PanelPyt.Hide()
    End Sub

    Private Sub cmdAddtoGrid_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddtoGrid.Click
        If Val(txtPytPaidAmt.Text) > 0 Then
            ' Every row gets serial 1. An amount of zero or less, or an empty box, adds nothing,
            ' and the box is cleared only after a row is added.
            FillPytGrid(1, ComboBox1.SelectedValue, Me.ComboBox1.Text, Val(txtPytPaidAmt.Text))
            CalTotalPyt()
            txtPytPaidAmt.Text = ""
        End If
    End Sub

    Private Sub txtFirstName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        objFun.SetCase(txtFirstName)
    End Sub

    Private Sub tcPreFix_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPreFix.GotFocus
        ' F4 drops the combo's list open as soon as the title box takes focus.
        SendKeys.Send("{F4}")
    End Sub
    Private Sub txtMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged
    End Sub
    Private Sub tcDr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDr.SelectedIndexChanged
    End Sub
    Private Sub tcDr_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDr.LostFocus
        ' The fee is looked up only when a doctor with a positive id is selected; otherwise the
        ' fee box keeps its value.
        If Val(tcDr.SelectedValue) > 0 Then
            txtConsultationFee.Text = Val(objFun.FindField("ConsultantMaster", "ConsultantOPdRate", "ConsultantID", Val(tcDr.SelectedValue)))
        End If
    End Sub

    Private Sub tcPreFix_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPreFix.LostFocus

        ' The title is compared as exact text, so "Mr." and "Sh." give Male with "S/o", and "Miss"
        ' gives FeMale with "D/o".
        Dim bMale As Boolean = tcPreFix.Text = "Mr." Or tcPreFix.Text = "Sh."

        If bMale = True Then
            cmbSex.Text = "Male"
            cmbGradian.Text = "S/o"
            Exit Sub
        End If

        bMale = tcPreFix.Text = "Miss"

        If bMale = True Then
            cmbSex.Text = "FeMale"
            cmbGradian.Text = "D/o"
            Exit Sub
        End If

        ' Reached only for titles other than those above, so "Mrs." and "Smt." give FeMale with
        ' "W/o"; any other title leaves both boxes as they are.
        bMale = tcPreFix.Text = "Miss" Or tcPreFix.Text = "Mrs." Or tcPreFix.Text = "Smt."
        If bMale = True Then
            cmbSex.Text = "FeMale"
            cmbGradian.Text = "W/o"
        End If


    End Sub

    Private Sub tcPreFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPreFix.SelectedIndexChanged
    End Sub

    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
    End Sub

    Private Sub txtSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        ' Every key release opens the patient search ("SP"), starting from the trimmed text; the
        ' dialog leaves its choice in lSingleSearchId and lSingleSearchName.
        On Error Resume Next

        Dim frm As New frmSearchSingleItem
        frm.lTag = "SP"
        frm.lStartChar = Trim(txtSearch.Text)
        frm.txtName.Focus()
        frm.ShowDialog()
        frm.Dispose()
        lPatientId = lSingleSearchId
        txtSearch.Text = lSingleSearchName

        ' Loads the chosen patient's details and sends focus to the paid amount.
        ShowPatientInfoOnly(lSingleSearchId)

        txtPaid.Focus()
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged

    End Sub

    Private Sub txtState_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyUp
        On Error Resume Next

        ' The state search opens only while the box is empty, so once a state is filled in, typing
        ' no longer reopens it.
        If Len(txtState.Text) > 0 Then
            Exit Sub
        End If


        Dim frm As New frmSearchSingleItem
        frm.lTag = "SM"
        frm.lStartChar = Trim(txtState.Text)
        frm.txtName.Focus()
        frm.ShowDialog()
        frm.Dispose()
        ' The chosen state id is kept so that the district search can be filtered by it.
        lStateId = lSingleSearchId
        txtState.Text = lSingleSearchName

        txtDiscrict.Focus()

    End Sub

    Private Sub txtDiscrict_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDiscrict.KeyUp
        On Error Resume Next

        If Len(txtDiscrict.Text) > 0 Then
            Exit Sub
        End If


        Dim frm As New frmSearchSingleItem
        frm.lTag = "SD"
        ' Districts are limited to the state chosen in txtState_KeyUp, so the state has to be
        ' picked first.
        frm.lSearchFilterGroupId = lStateId
        frm.lStartChar = Trim(txtDiscrict.Text)
        frm.txtName.Focus()
        frm.ShowDialog()
        frm.Dispose()
        lDistrictID = lSingleSearchId
        txtDiscrict.Text = lSingleSearchName

        ' Moves on to the city once a district is chosen.
        txtCity.Focus()
    End Sub

    Private Sub txtDiscrict_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscrict.TextChanged

    End Sub
#End Region
End Class
