' Bills services against an IPD record, or lab services when IsLabBilling is nonzero. Service
' lines go to IPDDETAIL and receipts go to PAYMENTDETAIL through MySQL. Before Load the caller
' sets Mode, lIPDID, lPaymentID and IsLabBilling: Mode 2 reloads a saved receipt's lines through
' ShowRecord, and any other mode shows the admission header through ShowRegistration. Lines reach
' DataGridView1 through FillGridItems from the service search, the package search or cmdAdd, and
' CellValidated and CalListTotal keep row amounts and the total labels in step. Button4 opens the
' payment panel, whose DataGridView3 total becomes txtPaid, and SaveRecord then writes lines and
' payments, prints the receipt and closes the form.
Imports MySql.Data.MySqlClient

Public Class frmIPDBilling
    ''' <summary>
    ''' Running totals that CalListTotal resets to zero and rebuilds from the grid on every pass.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0
    Dim lTotalQtyRate As Double
    Dim lDiscTotal As Double
    Dim lSubTotal As Double
    Dim lTotalGSTAmt As Double
    Dim lRndOff As Double
    Dim lTotalNetAmount
    Dim ltmpButtonWidth As Long
    Dim lNextPostion As Long
    Dim lRowCntr As Long = 0
    ''' <summary>
    ''' Read only by CancelOrder, as the KOTID of the SALEHEADER row that it flags as cancelled.
    ''' </summary>
    Public Id As Long
    ''' <summary>
    ''' Load keeps 2 as edit and forces any other value to 1; SaveRecord branches on these same two
    ''' values.
    ''' </summary>
    Public Mode As Short ' Mode would be new or edit
    Dim lKotNo As Long
    Dim lSrNo As Integer = 1
    ''' <summary>
    ''' Cell indices into DataGridView1's 25 text columns, 0 to 24. The Del image column that
    ''' FillGridItems and ShowRecord append sits at index 25, which SetGridColWidth and
    ''' CellContentClick address by number.
    ''' </summary>
    Const Col_srno As Integer = 0
    Const Col_ItemName As Integer = 1
    Const Col_Qty As Integer = 2
    Const Col_Rate As Integer = 3
    Const Col_Amount As Integer = 4
    Const Col_ItemID As Integer = 5
    Const Col_DiscPer As Integer = 6
    Const Col_DiscAmount As Integer = 7
    Const Col_BasicAmt As Integer = 8
    Const Col_GST As Integer = 9
    Const Col_GSTID As Integer = 10
    Const Col_GSTPER As Integer = 11
    Const Col_GSTAmt As Integer = 12
    Const Col_IGSTPER As Integer = 13
    Const Col_IGSTAMT As Integer = 14
    Const Col_CGSTPER As Integer = 15
    Const Col_CGSTAMT As Integer = 16
    Const Col_SGSTPER As Integer = 17
    Const Col_SGSTAMT As Integer = 18
    Const Col_NetAmount As Integer = 19
    Const Col_DrID As Integer = 20
    Const Col_DrName As Integer = 21
    Const Col_DrCutPer As Integer = 22
    Const Col_DrCutAmt As Integer = 23
    Const Col_PaymentID As Integer = 23
    Const Col_PaidAmt As Integer = 24
    ''' <summary>
    ''' Scratch amounts shared by FillGridItems and CellValidated; as form fields they keep whatever
    ''' the last call left in them.
    ''' </summary>
    Dim lAmt, lDiscAmt, lBasicAmt As Double
    Dim lNetAmt As Double
    ''' <summary>
    ''' Form-level loop counter shared by SaveRecord and PopulatePackage.
    ''' </summary>
    Dim i As Integer
    Dim lKOTDtTime As DateTime
    Dim lKOTTime As String
    Public lInvoiceID As Long
    Dim lInvTime As String
    Dim lInvoiceNo As Long
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    Dim cmd As MySqlCommand
    Dim lGSTAmt, lGSTPer, lSGSTPER, LSGSTAMT, lCgstPer As Double
    Dim lCgstAmt As Double
    Dim lProductStr As String
    Dim lItemRate As Double
    Dim lOrigionalItemName As String
    Public lPaymentID As Long
    Dim lPaymentNo As Long
    Dim lPatientID, lRegId As Long
    ''' <summary>
    ''' Set by the caller before Load; ShowRegistration overwrites it with the IPDID it reads back
    ''' from IPDHEADER.
    ''' </summary>
    Public lIPDID As Long
    Dim lIPDNo As Long
    Dim lIPDSrNO As String
    Dim OPDTag, lPatientName, lGName As String
    ''' <summary>
    ''' Consultant in charge, loaded by ShowRegistration; SaveRecord writes it as CONSULTANTID on
    ''' every line, so it stays 0 when no registration was loaded.
    ''' </summary>
    Dim lDrId As Long
    Dim ldrName As String
    Dim lPanelID As Long
    Dim lPanelName As String
    Dim lInsuranceID As Long
    Dim lInsuranceName As String
    Dim lOpdtypeId As Long
    Dim lOPtype As String
    Dim lPatientAddress As String
    Dim lPatientAgeYrs, lPatientAgeMnth, lPatientAgeDays As Long
    Dim lDeptId As Long
    Dim lDeptName As String
    Dim lServiceId, lPackageId As Long
    ''' <summary>
    ''' Nonzero switches TRANSNAME to LAB and the search tags to LS/LP, and the value is stored as
    ''' IPDLabBilling on payment rows.
    ''' </summary>
    Public IsLabBilling As Long
    Private Sub frmIPDBilling_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is replaced by whatever key objFun.KeyPressed returns for the active control, and
        ' SendKeys replays that key, so the helper decides where Enter moves.
        If (e.KeyCode = Keys.Enter) Then SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
    End Sub
    Private Sub frmIPDBilling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lStrSql As String
        ' ComboBox1 shows PYTTYPE and keeps PYTMODEID as its value; cmdAddtoGrid takes that value
        ' as the mode ID of each payment row.
        lStrSql = "SELECT      PYTMODEID,  PYTTYPE FROM    paymentmode "
        objFun.FillCombo((lStrSql), ComboBox1, "PYTTYPE", "PYTMODEID")
        setcontrol()
        ' The grid columns must exist before ShowRecord or any search adds rows, because those
        ' write cells by index.
        setGridDefault()
        ' In edit mode the lines saved under lPaymentID are reloaded. Otherwise the header is
        ' shown only when a positive lIPDID was passed in.
        If Mode = 2 Then
            Mode = 2
            ShowRecord(lIPDID, lPaymentID)
        Else
            Mode = 1
            If Val(lIPDID) > 0 Then
                ShowRegistration(lIPDID)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Writes the grid to the database on the shared connection adocn, then prints and closes. New
    ''' mode takes a fresh PaymentID and receipt number; edit mode deletes the lines stored under
    ''' the current IPDID and PaymentID and inserts the grid again under that same PaymentID. The
    ''' statements run one by one through cmd with no transaction, so a failure partway leaves the
    ''' rows already executed in place.
    ''' </summary>
    Private Sub SaveRecord()
        cmd = New MySqlCommand
        cmd.Connection = adocn
        Dim lStrSql1 As String
        If Mode = 1 Then
            ' Only the ReceiptNo lookup is filtered, so receipt numbers run per branch (Boid) and
            ' financial year (lFyId), while PaymentID runs across the whole table.
            lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
            lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            ' Receipt label: R followed by the receipt number passed through objFun.Pad with width
            ' 6, side "L" and fill "0".
            lIPDSrNO = "R" & Trim(objFun.Pad(CStr(lPaymentNo), 6, "L", "0"))
        ElseIf Mode = 2 Then
            ' Edit replaces rather than updates. Every line of this receipt is removed first, so
            ' rows deleted from the grid also disappear from IPDDETAIL.
            lStrSql1 = "Delete From IPDDetail Where branchid=" & Boid & " And IPDID=" & Val(lIPDID) & " And PaymentID=" & Val(lPaymentID)
            cmd.CommandText = lStrSql1
            cmd.ExecuteNonQuery()
        End If

        'For Line No
        For i = 0 To DataGridView1.RowCount - 1
            ' Only rows with a positive rate (cell 3) are stored; a zero-rate line stays in the
            ' grid but is not saved.
            If Val(DataGridView1.Rows(i).Cells(3).Value) > 0 Then
                ' Cells map by index: 5 service ID, 2 quantity, 3 rate (also stored as
                ' ORGIONALRATE), 4 amount, 6 and 7 discount percent and amount, and 8 the basic
                ' amount after discount into NETAMT. Col_NetAmount goes into AMTPAID, and
                ' PACKAGEID and LineNo are written as 0.
                lStrSql1 = " Insert into  IPDDETAIL(" & _
                    "IPDID,IPDDATE,BRANCHID,CompanyId,userId,EDATE,SERVICEID, " & _
                     "QUANTITY ,Rate,Amount,ORGIONALRATE,DISCPER,DISCAMT,NETAMT,CONSULTANTID,CONSULTANTCUTPER , " & _
                     "CONSULTANTCUTAMT,PACKAGEID,LineNo,AMTPAID,REPEATORDERTYPE,PaymentId,discremarks,discrctno  ) " & _
                     "values ('" & Val(lIPDID) & "','" & _
                     Format(dtpkOPDate.Value, DateFormatMySqlSave) & "','" & _
                     Boid & "','" & CompanyID & "', '" & lUserId & "','" & _
                     Format(dtpkOPDate.Value, DateFormatMySqlSave) & "'," & Val(Val(DataGridView1.Rows(i).Cells(5).Value)) & ",  " & _
                      Val(DataGridView1.Rows(i).Cells(2).Value) & "," & Val(DataGridView1.Rows(i).Cells(3).Value) & ", " & _
                      Val(DataGridView1.Rows(i).Cells(4).Value) & ",'" & Val(DataGridView1.Rows(i).Cells(3).Value) & "', " & _
                      Val(DataGridView1.Rows(i).Cells(6).Value) & "," & Val(DataGridView1.Rows(i).Cells(7).Value) & ", " & _
                      Val(DataGridView1.Rows(i).Cells(8).Value) & "," & _
                     Val(lDrId) & ", " & _
                     Val(DataGridView1.Rows(i).Cells(Col_DrCutPer).Value) & _
                    ",'" & Val(ldrName) & "', " & Val(0) & ",0," & Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value) & _
                    ", 'N'," & lPaymentID & ",'-','-')"
                cmd.CommandText = lStrSql1
                cmd.ExecuteNonQuery()
            End If
        Next
        Dim lExt As String
        ' TRANSNAME on each payment row is LAB when IsLabBilling is nonzero and IPD otherwise.
        If IsLabBilling > 0 Then
            lExt = "LAB"
        Else
            lExt = "IPD"
        End If


        ' Keeps the lines' PaymentID for the receipt print, because the payment loop below
        ' reassigns lPaymentID.
        Dim lLinesPaymentID As Long = lPaymentID
        ' Payments are written only for a new bill; an edit rewrites the lines and leaves
        ' PAYMENTDETAIL as it was.
        If Mode = 1 Then
            ' When the payment grid has rows, one PAYMENTDETAIL row is inserted per positive
            ' amount, so a grid whose amounts are all 0 writes none. With an empty grid, a single
            ' row carries txtPaid with the default mode instead.
            If DataGridView3.Rows.Count > 0 Then
                For i = 0 To DataGridView3.RowCount - 1
                    If Val(DataGridView3.Rows(i).Cells(3).Value) > 0 Then
                        ' Each payment row allocates its own PaymentID and receipt number; the
                        ' first gets the lines' PaymentID, whose receipt is printed below.
                        lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
                        lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")

                        lIPDSrNO = "RI" & Trim(objFun.Pad(CStr(lPaymentNo), 8, "L", "0"))
                        lStrSql1 = "INSERT INTO  PAYMENTDETAIL (TRANSID,  PaymentTypeID,PaymentModeID,"
                        lStrSql1 = lStrSql1 & "   PAIDAMOUNT, CHQNO,  "
                        lStrSql1 = lStrSql1 & "   BANKNAME, PAYMENTID,"
                        lStrSql1 = lStrSql1 & "   RECEIPTNO, PYTTIME,"
                        lStrSql1 = lStrSql1 & "   CCHOLDERNAME, CCEXPIRY,BRANCHID,EDATE,"
                        lStrSql1 = lStrSql1 & "   oldReceiptNo, RPREFIX, ReceiptDate, PytRemarks, UserId, TRANSNAME,cfyid,"
                        lStrSql1 = lStrSql1 & "  IPDLabBilling) "
                        lStrSql1 = lStrSql1 & "  VALUES "
                        ' Cell 1 holds the payment mode ID and cell 3 the amount, as FillPytGrid
                        ' lays them out.
                        lStrSql1 = lStrSql1 & "  (" & Val(lIPDID) & "," & Val(lDefaultPaymentTypteID) & "," & Val(DataGridView3.Rows(i).Cells(1).Value) & ", "
                        lStrSql1 = lStrSql1 & "  " & Val(DataGridView3.Rows(i).Cells(3).Value) & ",0,"
                        lStrSql1 = lStrSql1 & " '-', " & lPaymentID & ","
                        lStrSql1 = lStrSql1 & "  " & lPaymentNo & ", '" & Trim(Format(Now, "HH:mm")) & "',"
                        lStrSql1 = lStrSql1 & "   '-','-'," & Boid & ", '" & Now.ToString("yyyy-MM-dd HH:mm") & "' ,"
                        ' oldReceiptNo stores R plus the padded receipt number, and RPREFIX is the
                        ' fixed text IPD even for lab billing; only TRANSNAME carries the LAB/IPD
                        ' split.
                        lStrSql1 = lStrSql1 & "   'R" & objFun.Pad(lPaymentNo, "6", "L", "0") & "','IPD','" & Now.ToString("yyyy-MM-dd HH:mm") & "',"
                        lStrSql1 = lStrSql1 & "   'IPD Payment agsnt " & lIPDNo & "'," & lUserId & ",'" & lExt & "'," & lFyId & "," & IsLabBilling & ")  "

                        cmd.CommandText = lStrSql1
                        cmd.ExecuteNonQuery()
                    End If

                Next
            Else
                ' Single receipt when the payment grid is empty. The amount comes from txtPaid,
                ' which may be 0 after SaveIPDRecord's confirmation, and the mode from
                ' lDefaultPaymentModeID. Cheque date and time come from the two pickers; PaymentID
                ' and receipt number are the ones taken at the top of this method.
                lStrSql1 = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,PAIDAMOUNT,BRANCHID,CompanyId,userId,EDATE,CHQNO , "
                lStrSql1 = lStrSql1 & " CHQDT,TRANSNAME,RECEIPTNO,PAYMENTMODEID,Paymentid,RPREFIX ,RECEIPTDATE,oldReceiptNo,PYTTime,cfyid,IPDLabBilling) "
                lStrSql1 = lStrSql1 & " Values ( "
                lStrSql1 = lStrSql1 & " " & Val(lIPDID) & "," & Val(lDefaultPaymentTypteID) & "," & Val(txtPaid.Text) & "," & Val(Boid) & ", "
                lStrSql1 = lStrSql1 & "  " & Val(CompanyID) & "," & Val(lUserId) & ",'" & Format(Now.Date, DateFormatMySqlSave) & "','0', "
                lStrSql1 = lStrSql1 & " '" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "',"
                lStrSql1 = lStrSql1 & "  '" & lExt & "'," & lPaymentNo & "," & Val(lDefaultPaymentModeID) & "," & lPaymentID & ","
                lStrSql1 = lStrSql1 & " 'R','" & Now.ToString("yyyy-MM-dd HH:mm") & "',"
                lStrSql1 = lStrSql1 & " 'R" & objFun.Pad(lPaymentNo, "6", "L", "0") & "', "
                lStrSql1 = lStrSql1 & " '" & Format(dtpkOPTime.Value, "HH:mm") & "'," & lFyId & "," & IsLabBilling & ")"
                cmd.CommandText = lStrSql1
                cmd.ExecuteNonQuery()
            End If
        End If

        ' Printing runs in both modes before the form closes, so nothing may use this form after
        ' SaveRecord returns.
        PrintHtmlIPDReceipt(lIPDID, lLinesPaymentID, 1)

        Me.Close()

    End Sub
    ''' <summary>
    ''' Reloads one receipt's lines for editing. Lines of pIPDID under pPaymentID are read with
    ''' their service names, the receipt date, paid amount and payment type come from PAYMENTDETAIL,
    ''' the header comes from ShowRegistration, and the grid is rebuilt row by row. A runtime error
    ''' jumps to ErrHand and is shown as a message, leaving the grid as far as it got.
    ''' </summary>
    Private Sub ShowRecord(ByVal pIPDID As Long, ByVal pPaymentID As Long)
        On Error GoTo ErrHand
        Dim lStrSql As String
        Dim sptmp As DataGridViewImageColumn
        Dim lRowNo As Integer
        Dim dt1 As New DataTable
        lStrSql = " Select ID.IPDID,S.SERVICENAME,ID.SERVICEID,Quantity," & _
        " Rate, Amount, DISCPER, DISCAMT, PaymentID, " & _
        "  NETAMT,CONSULTANTID,CONSULTANTCUTPER,CONSULTANTCUTAMT," & _
        " PACKAGEID, LineNo, AMTPAID, REPEATORDERTYPE, " & _
        " discremarks,discrctno ,id.userid   " & _
         " FROM IPDDETAIL ID,SERVICEMASTER S " & _
  " WHERE ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID "
        lStrSql = lStrSql & " and id.paymentid=" & pPaymentID & ""
        lStrSql = lStrSql & " AND ID.BRANCHID=" & Boid & " AND ID.IPDID=" & pIPDID & " Order by paymentid "
        dt1 = objFun.GetDataTable(lStrSql)

        ' With no matching lines the grid stays empty, and the CalListTotal after this block
        ' zeroes the labels.
        If dt1.Rows.Count > 0 Then

            ' Each PAYMENTDETAIL lookup uses the first line's PaymentID, which equals pPaymentID
            ' because of the filter above.
            dtpkOPDate.Value = Trim(objFun.FindField("PaymentDetail", "Receiptdate", "PaymentID", CStr(dt1.Rows(0)("Paymentid"))))
            ' The time shows the current clock in 12-hour hh format, not a stored payment time.
            dtpkOPTime.Text = Format(Now, "hh:mm")
            txtPaid.Text = Val(objFun.FindField("PaymentDetail", "PAIDAMOUNT", "PaymentID", CStr(dt1.Rows(0)("Paymentid"))))

            ' The stored payment type is copied into lDefaultPaymentTypteID, which SaveRecord
            ' writes as PaymentTypeID.
            lDefaultPaymentTypteID = Val(objFun.FindField("PaymentDetail", "PaymentTypeID", "PaymentID", CStr(dt1.Rows(0)("Paymentid"))))

            txtPatientID.Text = Val(objFun.FindField("IPDHEader", "PatientID", "IPDID", CStr(lIPDID)))
            Call txtPatientID_TextChanged(txtPatientID, System.EventArgs.Empty)
            ShowRegistration(lIPDID)
            ' Each row is added empty and then filled through index lRowNo. That index matches the
            ' new row only while the grid held no rows before the loop, as it does after
            ' setGridDefault in Load.
            For lRowNo = 0 To dt1.Rows.Count - 1
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Rows(Me.DataGridView1.Rows.Count - 1).Cells(Col_srno).Value = CStr(lRowNo + 1)
                DataGridView1.Rows(lRowNo).Cells(Col_srno).Value = lRowNo + 1
                DataGridView1.Rows(lRowNo).Cells(Col_ItemName).Value = dt1.Rows(lRowNo)("ServiceName") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_ItemID).Value = dt1.Rows(lRowNo)("ServiceID") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_Qty).Value = Format(dt1.Rows(lRowNo)("Quantity"), "0.00") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_Rate).Value = dt1.Rows(lRowNo)("Rate") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_Amount).Value = Format(dt1.Rows(lRowNo)("Amount"), "0.00") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_DiscPer).Value = Format(dt1.Rows(lRowNo)("discper"), "0.00") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_DiscAmount).Value = Format(dt1.Rows(lRowNo)("discAmt"), "0.00") & ""
                ' The basic amount is recomputed as amount minus discount rather than read back,
                ' e.g. 300.00 - 30.00 gives 270.
                DataGridView1.Rows(lRowNo).Cells(Col_BasicAmt).Value = Val(DataGridView1.Rows(lRowNo).Cells(Col_Amount).Value) - Val(DataGridView1.Rows(lRowNo).Cells(Col_DiscAmount).Value)
                DataGridView1.Rows(lRowNo).Cells(Col_PaymentID).Value = objFun.CheckNullSetValue(dt1.Rows(lRowNo)("PaymentID"), "N") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_PaidAmt).Value = Format(dt1.Rows(lRowNo)("AMTPAID"), "0.00") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_DrID).Value = objFun.CheckNullSetValue(dt1.Rows(lRowNo)("ConsultantID"), "N") & ""
                DataGridView1.Rows(lRowNo).Cells(Col_NetAmount).Value = objFun.CheckNullSetValue(dt1.Rows(lRowNo)("NETAMT"), "N") & ""

            Next
            ' The Del column lands at index 25, after the 25 text columns, where CellContentClick
            ' looks for it.
            sptmp = New DataGridViewImageColumn
            DataGridView1.Columns.Add(sptmp)
            sptmp.HeaderText = " Del "
            sptmp.Name = " Del "
            sptmp.Image = My.Resources.CANCLE1
            sptmp.FillWeight = 50
            sptmp.MinimumWidth = 5
            sptmp.ToolTipText = " Del "
            sptmp.Width = 40
            sptmp.ImageLayout = DataGridViewImageCellLayout.Zoom
            DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Dim Padding1 As System.Windows.Forms.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
            DataGridView1.RowTemplate.DefaultCellStyle.Padding = Padding1
            objFun.SetGridRowHeight(DataGridView1)
            DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataGridView1.BackgroundColor = Color.WhiteSmoke
            DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Orange
            DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.AllowUserToResizeColumns = False
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DataGridView1.RowTemplate.Height = 45
            DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
            DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
            DataGridView1.AllowUserToAddRows = False

            HideGridColumns()
            CalListTotal()
            SetGridColWidth()
        End If
        dt1.Dispose()
        ' Runs whether or not lines were found, so the labels match the grid in both cases.
        CalListTotal()
        Exit Sub

ErrHand:

        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Appends one line to DataGridView1 and restyles the grid. Quantity and rate arrive as
    ''' Integer, so callers' Double values are rounded half to even on the way in: a rate of 12.5
    ''' becomes 12 and 13.5 becomes 14. On Error Resume Next lets every later step run even if one
    ''' fails.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pItemId As Integer, _
                                ByVal ItemName As String, ByVal pItemQty As Integer, _
                                    ByVal pItemRATE As Integer, ByVal pGSTID As Long, _
                                        ByVal pGSTRate As Double, ByVal pOrderType As Integer, _
                                            ByVal pAddOnAmt As Long, ByVal pItemName As String, ByVal pItemNote As String)
        On Error Resume Next
        Dim sptmp As DataGridViewImageColumn
        ' Setting ColumnCount to 25 removes the Del column left by the previous call from the end.
        ' A fresh one is appended after the row, so the Del column ends up once at index 25.
        DataGridView1.ColumnCount = 25
        DataGridView1.Columns(Col_srno).Name = "Sr."
        DataGridView1.Columns(Col_ItemName).Name = "Product Name"
        DataGridView1.Columns(Col_Qty).Name = "Qty"
        DataGridView1.Columns(Col_Rate).Name = "Rate"
        DataGridView1.Columns(Col_Amount).Name = "Amt"
        DataGridView1.Columns(Col_ItemID).Name = "ItemID"
        DataGridView1.Columns(Col_DiscPer).Name = "DiscPer"
        DataGridView1.Columns(Col_DiscAmount).Name = "DiscPer"
        DataGridView1.Columns(Col_BasicAmt).Name = "BasicAmt"
        DataGridView1.Columns(Col_GST).Name = "GST"
        DataGridView1.Columns(Col_GSTID).Name = "GSTID"
        DataGridView1.Columns(Col_GSTPER).Name = "GSTPER"
        DataGridView1.Columns(Col_GSTAmt).Name = "GSTAmt"
        DataGridView1.Columns(Col_IGSTPER).Name = "IGSTPER"
        DataGridView1.Columns(Col_IGSTAMT).Name = "IGSTAMT"
        DataGridView1.Columns(Col_CGSTPER).Name = "CGSTPER"
        DataGridView1.Columns(Col_CGSTAMT).Name = "CGSTAMT"
        DataGridView1.Columns(Col_SGSTPER).Name = "SGSTPER"
        DataGridView1.Columns(Col_SGSTAMT).Name = "SGSTAMT"
        DataGridView1.Columns(Col_NetAmount).Name = "NetAmt"
        DataGridView1.Columns(Col_PaymentID).Name = "PaymentID"
        DataGridView1.Columns(Col_PaidAmt).Name = "PaidAmt"
        'Hide Columns
        DataGridView1.Columns(Col_GST).Visible = False
        DataGridView1.Columns(Col_GSTID).Visible = False
        DataGridView1.Columns(Col_GSTPER).Visible = False
        DataGridView1.Columns(Col_GSTAmt).Visible = False
        DataGridView1.Columns(Col_IGSTPER).Visible = False
        DataGridView1.Columns(Col_IGSTAMT).Visible = False
        DataGridView1.Columns(Col_CGSTPER).Visible = False
        DataGridView1.Columns(Col_CGSTAMT).Visible = False
        DataGridView1.Columns(Col_SGSTPER).Visible = False
        DataGridView1.Columns(Col_SGSTAMT).Visible = False
        DataGridView1.Columns(Col_NetAmount).Name = "NetAmt"
        DataGridView1.Columns(Col_PaymentID).Visible = False
        DataGridView1.Columns(Col_PaidAmt).Visible = False
        DataGridView1.Columns(Col_DrID).Visible = False
        DataGridView1.Columns(Col_DrName).Visible = False
        DataGridView1.Columns(Col_DrCutPer).Visible = False
        DataGridView1.Columns(Col_PaymentID).Visible = False
        DataGridView1.Columns(Col_PaymentID).Visible = False
        DataGridView1.Columns(Col_PaidAmt).Visible = False

        ' Line amount with the GST split half and half: qty 2, rate 150 and 18% give 300, GST 54,
        ' CGST and SGST of 9% each at 27, and a net of 354.
        lAmt = pItemQty * pItemRATE
        If pGSTRate > 0 Then
            lGSTAmt = Math.Round(lAmt * pGSTRate / 100.0, 2)
            lSGSTPER = Math.Round(pGSTRate / 2.0, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2.0, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If

        lNetAmt = lAmt + lGSTAmt
        lProductStr = ItemName
        ' The lSr argument is replaced by the next serial, RowCount + 1.
        lSr = DataGridView1.RowCount + 1
        ' Values fill the columns by position. Indices 6 and 7 start with no discount, 8 repeats
        ' the amount as the basic amount, and 13 and 14 (IGST) are 0. Indices 20 to 23 receive
        ' pOrderType, pAddOnAmt, ItemName and pItemNote, and index 24 is left empty.
        Dim row As String() = New String() {CStr(lSr), lProductStr, _
            CStr(pItemQty), CStr(pItemRATE), CStr(lAmt), CStr(pItemId), CStr(0), CStr(0), CStr(lAmt), "", CStr(pGSTID), CStr(pGSTRate), CStr(lGSTAmt), CStr(0), CStr(0), _
            CStr(lCgstPer), CStr(lCgstAmt), CStr(lSGSTPER), CStr(LSGSTAMT), CStr(lNetAmt), CStr(pOrderType), CStr(pAddOnAmt), ItemName, pItemNote}

        DataGridView1.Rows.Add(row)
        sptmp = New DataGridViewImageColumn
        DataGridView1.Columns.Add(sptmp)
        sptmp.HeaderText = " Del "
        sptmp.Name = " Del "
        sptmp.Image = My.Resources.remove
        sptmp.FillWeight = 50
        sptmp.MinimumWidth = 5
        sptmp.ToolTipText = " Del "
        sptmp.Width = 40
        sptmp.ImageLayout = DataGridViewImageCellLayout.Zoom
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Dim Padding As System.Windows.Forms.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = Padding
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Orange
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.RowTemplate.Height = 45
        DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        DataGridView1.AllowUserToAddRows = False
        ' Visibility, read-only flags and widths are applied again because the column set was just
        ' rebuilt.
        HideGridColumns()
        CalListTotal()
        SetGridColWidth()

    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 from nothing as 25 named text columns with no Del column yet; Load
    ''' calls it before any rows arrive. The Columns(25) access in SetGridColWidth fails at this
    ''' point, and this method's On Error Resume Next carries on to the focus call.
    ''' </summary>
    Private Sub setGridDefault()
        On Error Resume Next
        DataGridView1.Columns.Clear()
        DataGridView1.ColumnCount = 25
        DataGridView1.Columns(Col_srno).Name = "Sr."
        DataGridView1.Columns(Col_ItemName).Name = "Product Name"
        DataGridView1.Columns(Col_Qty).Name = "Qty"
        DataGridView1.Columns(Col_Rate).Name = "Rate"
        DataGridView1.Columns(Col_Amount).Name = "Amt"
        DataGridView1.Columns(Col_ItemID).Name = "ItemID"
        DataGridView1.Columns(Col_DiscPer).Name = "DiscPer"
        DataGridView1.Columns(Col_DiscAmount).Name = "DiscPer"
        DataGridView1.Columns(Col_BasicAmt).Name = "BasicAmt"
        DataGridView1.Columns(Col_GST).Name = "GST"
        DataGridView1.Columns(Col_GSTID).Name = "GSTID"
        DataGridView1.Columns(Col_GSTPER).Name = "GSTPER"
        DataGridView1.Columns(Col_GSTAmt).Name = "GSTAmt"
        DataGridView1.Columns(Col_IGSTPER).Name = "IGSTPER"
        DataGridView1.Columns(Col_IGSTAMT).Name = "IGSTAMT"
        DataGridView1.Columns(Col_CGSTPER).Name = "CGSTPER"
        DataGridView1.Columns(Col_CGSTAMT).Name = "CGSTAMT"
        DataGridView1.Columns(Col_SGSTPER).Name = "SGSTPER"
        DataGridView1.Columns(Col_SGSTAMT).Name = "SGSTAMT"
        DataGridView1.Columns(Col_NetAmount).Name = "NetAmt"
        DataGridView1.Columns(Col_DrID).Visible = False
        DataGridView1.Columns(Col_DrName).Visible = False
        DataGridView1.Columns(Col_DrCutPer).Visible = False
        DataGridView1.Columns(Col_PaymentID).Visible = False
        HideGridColumns()
        SetGridColWidth()
        txtName.Focus()

    End Sub
    ''' <summary>
    ''' Sizes columns as shares of the grid width. With an 1100-pixel grid, Sr. gets 55, the name
    ''' 308, every other column 100 and the Del column 55. Hidden columns get a width too, which
    ''' only shows if they are made visible. The full sizing holds only once the Del column exists.
    ''' </summary>
    Private Sub SetGridColWidth()

        DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 28 / 100
        Dim i As Integer
        For i = 2 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).Width = DataGridView1.Width / 11
        Next
        DataGridView1.Columns(25).Width = DataGridView1.Width * 5 / 100
    End Sub
    ''' <summary>
    ''' Leaves serial, name, quantity, rate, amount, both discount cells and the basic amount on
    ''' view, plus the Del column, and hides every other column. The read-only marks make BeginEdit
    ''' refuse the computed cells, so among the visible columns only quantity, rate and the two
    ''' discount cells can be edited.
    ''' </summary>
    Private Sub HideGridColumns()
        On Error Resume Next
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(Col_GSTID).Visible = False
        DataGridView1.Columns(Col_IGSTPER).Visible = False
        DataGridView1.Columns(Col_IGSTAMT).Visible = False
        DataGridView1.Columns(Col_CGSTPER).Visible = False
        DataGridView1.Columns(Col_CGSTAMT).Visible = False
        DataGridView1.Columns(Col_SGSTPER).Visible = False
        DataGridView1.Columns(Col_SGSTAMT).Visible = False

        DataGridView1.Columns(Col_GST).Visible = False
        DataGridView1.Columns(Col_GSTPER).Visible = False
        DataGridView1.Columns(Col_GSTAmt).Visible = False
        DataGridView1.Columns(Col_NetAmount).Visible = False
        DataGridView1.Columns(Col_DrID).Visible = False
        DataGridView1.Columns(Col_DrName).Visible = False
        DataGridView1.Columns(Col_DrCutPer).Visible = False
        DataGridView1.Columns(Col_PaymentID).Visible = False
        DataGridView1.Columns(Col_PaidAmt).Visible = False

        DataGridView1.Columns(Col_srno).ReadOnly = True
        DataGridView1.Columns(Col_ItemName).ReadOnly = True
        DataGridView1.Columns(Col_Amount).ReadOnly = True
        DataGridView1.Columns(Col_GSTAmt).ReadOnly = True
        DataGridView1.Columns(Col_BasicAmt).ReadOnly = True
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks arrive with RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        ' Column 25 is the Del image column. The row removed is the first selected row, which is
        ' the clicked row because FullRowSelect selects it on click; totals are then recomputed.
        If e.ColumnIndex() = 25 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' EditMode is EditProgrammatically, so this call is what opens a cell for editing. The
        ' argument selects all text only when the row's quantity (column 2) equals 2, e.g. the
        ' text "2"; otherwise the caret is placed without a selection.
        If DataGridView1.Item(2, e.RowIndex).Value = 2 Then
            DataGridView1.BeginEdit(True)
        Else
            DataGridView1.BeginEdit(False)
        End If
    End Sub

    ''' <summary>
    ''' Totals every grid row into the form fields and labels. lblTotal shows the sum of
    ''' Col_NetAmount, lblDiscount the sum of discounts, and lblNet their difference rounded to a
    ''' whole number. For example, net cells of 354 and 120.5 with no discount give 474.50, and
    ''' Math.Round's default half-to-even rule makes lblNet 474.00.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        Dim lRowNo As Integer
        lListQtyTotal = 0
        lListAmtTotal = 0
        lTotalQtyRate = 0
        lDiscTotal = 0
        lSubTotal = 0
        lTotalGSTAmt = 0
        For lRowNo = 0 To DataGridView1.Rows.Count - 1
            lListQtyTotal = lListQtyTotal + Val(DataGridView1.Rows(lRowNo).Cells(2).Value)
            lTotalQtyRate = lTotalQtyRate + Val(DataGridView1.Rows(lRowNo).Cells(4).Value)
            lDiscTotal = lDiscTotal + Val(DataGridView1.Rows(lRowNo).Cells(7).Value)
            lSubTotal = lSubTotal + Val(DataGridView1.Rows(lRowNo).Cells(8).Value)
            lTotalGSTAmt = lTotalGSTAmt + Val(DataGridView1.Rows(lRowNo).Cells(Col_GSTAmt).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(lRowNo).Cells(Col_NetAmount).Value)
            ' Recomputed on each pass, so only the last pass counts: the rounding difference of
            ' the final total, e.g. -0.50 for 474.50.
            lRndOff = Math.Round(lListAmtTotal, 0) - lListAmtTotal
        Next
        lblTotal.Text = Format(lListAmtTotal, "0.00") & ""
        lblDiscount.Text = Format(lDiscTotal, "0.00")
        lblNet.Text = Format(Math.Round(lListAmtTotal - lDiscTotal, 0), "0.00")

    End Sub
    ''' <summary>
    ''' Flags the SALEHEADER row whose KOTID is Id as cancelled and stores the reason, with quotes
    ''' escaped by MySqlHelper.EscapeString inside the string literal. An empty reason, including a
    ''' dismissed InputBox, which returns an empty string, stops before anything is written.
    ''' </summary>
    Private Sub CancelOrder()
        Dim lStrSql As String
        Dim lInvDt As String = System.DateTime.Now.ToString("yyyy-MM-dd HH:mm")

        lInvTime = System.DateTime.Now.ToString("HH:mm")
        Dim lRes As String = InputBox("Please Enter reason for Cancellation")
        If Len(lRes) = 0 Then
            MsgBox("Please Enter reason for Cancelation" & vbCrLf & "Please try Again")
            Exit Sub
        Else

            Try
                ' The next invoice ID and number are drawn before the update. An error from these
                ' calls or from the update is shown as a message and the form stays open.
                lInvoiceID = objFun.GetNextIdbyTable("INVOICEID", "SALEHEADER", "")
                lInvoiceNo = objFun.GetNextIdbyTable("INVOICENO", "SALEHEADER", "")

                lStrSql = "Update SALEHEADER Set CancelKOT=1  ,CancelKOTRemarks='" & MySqlHelper.EscapeString(lRes) & "'"
                lStrSql = lStrSql & " Where Branchid=" & Boid & " And KOTID=" & Id & ""
                objFun.SaveStrSqlFun(lStrSql)
                MsgBox("Order Cancelled", MsgBoxStyle.OkOnly)
                Me.Close()
            Catch EX As Exception
                MsgBox(EX.Message)

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Only a button named cmdSave is recoloured; any other name leaves the colours unchanged.
    ''' </summary>
    Private Sub setButtonColors(ByVal pName As Button)
        If pName.Name = "cmdSave" Then
            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White
        ElseIf pName.Name = "cmdPrintKOT" Then
        Else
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
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
            CancelOrder()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SaveIPDRecord()
    End Sub
    ''' <summary>
    ''' Confirmation wrapper around SaveRecord, keyed on txtPaid. A zero amount needs two Yes
    ''' answers, a positive amount one, and a negative amount only gets a message. SaveRecord closes
    ''' the form itself once it finishes.
    ''' </summary>
    Private Sub SaveIPDRecord()
        If Val(txtPaid.Text) = 0 Then

            If MsgBox("You have not entered the Paid Amount" & vbCrLf & "Sure to Continue with Zero Payment Receipt", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbNo Then
                Exit Sub
            End If

            If MsgBox("IPD Payment receipt of Rs. " & objFun.FCurrency(txtPaid.Text) & "  Will generated" & vbCrLf & "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                SaveRecord()
            Else
                MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
            End If
        ElseIf Val(txtPaid.Text) > 0 Then
            If MsgBox("IPD Payment receipt of Rs. " & objFun.FCurrency(txtPaid.Text) & "  Will generated" & vbCrLf & "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                SaveRecord()
            Else
                MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information)
            Me.Close()

        Else
            MsgBox("No Item found", MsgBoxStyle.Information)
        End If

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Accepts the payment grid total as the paid amount and hides the payment panel; cmdPaid
        ' does the same.
        txtPaid.Text = txtGrdPytTotal.Text
        PanelPyt.Hide()
    End Sub

    Private Sub cmdPaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPaid.Click
        txtPaid.Text = txtGrdPytTotal.Text
        PanelPyt.Hide()
    End Sub
    ''' <summary>
    ''' Only positive amounts become payment rows. FillPytGrid takes the amount as Double, so
    ''' 250.75 stays 250.75.
    ''' </summary>
    Private Sub cmdAddtoGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddtoGrid.Click
        ' The row takes ComboBox1's selected mode ID and text, and the amount box is cleared for
        ' the next entry.
        If Val(txtPytPaidAmt.Text) > 0 Then
            FillPytGrid(1, ComboBox1.SelectedValue, ComboBox1.Text, Val(txtPytPaidAmt.Text))
            ' Totals are refreshed after each added row, so txtBal tracks the running balance.
            CalTotalPyt()
            txtPytPaidAmt.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Adds one payment row to DataGridView3, with column 0 the serial, 1 the mode ID, 2 the mode
    ''' name, 3 the amount and an image column at 4. Serial and mode ID are hidden and zero-width;
    ''' SaveRecord reads cells 1 and 3.
    ''' </summary>
    Private Sub FillPytGrid(ByVal lSr As Integer, ByVal pPayModeID As Integer, _
                                ByVal pPayMode As String, ByVal pPaidAmt As Double)
        On Error Resume Next
        Dim sptmp As DataGridViewImageColumn
        ' Resetting ColumnCount to 4 drops the image column added by the previous call, so one
        ' image column is rebuilt per call.
        DataGridView3.ColumnCount = 4

        DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView3.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim Padding2 As System.Windows.Forms.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        DataGridView3.RowTemplate.DefaultCellStyle.Padding = Padding2
        objFun.SetGridRowHeight(DataGridView3)
        Dim row As String() = New String() {CStr(lSr), CStr(pPayModeID), CStr(pPayMode), CStr(pPaidAmt)}
        DataGridView3.Rows.Add(row)

        sptmp = New DataGridViewImageColumn
        Dim img1 As Image
        ' The file image is copied into a new Bitmap inside Using. The source is disposed straight
        ' away, so del.png is not held open while the grid shows the copy.
        Using lTmpImage As Image = System.Drawing.Image.FromFile(lImgFolderPath & "del.png")
            img1 = New Bitmap(lTmpImage)
        End Using
        sptmp.Image = img1
        DataGridView3.Columns.Add(sptmp)
        sptmp.HeaderText = "Image"
        sptmp.Name = "img"

        DataGridView3.Columns.Item(Col_srno).Width = 0
        DataGridView3.Columns.Item(1).Width = 0
        DataGridView3.Columns.Item(2).Width = DataGridView3.Width * 40 / 100
        DataGridView3.Columns.Item(3).Width = DataGridView3.Width * 20 / 100
        DataGridView3.Columns.Item(4).Width = DataGridView3.Width * 15 / 100


        DataGridView3.Columns.Item(Col_srno).Visible = False
        DataGridView3.Columns.Item(1).Visible = False

        DataGridView3.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView3.BackgroundColor = Color.WhiteSmoke
        'remove selection color
        DataGridView3.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView3.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView3.AllowUserToResizeColumns = False
        DataGridView3.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView3.DefaultCellStyle.Font = New Font("Arial Narrow", 10)

    End Sub
    ''' <summary>
    ''' Sums the amounts in cell 3 into txtGrdPytTotal and sets the balance. The balance formats
    ''' bill minus payments to two places, and subtracting txtDiscount turns it back into a number.
    ''' For example, bill 500, payments 200 and 150 and discount 20 give "150.00" - 20 = 130, shown
    ''' as 130.
    ''' </summary>
    Private Sub CalTotalPyt()
        Dim lTotal As Double = 0.0
        Dim i As Integer
        For i = 0 To DataGridView3.Rows.Count - 1
            lTotal = lTotal + Val(DataGridView3.Rows(i).Cells(3).Value)
        Next
        txtGrdPytTotal.Text = lTotal
        txtBal.Text = Format(Val(txtBillAmt.Text) - Val(lTotal), "0.00") - Val(txtDiscount.Text)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
            CancelOrder()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recomputes the validated row from its quantity and rate after any cell edit. An edit in
    ''' column 6 (percent) derives the discount amount from the amount cell, rounded to a whole
    ''' number; an edit in column 7 derives the percent back. For example, qty 2, rate 150 and 10%
    ''' give 300, a discount of 30 and a basic of 270. With 18 in Col_GSTPER, GST is 48.60, split
    ''' 24.30 each, and the net is 318.60.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        lAmt = 0.0
        lDiscAmt = 0.0
        lBasicAmt = 0.0
        lAmt = (DataGridView1.Rows(e.RowIndex).Cells(2).Value) * (Val(DataGridView1.Rows(e.RowIndex).Cells(3).Value))
        lBasicAmt = lAmt
        If e.ColumnIndex = 6 Then
            lDiscAmt = (Val(DataGridView1.Rows(e.RowIndex).Cells(4).Value) * Val(DataGridView1.Rows(e.RowIndex).Cells(6).Value)) / 100.0
            DataGridView1.Rows(e.RowIndex).Cells(7).Value = Math.Round(lDiscAmt, 0)
            lBasicAmt = lAmt - lDiscAmt
        End If
        If e.ColumnIndex = 7 Then
            lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(7).Value)
            ' This is Double division, so a row whose amount is 0 yields Infinity or NaN here
            ' instead of raising an error.
            DataGridView1.Rows(e.RowIndex).Cells(6).Value = Math.Round(lDiscAmt * 100 / lAmt, 2)
        End If
        ' Whichever column changed, the discount in cell 7 decides the basic amount, so the
        ' percent matters only through the amount it produced.
        lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(7).Value)
        lBasicAmt = lAmt - lDiscAmt
        If Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) > 0 Then
            lGSTAmt = Math.Round((lBasicAmt * Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value)) / 100.0, 2)
            lSGSTPER = Math.Round(Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 2.0, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2.0, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT

        End If

        lNetAmt = lBasicAmt + lGSTAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_Amount).Value = lAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lBasicAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_GSTAmt).Value = lGSTAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_CGSTAMT).Value = lCgstAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_SGSTAMT).Value = LSGSTAMT

        DataGridView1.Rows(e.RowIndex).Cells(Col_NetAmount).Value = lNetAmt
        ' Totals are refreshed after every cell validation, including cells that changed no
        ' amount.
        CalListTotal()
    End Sub

    Private Sub txtPatientID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPatientID.TextChanged
    End Sub
    ''' <summary>
    ''' Loads the admission header for pIPDID in this branch, joining patient, consultant in charge,
    ''' panel, IPD type and department. The results go into form fields that SaveRecord later uses,
    ''' such as lDrId and ldrName. A row comes back only when every joined master matches for the
    ''' branch; without one nothing changes. Errors are shown as a message.
    ''' </summary>
    Private Sub ShowRegistration(ByVal pIPDID As Long)
        On Error GoTo ErrHand
        Dim lstrsql As String
        Dim lRowNo As Integer
        Dim dt1 As New DataTable
        Dim lText As String
        lstrsql = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        lstrsql = lstrsql & "  P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS ,CONCAT_WS('-', P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) as PAge,"
        lstrsql = lstrsql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        lstrsql = lstrsql & " ADDRESS2, PHONE1,d.deptName, "
        lstrsql = lstrsql & " PHONE2,MOBILENO,P.RELIGIONID,C.CONSULTANTNAME,"
        lstrsql = lstrsql & " P.COUNTRYID,OCCUPATION,C.CONSULTANTID, "
        lstrsql = lstrsql & " CITYNAME, R.IPDTYPE,REFDRID,DRINCHARGEID,"
        lstrsql = lstrsql & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,"
        lstrsql = lstrsql & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        lstrsql = lstrsql & " O.IPDTYPE , "
        lstrsql = lstrsql & " P.FIRSTNAME,P.LASTNAME,R.IPDID,R.OLDIPDNO "
        lstrsql = lstrsql & " from PatientMaster P,IPDHEADER R ,"
        lstrsql = lstrsql & " ConsultantMaster C,PanelMaster N,IPDTYPE O,Departmentmaster d "
        lstrsql = lstrsql & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        lstrsql = lstrsql & "  And IPDID= " & Val(pIPDID) & " "
        lstrsql = lstrsql & " and r.Branchid=" & Boid & " "
        lstrsql = lstrsql & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        lstrsql = lstrsql & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        lstrsql = lstrsql & " AND R.IPDTYPE=O.IPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        dt1 = objFun.GetDataTable(lstrsql)
        If dt1.Rows.Count > 0 Then
            lPatientID = objFun.CheckNullSetValue(dt1.Rows(0)("PatientID"), "N")
            ' lIPDID is replaced by the database value, which equals pIPDID because of the filter.
            lIPDID = objFun.CheckNullSetValue(dt1.Rows(0)("IPDID"), "N")
            lPatientName = objFun.CheckNullSetValue(dt1.Rows(0)("Name"), "S")
            lGName = objFun.CheckNullSetValue(dt1.Rows(0)("GName"), "S")
            lPatientAgeYrs = objFun.CheckNullSetValue(dt1.Rows(0)("AGEYRS"), "N")
            lPatientAgeMnth = objFun.CheckNullSetValue(dt1.Rows(0)("PATIENTAGEMONTHS"), "N")
            lPatientAgeDays = objFun.CheckNullSetValue(dt1.Rows(0)("PATIENTAGEDAYS"), "N")
            lDrId = objFun.CheckNullSetValue(dt1.Rows(0)("ConsultantID"), "N")
            ldrName = objFun.CheckNullSetValue(dt1.Rows(0)("CONSULTANTNAME"), "S")
            lPanelID = objFun.CheckNullSetValue(dt1.Rows(0)("PanelID"), "N")
            lPanelName = objFun.CheckNullSetValue(dt1.Rows(0)("PanelName"), "S")
            txtMobile.Text = objFun.CheckNullSetValue(dt1.Rows(0)("MobileNo"), "N")
            lDeptId = objFun.CheckNullSetValue(dt1.Rows(0)("DeptID"), "N")
            lDeptName = objFun.CheckNullSetValue(dt1.Rows(0)("DeptName"), "N")
            ' The header shows the OLDIPDNO column, not the IPDID used in queries.
            lblHdr.Text = "IPD Billing :   " & dt1.Rows(0)("OLDIPDNO")
            txtPatientID.Text = lPatientID
            ' Patient panel text is built as four lines of label and value pairs. Each piece is
            ' passed through objFun.MAKELONG with widths 20 and 60 on the left and 20 and 50 on
            ' the right, or 120 for the address.
            lText = objFun.MAKELONG("Name", 20, True, False) & objFun.MAKELONG(lPatientName, 60, True, False) & objFun.MAKELONG("Gardian", 20, True, False) & objFun.MAKELONG("" & lGName, 50, True, False) & vbCrLf & vbCrLf
            lText = lText & objFun.MAKELONG("Age/Gender", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt1.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(dt1.Rows(0)("Sex"), "S"), 60, True, False) & objFun.MAKELONG("Mobile/Email", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt1.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(dt1.Rows(0)("PATIENTEMAIL"), "S"), 50, True, False) & vbCrLf & vbCrLf
            lText = lText & objFun.MAKELONG("Department", 20, True, False) & objFun.MAKELONG(lDeptName, 60, False, False) & objFun.MAKELONG("Consultant", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt1.Rows(0)("CNAME"), "S"), 50, True, False) & vbCrLf & vbCrLf
            lText = lText & objFun.MAKELONG("Address", 20, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt1.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(dt1.Rows(0)("Address1"), "N"), 120, True, False) & vbCrLf
            lblPatientGeneralDt.Text = lText


        End If
        Exit Sub
ErrHand:
        MsgBox(Err.Description)
    End Sub

    Private Sub txtMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged

    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fits the form into the space frmMain leaves below PanelHeader, above Panel9 and to the right
    ''' of Panel1. For example, a main form 900 high with a 70 header and a 40 Panel9 gives 790.
    ''' Panel and grid sizes then follow from that height and width.
    ''' </summary>
    Private Sub frmIPDBilling_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        pnlKOT.Width = Me.Width - 20
        Panel6.Width = pnlKOT.Width
        pnlKOT.Left = 0
        pnlKOT.Height = Me.Height - lblHdr.Height - (Panel6.Height) - 60
        DataGridView1.Height = pnlKOT.Height - txtPackage.Height - lblPkg.Height - 35
        DataGridView1.Width = pnlKOT.Width - 15
        cmdSave.Left = 0
        Button1.Left = Me.Width - Button1.Width
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next

        ' Any key released in txtName opens the modal service search, seeded with the typed text
        ' and tagged SL for IPD or LS for lab billing.
        Dim frmSearchSingleitemName As New frmSearchSingleItem
        If IsLabBilling = 0 Then
            frmSearchSingleitemName.lTag = "SL"
        Else
            frmSearchSingleitemName.lTag = "LS"
        End If
        frmSearchSingleitemName.lStartChar = Trim(txtName.Text)
        frmSearchSingleitemName.txtName.Focus()
        frmSearchSingleitemName.ShowDialog()
        frmSearchSingleitemName.Dispose()
        ' The choice comes back through lSingleSearchId and lSingleSearchName once the dialog
        ' closes. Setting quantity to 1 fires CalAmt through TextChanged.
        lServiceId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtQty.Text = "1"
        txtQty.Focus()
    End Sub

    Private Sub txtPackage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPackage.KeyUp
        On Error Resume Next
        ' Unlike the service box, the package search opens only once more than one non-blank
        ' character has been typed.
        If Len(Trim(txtPackage.Text)) > 1 Then
            Dim frmSearchSingleitemName As New frmSearchSingleItem
            If IsLabBilling = 0 Then
                frmSearchSingleitemName.lTag = "PL"
            Else
                frmSearchSingleitemName.lTag = "LP"
            End If
            frmSearchSingleitemName.lStartChar = Trim(txtPackage.Text)
            frmSearchSingleitemName.txtName.Focus()
            frmSearchSingleitemName.ShowDialog()
            frmSearchSingleitemName.Dispose()
            lPackageId = lSingleSearchId
            txtPackage.Text = lSingleSearchName
            txtQty.Text = "1"
            ' The chosen package's lines are added to the grid at once.
            Call PopulatePackage(lPackageId)
            txtQty.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Adds every service of the package through FillGridItems, in ItemLineNo order and with a GST
    ''' rate of 0. Each line takes its stored quantity and rate, rounded to whole numbers by the
    ''' Integer parameters.
    ''' </summary>
    Private Sub PopulatePackage(ByVal pPakageID As Long)
        Dim lstrsql As String
        Dim lRowNo As Integer
        Dim dt1 As New DataTable
        Dim lText As String
        lstrsql = " Select ID.PackageID,S.SERVICENAME,ID.SERVICEID,Quantity," & _
                 "  Rate, Amount, DISCPER, DISCAMT, " & _
                 "   NETAMT,CONSULTANTID,CONSULTANTCUTPER," & _
                 "   ItemLineNo, REPEATORDERTYPE, " & _
                 "   id.userid   " & _
         "   FROM PackageDetail ID,SERVICEMASTER S" & _
          "   WHERE ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID   " & _
          "   AND ID.BRANCHID=" & Boid & " AND ID.PackageID=" & pPakageID & " "
        lstrsql = lstrsql & "  Order by ItemLineNo "
        dt1 = objFun.GetDataTable(lstrsql)
        If dt1.Rows.Count > 0 Then
            For i = 0 To dt1.Rows.Count - 1
                FillGridItems(i + 1, dt1.Rows(i)("ServiceID"), dt1.Rows(i)("ServiceName"), objFun.CheckNullSetValue(dt1.Rows(i)("Quantity"), "N"), objFun.CheckNullSetValue(dt1.Rows(i)("Rate"), "N"), 0, 0, 0, 0, "", "")
            Next
        End If
    End Sub
    Private Sub txtPackage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPackage.TextChanged
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Needs more than two characters of name and a positive quantity. The GST rate is passed
        ' as 0, so manual lines carry no GST, and the rate is rounded to Integer on the way in.
        If Len(txtName.Text) > 2 And Val(txtQty.Text) > 0 Then
            FillGridItems(0, lServiceId, Trim(txtName.Text), Val(txtQty.Text), Val(txtRate.Text), Val(txtAmt.Text), 0, 0, 0, "", "")
            txtAmt.Text = ""
            txtQty.Text = "1"
            txtRate.Text = ""
            txtName.Text = ""
            txtName.Focus()


        End If

    End Sub
    ''' <summary>
    ''' Preview amount for the entry row, e.g. quantity 3 and rate 120 give 360; it runs on every
    ''' change to either box.
    ''' </summary>
    Private Sub CalAmt()
        If Val(txtQty.Text) > 0 And Val(txtQty.Text) Then
            txtAmt.Text = (Val(txtQty.Text)) * (Val(txtRate.Text))
        Else
            txtAmt.Text = 0

        End If
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        CalAmt()
    End Sub

    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        CalAmt()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Saves straight through SaveRecord, without the confirmations that SaveIPDRecord asks
        ' for.
        SaveRecord()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Opens the payment panel with lblNet's rounded net as the bill amount that CalTotalPyt
        ' measures payments against.
        txtBillAmt.Text = lblNet.Text
        PanelPyt.Show()
    End Sub

    Private Sub txtName_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub
End Class
