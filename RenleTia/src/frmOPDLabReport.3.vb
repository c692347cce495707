' Backs the OPD lab report form: it loads a saved lab order into the results grid, keeps a payment
' grid, cancels an order and finds a patient by mobile number. ShowLabTestSavedRecord resolves the
' visit and patient from lRegId, queries the tests of one lab order with normal ranges for the
' patient's sex, and passes each row to FillGridItems. FillGridItems rebuilds the ten data columns
' plus a trailing delete-image column, then calls SetGridColWidth and CalListTotal. The payment
' grid follows the same pattern through FillPytGrid and CalTotalPyt. Form-level fields such as
' lRegId, lPatientID, Boid, Id and the running totals are shared between these methods.
Imports MySql.Data.MySqlClient
Imports ZenleRio.modFunctions
Partial Public Class frmOPDLabReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the saved results of lab order pLabID into DataGridView1 and fills the remarks box,
    ''' using PSex to pick the normal ranges.
    ''' </summary>
    Private Sub ShowLabTestSavedRecord(ByVal pLabID, ByVal PSex)


        Dim lSql As String
        Dim lRSLab As DataTable
        Dim lVisitID As Long
        ' Looks up OPDID in OPDDetail by lRegId, then uses that visit to find the patient in
        ' OPDHeader.
        lVisitID = Val(objFun.FindField("OPDDetail", "OPDID", "OPDID", CStr(Val(lRegId))))

        lPatientID = Val(objFun.FindField("OPDHeader", "PatientID", "OPDID", CStr(Val(lVisitID))))

        ' Inner joins mean a test appears only if it has a normal-values row for the given sex and
        ' a unit. A missing text normal value comes back as '-'. The sex is escaped and the lab ID
        ' goes through Val, so both stay literal values. Sorting by group order and then test
        ' order keeps tests of one group together in the grid.
        lSql = " Select   L.LabHeadId,LabGroupDesc,LabHeadName,LabOPRate,LabIPDRate,L.LabGroupId,L.Notinuse,L.ServiceID, LowerValue , UpperValue, U.LABUNITID,U.LABUNITNAME,ifnull(OL.NormalValues,'-') TestNormalValue,OL.ACTUALVALUES,OL.LABOPID  " & _
        " From LabHeads L,LabGroupMaster G,LabHeadsNormalValues N,LabUnitMaster U,OPDLabDetail OL " & _
        " Where L.LabGroupID = G.LabGroupID And L.Branchid = G.Branchid " & _
        " And N.UnitID=U.LabUnitId and N.BRANCHID=U.BRANCHID AND N.SEX='" & MySqlHelper.EscapeString(Trim(PSex)) & "'" & _
        "   And L.LABHEADID=N.LabHeadID And L.Branchid=N.Branchid And Ol.LabHeadId=L.LABHEADID AND OL.BRANCHID=L.BRANCHID " & _
        " And LABOPID=" & Val(pLabID) & "  Order by g.disporder,l.disporder"


        lRSLab = objFun.GetDataTable(lSql)
        ' When the order has no matching rows, the grid, remarks and lab number fields are left
        ' untouched.
        If lRSLab.Rows.Count > 0 Then

            lLABOPDID = lRSLab.Rows(0).Item("LABOPID")
            lLABOPDNO = Trim(objFun.FindField("OPDLabHeader", "labno", "labopId", lRSLab.Rows(0).Item("LABOPID")))
            lLABOPDSRNO = Trim(objFun.FindField("OPDLabHeader", "labsrno", "labopId", lRSLab.Rows(0).Item("LABOPID")))
            txtRemarks.Text = Trim(objFun.FindField("OPDLabHeader", "TestRemarks", "labopId", lRSLab.Rows(0).Item("LABOPID")))

            ShowPatientInfoOnly(lPatientID)
            For i = 0 To lRSLab.Rows.Count - 1
                ' Passes 0 as the serial; FillGridItems computes its own.
                FillGridItems(0, lRSLab.Rows(i).Item("LabGroupDesc"), lRSLab.Rows(i).Item("LabHeadName"), lRSLab.Rows(i).Item("LABUNITNAME"), lRSLab.Rows(i).Item("LowerValue"), lRSLab.Rows(i).Item("UpperValue"), lRSLab.Rows(i).Item("ACTUALVALUES"), lRSLab.Rows(i).Item("TestNormalValue"), Val(lRSLab.Rows(i).Item("LabHeadId")), Val(lRSLab.Rows(i).Item("LABUNITID")))

            Next


        End If


    End Sub

    ''' <summary>
    ''' Appends one test row to DataGridView1 and re-applies the column layout, widths and totals on
    ''' every call.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pLabGroup As String, ByVal pLabHeadName As String, ByVal pUnit As String, ByVal pLB As String, ByVal pUB As String, ByVal pResult As String, ByVal pTestTextValue As String, ByVal pHeadidID As Long, ByVal pUnitID As Long)

        ' Any failing step is skipped silently, so a missing column or resource does not stop the
        ' row from being added.
        On Error Resume Next

        ' Setting ColumnCount below the current count drops columns from the end. This removes the
        ' image column added by the previous call, so only one image column remains and it sits at
        ' index 10.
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
        DataGridView1.Columns(9).Name = "Text Values" '09 apr 2013
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(8).Visible = False
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True

        ' The lSr argument is ignored. With AllowUserToAddRows off, three existing rows give
        ' serial 4.
        lSr = DataGridView1.RowCount + 1

        ' Values follow column order, not parameter order: the result comes before the lower
        ' bound, and the head ID sits between the lower and upper bounds. Numbers are stored as
        ' text.
        Dim row As String() = New String() {lSr, pLabGroup, pLabHeadName, pUnit, pResult, pLB, pHeadidID, pUB, pUnitID, pTestTextValue}
        DataGridView1.Rows.Add(row)


        Dim newTextandImageColumn As New DataGridViewImageColumn()

        Dim nImage As Image = My.Resources.dels
        newTextandImageColumn.Image = nImage

        DataGridView1.Columns.Add(newTextandImageColumn)

        newTextandImageColumn.HeaderText = "Image"
        newTextandImageColumn.Name = "img"
        newTextandImageColumn.DisplayIndex = DataGridView1.Columns.Count - 1

        objFun.SetGridFormatting(DataGridView1, 0, 0)

        SetGridColWidth()

        CalListTotal()

    End Sub


    ''' <summary>
    ''' Resets DataGridView1 to an empty ten-column layout. Column 6 is named DiscPer here, and
    ''' FillGridItems renames it Headid when rows are added.
    ''' </summary>
    Private Sub setGridDefault()

        On Error Resume Next

        DataGridView1.Columns.Clear()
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
        DataGridView1.Columns(9).Name = "Text Values" '09 apr 2013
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
        ' Widths are percentages of the grid width; an 800-pixel grid gives Sr. 40 and Test 200.
        ' The eight sized columns total 90%, and the hidden columns and image column keep their
        ' own widths.
        DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100 ' No WrapMode
        DataGridView1.Columns(2).Width = DataGridView1.Width * 25 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 15 / 100
        ' Keeps RowCount equal to the number of data rows, which FillGridItems uses for serial
        ' numbers.
        DataGridView1.AllowUserToAddRows = False

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' Index 10 is the delete-image column that FillGridItems appends after the ten data
        ' columns.
        If e.ColumnIndex = 10 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                ' The row removed is the first selected row, not one looked up from e.RowIndex.
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else
        End If

    End Sub


    ''' <summary>
    ''' Resets the bill accumulators and writes them to the total, discount, net, balance and paid
    ''' fields.
    ''' </summary>
    Private Sub CalListTotal()

        On Error Resume Next
        Dim i As Integer

        lListQtyTotal = 0
        lListAmtTotal = 0
        lTotalQtyRate = 0
        lDiscTotal = 0
        lSubTotal = 0
        lTotalGSTAmt = 0

        ' The loop only recomputes lRndOff from lListAmtTotal, which is 0 at this point, so
        ' lRndOff ends at 0. The fields then show the reset values: "0" for the service total and
        ' "0.00" elsewhere.
        For i = 0 To DataGridView1.Rows.Count - 1

            lRndOff = (Math.Round(lListAmtTotal, 0)) - lListAmtTotal
        Next

        txtServiceTotal.Text = lTotalQtyRate
        txtDiscount.Text = Format((lDiscTotal), "0.00")
        lblNetAmt.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        lblBillBalance.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        txtPaid.Text = Format(Math.Round(lSubTotal, 0), "0.00")




    End Sub

    ''' <summary>
    ''' Marks the current order as cancelled in SALEHEADER after asking for a reason.
    ''' </summary>
    Private Sub CancelOrder()

        Dim lSql As String
        Dim lBillDateTime As String
        lBillDateTime = Date.Now.ToString("yyyy-MM-dd HH:mm")
        lInvTime = Date.Now.ToString("HH:mm")
        ' InputBox also returns an empty string when the user presses Cancel, so dismissing the
        ' prompt aborts without any update.
        Dim lReason As String = InputBox("Please Enter reason for Cancellation", "")
        If Len(lReason) = 0 Then
            MsgBox("Please Enter reason for Cancelation" & vbCrLf & "Please try Again")
            Exit Sub
        End If

        Try


            lInvoiceID = objFun.GetNextIdbyTable("INVOICEID", "SALEHEADER", "")
            lInvoiceNo = objFun.GetNextIdbyTable("INVOICENO", "SALEHEADER", "")

            ' The reason is escaped. The row is keyed by branch Boid and KOTID Id, and it is
            ' flagged with CancelKOT=1 rather than deleted.
            lSql = "Update SALEHEADER Set CancelKOT=1  ,CancelKOTRemarks='" & MySqlHelper.EscapeString(lReason) & "'"


            lSql = lSql & " Where Branchid=" & Boid & " And KOTID=" & Id
            objFun.SaveStrSqlFun(lSql)


            MsgBox("Order Cancelled")
            ' The form closes only when the update succeeds; an exception shows its message and
            ' leaves the form open.
            Me.Close()

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Gives cmdSave a crimson background with white text; other buttons are left unchanged.
    ''' </summary>
    Private Sub setButtonColors(ByVal pName As Button)


        Dim lColor As Color

        If pName.Name = "cmdSave" Then

            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White

        ElseIf pName.Name = "cmdPrintKOT" Then
        End If
    End Sub

    Private Sub pnlItems_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs)

        Me.Close()
    End Sub

    Private Sub setcontrol()


    End Sub

    Private Sub cmdCancelOrder_Click(sender As System.Object, e As System.EventArgs)

        ' DefaultButton2 makes No the default choice, so pressing Enter does not cancel the order.
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CancelOrder()
        End If

    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs)
        ' Change due is net amount minus amount paid; net 500 and paid 700 give -200.00.
        lblReturn.Text = Format(Val(lblNetAmt.Text) - Val(txtPaid.Text), "0.00")
    End Sub
    ''' <summary>
    ''' Appends one payment row (serial, pay-mode ID, pay mode, amount) to DataGridView3 and
    ''' restyles the grid.
    ''' </summary>
    Private Sub FillPytGrid(ByVal lSr As Integer, ByVal pPayModeID As Integer, ByVal pPayMode As String, ByVal pPaidAmt As Integer)

        On Error Resume Next
        ' As in FillGridItems, trimming to four columns drops the previous image column before a
        ' new one is added at index 4.
        DataGridView3.ColumnCount = 4

        DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView3.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim lPad As New Padding(4, 4, 2, 4)
        DataGridView3.RowTemplate.DefaultCellStyle.Padding = lPad
        objFun.SetGridRowHeight(DataGridView3)

        ' The serial is used as given, and the amount arrives as an Integer, so any fraction is
        ' already gone.
        Dim row As String() = New String() {lSr, pPayModeID, pPayMode, pPaidAmt}

        DataGridView3.Rows.Add(row)
        Dim newTextandImageColumn As New DataGridViewImageColumn()

        Dim nImage As Image
        ' Copying into a new Bitmap and disposing the loaded image releases del.png, so the file
        ' is not held open.
        Using lTmpImage As Image = Image.FromFile(lImgFolderPath & "del.png")
            nImage = New Bitmap(lTmpImage)
        End Using
        newTextandImageColumn.Image = nImage

        DataGridView3.Columns.Add(newTextandImageColumn)

        newTextandImageColumn.HeaderText = "Image"
        newTextandImageColumn.Name = "img"
        ' The serial and pay-mode ID columns are kept but hidden.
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

        DataGridView3.DefaultCellStyle.Font = New Drawing.Font("Century Gothic", 11)

    End Sub
    ''' <summary>
    ''' Totals the payment grid and derives the bill balance.
    ''' </summary>
    Private Sub CalTotalPyt()

        Dim lTotalPayAmt As Double
        Dim i As Integer
        lTotalPayAmt = 0

        For i = 0 To DataGridView3.Rows.Count - 1
            lTotalPayAmt = lTotalPayAmt + Val(DataGridView3.Rows(i).Cells(3).Value)
        Next
        txtGrdPytTotal.Text = lTotalPayAmt
        txtPaid.Text = lTotalPayAmt
        ' Format returns text, and subtracting the discount turns it back into a number. Service
        ' 1000, paid 600 and discount 50 give "400.00" minus 50, shown as 350.
        lblBillBalance.Text = Format((Val(txtServiceTotal.Text) - Val(lTotalPayAmt)), "0.00") - Val(txtDiscount.Text)

    End Sub

    Private Sub txtPatientID_TextChanged(sender As Object, e As System.EventArgs) Handles txtPatientID.TextChanged

    End Sub

    ''' <summary>
    ''' Finds patients by mobile number within the branch, lets the user pick one, then shows that
    ''' patient's registration or basic details.
    ''' </summary>
    Private Sub ShowPatientData()

        Dim lSql As String

        lSql = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,Mobileno,"
        lSql = lSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        lSql = lSql & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1,  "
        lSql = lSql & " CITYNAME, P.dob, P.PATIENTEMAIL"
        lSql = lSql & " FROM PatientMaster P "

        ' Val keeps the mobile number numeric; text that does not start with digits becomes 0.
        lSql = lSql & " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid

        lSql = lSql & " "

        Dim frm As frmPatientMatchingRecords
        frm = New frmPatientMatchingRecords
        frm.lStrSql = lSql
        ' The dialog returns the chosen patient through its lRegId field; 0 or less means nothing
        ' was picked.
        frm.ShowDialog()
        lPatientID = frm.lRegId
        frm.Dispose()
        If lPatientID > 0 Then
            ' A patient with a Registration row gets the full registration view, and others get
            ' patient details only.
            lRegId = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientID))
            If lRegId > 0 Then
                ShowRegistration(0, lPatientID)
            Else
                ShowPatientInfoOnly(lPatientID)
            End If

        End If

    End Sub


End Class
