' Holds lab-report form logic that builds the editable test-result grid and the payment grid,
' totals them into the bill text boxes, cancels an order, and loads patient and admission details
' chosen by mobile number. Grid rows are added through FillGridItems and FillPytGrid, and each add
' or delete is followed by a totals routine that writes form-level totals into the text boxes.
' Patient lookup runs through a matching-records dialog, then either ShowRegistration or
' PatientIPDID with ShowPatientInfoOnly. These methods share form-level fields such as lPatientID,
' lRegId, Boid and the running totals.
Imports RKLib.ExportData
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml
Partial Public Class frmIPDLabReport
    Inherits System.Windows.Forms.Form

    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pLabGroup As String, ByVal pLabHeadName As String, ByVal pUnit As String, ByVal pLB As String, ByVal pUB As String, ByVal pResult As String, ByVal pTestTextValue As String, ByVal pHeadidID As Long, ByVal pUnitID As Long)
        ' Any failing statement is skipped and the next one runs, so a bad value or missing
        ' resource leaves the row or formatting partly applied instead of raising an error.
        On Error Resume Next


        '.. Add the columns to the table with custom headers.
        DataGridView1.ColumnCount = 10

        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "Group Name"
        DataGridView1.Columns(2).Name = "Test"
        DataGridView1.Columns(3).Name = "Unit"
        DataGridView1.Columns(4).Name = "Results"
        DataGridView1.Columns(5).Name = "Normal LB"
        DataGridView1.Columns(6).Name = "Headid"
        DataGridView1.Columns(7).Name = "Normal UB"
        DataGridView1.Columns(8).Name = "UnitID"
        DataGridView1.Columns(9).Name = "Text Values"

        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(8).Visible = False

        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True


        ' The lSr argument is replaced by the grid's row count plus one, so with three rows
        ' already present the new row is numbered 4.
        lSr = DataGridView1.RowCount + 1
        ' Values go in column order, not parameter order: result sits at index 4, lower bound at
        ' 5, hidden head ID at 6, upper bound at 7, hidden unit ID at 8 and text values at 9.
        Dim Row1() As String = {lSr, pLabGroup, pLabHeadName, pUnit, pResult, pLB, pHeadidID, pUB, pUnitID, pTestTextValue}
        Dim lvItm As DataGridViewRow

        lvItm = New DataGridViewRow()

        DataGridView1.Rows.Add(Row1)

        ' The delete-image column goes after the ten text columns, so its index is 10, which is
        ' the index the cell-click handler checks.
        Dim imgCel As DataGridViewImageColumn = New DataGridViewImageColumn()
        Dim imgColSend As System.Drawing.Image = My.Resources.dels
        imgCel.Image = imgColSend
        DataGridView1.Columns.Add(imgCel)
        imgCel.HeaderText = "Image"
        imgCel.Name = "img"
        imgCel.DisplayIndex = DataGridView1.Columns.Count - 1

        objFun.SetGridFormatting(DataGridView1, 0, 0)
        SetGridColWidth()
        CalListTotal()
    End Sub
    Private Sub setGridDefault()
        On Error Resume Next


        '.. Add the columns to the table with custom headers.
        DataGridView1.Columns.Clear()
        ' Clearing first and then setting ColumnCount rebuilds the same ten-column layout from
        ' scratch; columns 6 and 8 stay hidden and columns 0, 1, 5 and 7 are read-only, as in
        ' FillGridItems.
        DataGridView1.ColumnCount = 10

        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "Group Name"
        DataGridView1.Columns(2).Name = "Test"
        DataGridView1.Columns(3).Name = "Unit"
        DataGridView1.Columns(4).Name = "Results"
        DataGridView1.Columns(5).Name = "Normal LB"
        DataGridView1.Columns(6).Name = "DiscPer"
        DataGridView1.Columns(7).Name = "Normal UB"
        DataGridView1.Columns(8).Name = "UnitID"
        DataGridView1.Columns(9).Name = "Text Values"

        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(8).Visible = False

        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True


        SetGridColWidth()
    End Sub

    Private Sub SetGridColWidth()
        On Error Resume Next

        ' Widths are percentages of the grid's width, assigned to an integer: on an 800-pixel grid
        ' column 0 gets 40 and column 2 gets 200. Hidden columns 6 and 8 are not sized, and the
        ' listed shares add up to 90 percent.
        DataGridView1.Columns(0).Width = ((DataGridView1.Width * 5) / 100)
        DataGridView1.Columns(1).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns(2).Width = ((DataGridView1.Width * 25) / 100)
        DataGridView1.Columns(3).Width = ((DataGridView1.Width * 5) / 100)
        DataGridView1.Columns(4).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns(5).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns(7).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns(9).Width = ((DataGridView1.Width * 15) / 100)
        ' With the new-row placeholder turned off, RowCount counts only real rows, which the
        ' serial number in FillGridItems relies on.
        DataGridView1.AllowUserToAddRows = False

    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Column 10 is the delete-image column; after a Yes answer the first selected row is
        ' removed and totals are recomputed.
        If e.ColumnIndex = 10 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else

        End If
    End Sub
    Private Sub CalListTotal()
        On Error Resume Next
        ' All running totals are reset to zero before being written out, so the text boxes show
        ' the values these fields hold after the reset.
        lListQtyTotal = 0
        lListAmtTotal = 0
        lTotalQtyRate = 0
        lDiscTotal = 0
        lSubTotal = 0
        lTotalGSTAmt = 0
        Dim J As Integer
        For J = 0 To DataGridView1.Rows.Count - 1
            ' lRndOff is the whole-number rounding of the list total minus the total itself; a
            ' total of 12.4 would give -0.4.
            lRndOff = Math.Round(lListAmtTotal, 0) - lListAmtTotal
        Next
        txtServiceTotal.Text = lTotalQtyRate
        txtDiscount.Text = Format(lDiscTotal, "0.00")
        ' Net amount, bill balance and paid all show the subtotal rounded to a whole number with
        ' two decimals, so 0 displays as "0.00".
        lblNetAmt.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        lblBillBalance.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        txtPaid.Text = Format(Math.Round(lSubTotal, 0), "0.00")
    End Sub

    Private Sub CancelOrder()
        Dim lDateTime As String = Date.Now.ToString("yyyy-MM-dd HH:mm")
        lInvTime = (Date.Now.ToString("HH:mm"))
        Dim lReason As String = InputBox("Please Enter reason for Cancellation", "")
        ' InputBox returns an empty string when the user cancels or types nothing, and both cases
        ' stop before the database is touched.
        If Len(lReason) = 0 Then
            MsgBox("Please Enter reason for Cancelation" + vbCrLf + "Please try Again")
            Exit Sub
        End If
        Try
            ' The next invoice ID and number are read into form fields before the cancellation
            ' update runs.
            lInvoiceID = objFun.GetNextIdbyTable("INVOICEID", "SALEHEADER", "")
            lInvoiceNo = objFun.GetNextIdbyTable("INVOICENO", "SALEHEADER", "")

            ' Backslashes and single quotes in the reason are doubled so the text can sit inside
            ' the quoted SQL literal; the update marks the SALEHEADER rows of branch Boid and KOT
            ' Id.
            Dim lStrsql As String = "Update SALEHEADER Set CancelKOT=1  ,CancelKOTRemarks='" + lReason.Replace("\", "\\").Replace("'", "''") + "'"
            lStrsql = lStrsql & " Where Branchid=" & Boid & " And KOTID=" & Id
            objFun.SaveStrSqlFun(lStrsql)

            MsgBox("Order Cancelled")
            Me.Close()

        Catch ex As Exception
            ' On any failure the message is shown and the form stays open.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub setButtonColors(ByVal pName As Button)
        Dim lColor As Color
        ' Only the button named cmdSave is recoloured; the other two names match branches that
        ' change nothing.
        If pName.Name = "cmdSave" Then
            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White
        ElseIf pName.Name = "cmdCancelOrder" Then
        ElseIf pName.Name = "cmdPrintKOT" Then

        End If
    End Sub


    Private Sub pnlItems_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub setcontrol()

    End Sub
    Private Sub cmdCancelOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' DefaultButton2 makes No the default answer, so pressing Enter does not cancel;
        ' CancelOrder then asks for the reason.
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            CancelOrder()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Change due is net amount minus paid, and Val reads non-numeric text as 0: net 500 and
        ' paid 600 gives "-100.00".
        lblReturn.Text = Format(Val(lblNetAmt.Text) - Val(txtPaid.Text), "0.00")
    End Sub

    Private Sub FillPytGrid(ByVal lSr As Integer, ByVal pPayModeID As Integer, ByVal pPayMode As String, ByVal pPaidAmt As Integer)
        On Error Resume Next
        ' The four text columns hold serial, pay-mode ID, pay-mode name and paid amount; the image
        ' column added below becomes index 4.
        DataGridView3.ColumnCount = 4
        DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView3.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim lPadding As New Padding(4, 4, 2, 4)
        DataGridView3.RowTemplate.DefaultCellStyle.Padding = lPadding
        objFun.SetGridRowHeight(DataGridView3)
        Dim Row1() As String = {lSr, pPayModeID, pPayMode, pPaidAmt}
        Dim lvItm As DataGridViewRow
        lvItm = New DataGridViewRow
        DataGridView3.Rows.Add(Row1)
        Dim col As DataGridViewImageColumn = New DataGridViewImageColumn()
        ' lImgFolderPath must end with a path separator because the file name is appended
        ' directly. The file is closed once its copy is made.
        Dim lFile As System.Drawing.Image
        Using lTmpImage As System.Drawing.Image = System.Drawing.Image.FromFile(lImgFolderPath & "del.png")
            lFile = New System.Drawing.Bitmap(lTmpImage)
        End Using
        col.Image = lFile
        DataGridView3.Columns.Add(col)
        col.HeaderText = "Image"
        col.Name = "img"

        ' Serial and pay-mode ID are zero-width and hidden, so only name, amount and the delete
        ' image show; CalTotalPyt reads the amount from index 3.
        DataGridView3.Columns(0).Width = 0
        DataGridView3.Columns(1).Width = 0
        DataGridView3.Columns(2).Width = ((DataGridView3.Width * 40) / 100)
        DataGridView3.Columns(3).Width = ((DataGridView3.Width * 20) / 100)
        DataGridView3.Columns(4).Width = ((DataGridView3.Width * 15) / 100)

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
        DataGridView3.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 11)

    End Sub

    Private Sub CalTotalPyt()
        Dim lAmount As Double = 0
        Dim J As Integer
        For J = 0 To DataGridView3.Rows.Count - 1
            ' Val turns an empty or non-numeric amount cell into 0, so such a row adds nothing.
            lAmount = lAmount + Val(DataGridView3.Rows(J).Cells(3).Value)
        Next
        txtGrdPytTotal.Text = lAmount
        txtPaid.Text = lAmount
        ' The balance is formatted to two decimals, converted back to a number and then reduced by
        ' the discount, so the text loses the fixed decimals: service 1000, payments 600 and
        ' discount 50 give "350".
        lblBillBalance.Text = CDbl(Format(Val(txtServiceTotal.Text) - Val(lAmount), "0.00")) - Val(txtDiscount.Text)
    End Sub

    Private Sub txtPatientID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPatientID.TextChanged


    End Sub

    Private Sub ShowPatientData()

        Dim lStrSql As String = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,Mobileno,"
        lStrSql += " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        lStrSql += " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1,  "
        lStrSql += " CITYNAME, P.dob, P.PATIENTEMAIL"
        lStrSql += " FROM PatientMaster P "
        ' Val makes the mobile number numeric, so non-numeric text searches for 0; the match is
        ' also limited to branch Boid.
        lStrSql += " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid
        lStrSql += " "

        Dim FRef As New frmPatientMatchingRecords
        FRef.lStrSql = lStrSql
        ' The matching-records dialog runs the query and returns the chosen patient in its lRegId
        ' field, read back before the dialog is disposed.
        FRef.ShowDialog()

        lPatientID = FRef.lRegId
        FRef.Dispose()

        If lPatientID > 0 Then
            ' A patient with a Registration row is shown through ShowRegistration; otherwise the
            ' admission chosen by PatientIPDID is loaded.
            lRegId = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientID))
            If lRegId > 0 Then
                ShowRegistration(0, lPatientID)
            Else
                ShowPatientInfoOnly(PatientIPDID(lPatientID))
            End If
        End If
    End Sub
    ''' <summary>
    ''' The admission ShowPatientInfoOnly loads for a patient chosen by mobile number or search: the
    ''' one still open (not discharged) in this branch, else the latest; 0 when there is none.
    ''' </summary>
    Private Function PatientIPDID(ByVal pPatientID As Long) As Long
        ' The sort key counts a null discharge flag as not discharged and puts open admissions
        ' first, then the highest IPDID: with IPD 10 discharged and IPD 8 open, 8 is returned.
        Dim dt As DataTable = GetTableP("Select IPDID From IPDHeader Where PatientID=@p0 And Branchid=@p1 Order by ifnull(DISCHARGEFLAG,'N')='N' Desc, IPDID Desc Limit 1", pPatientID, Boid)
        If dt.Rows.Count = 0 Then Return 0
        ' The IPDID value is converted to Long on return.
        Return dt.Rows(0)("IPDID")
    End Function
    Private Sub ShowPatientInfoOnly(ByVal pIPDID As Long)
        ' Any runtime error jumps to L0, shows its description and leaves the remaining fields
        ' untouched.
        On Error GoTo L0
        Dim dt As DataTable
        Dim lStrSql As String = " Select P.PatientId,P.PatientCode, P.PREFIX , P.PATIENTNAME  AS NAME,"
        lStrSql = lStrSql & "    P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS , "
        lStrSql = lStrSql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,  P.GPREGIX, P.GARDIANNAME as GName ,"
        lStrSql = lStrSql & " ADDRESS2, PHONE1,d.deptName, "
        lStrSql = lStrSql & " PHONE2,MOBILENO,P.RELIGIONID,"
        lStrSql = lStrSql & " P.COUNTRYID,OCCUPATION, "
        lStrSql = lStrSql & " CITYNAME,  REFDRID,DRINCHARGEID,"
        lStrSql = lStrSql & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,"
        lStrSql = lStrSql & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid , "
        lStrSql = lStrSql & " oldIPDNO,IPDID,IPDDATE,ADMISSIONDATE,  "
        lStrSql = lStrSql & " P.FIRSTNAME,P.LASTNAME,"
        ' The insurance name comes from a subquery, so an admission without a matching insurer
        ' still returns a row with a null name.
        lStrSql = lStrSql & " ( Select INSURANCECOMPNAME FROM insurancemaster I WHERE I.INSURANCEID=R.InsuranceID and I.branchid=R.Branchid) as IName,DISCHARGEFLAG,  "
        lStrSql = lStrSql & "  billno,billsrno,ifnull(billdate,'Null') as BillDate,ifnull(discharged,'Null') as discharged,billtime,DISCHARGETIME,  "
        lStrSql = lStrSql & " dischargeNote,R.INSURANCEID"

        ' These are inner joins on branch, so the admission returns a row only when its
        ' consultant, panel, IPD type and department all exist; otherwise no row comes back and
        ' the form keeps its previous values.
        lStrSql = lStrSql & " from PatientMaster P,ipdheader R ,"
        lStrSql = lStrSql & " ConsultantMaster C,PanelMaster N,IPDTYPE O,Departmentmaster d "

        lStrSql = lStrSql & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        lStrSql = lStrSql + "  And R.IPDID=" & Val(pIPDID) & " "
        lStrSql = lStrSql + " and r.Branchid=" & Boid & " "
        lStrSql = lStrSql & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        lStrSql = lStrSql & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        lStrSql = lStrSql & " AND R.IPDTYPE=O.IPDTYPEID AND R.BRANCHID=O.BRANCHID  "

        dt = objFun.GetDataTable(lStrSql)

        If dt.Rows.Count > 0 Then

            tcPreFix.Text = objFun.CheckNullSetValue(dt.Rows(0)("PREFIX"), "S")
            ' Any sex value other than "M", including an empty one, is shown as "FeMale".
            If objFun.CheckNullSetValue(dt.Rows(0)("SEX"), "S") = "M" Then
                cmbSex.Text = "Male"
            Else
                cmbSex.Text = "FeMale"
            End If
            cmbGradian.Text = objFun.CheckNullSetValue(dt.Rows(0)("GPREGIX"), "S")

            lPatientID = objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N")
            txtPatientID.Text = lPatientID
            txtMobile.Text = objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N")

            lPatientID = objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N")
            lPatientName = objFun.CheckNullSetValue(dt.Rows(0)("Name"), "S")
            txtGName.Text = objFun.CheckNullSetValue(dt.Rows(0)("GName"), "S")
            txtAgeY.Text = objFun.CheckNullSetValue(dt.Rows(0)("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEDAYS"), "N")

            lDeptId = objFun.CheckNullSetValue(dt.Rows(0)("DeptID"), "N")

            txtDept.Text = objFun.CheckNullSetValue(dt.Rows(0)("deptName"), "N")

            ' When no separate first name is stored, the full patient name goes in the first-name
            ' box and the last-name box is cleared.
            If IsDBNull(dt.Rows(0)("FirstName")) Then
                txtFirstName.Text = objFun.CheckNullSetValue(dt.Rows(0)("Name"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(dt.Rows(0)("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(dt.Rows(0)("LastName"), "S")
            End If
            cmbSex.Text = If(objFun.CheckNullSetValue(dt.Rows(0)("Sex"), "S") = "M", "Male", "FeMale")
            txtAdd.Text = objFun.CheckNullSetValue(dt.Rows(0)("address1"), "S")

            ' Patient ID and mobile boxes are locked once a patient is loaded.
            txtPatientID.Enabled = False
            txtMobile.Enabled = False

            ' Panel, insurance and doctor IDs are kept in form fields, and their names are shown
            ' in the text boxes.
            lPanelID = objFun.CheckNullSetValue(dt.Rows(0)("PanelID"), "N")
            txtPanel.Text = objFun.CheckNullSetValue(dt.Rows(0)("PanelName"), "N")
            lInsuranceID = objFun.CheckNullSetValue(dt.Rows(0)("INSURANCEID"), "N")
            txtIns.Text = objFun.CheckNullSetValue(dt.Rows(0)("IName"), "N")
            lDrId = objFun.CheckNullSetValue(dt.Rows(0)("DRINCHARGEID"), "N")
            txtConsultantName.Text = objFun.CheckNullSetValue(dt.Rows(0)("CName"), "N")
        End If

        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
End Class
