' Builds and saves an OPD bill for one patient in a Windows Forms screen backed by MySQL. A
' patient is loaded into form-level fields (lPatientID, lDrId, lDeptId, lPanelID, ages) by
' ShowRegistration or ShowPatientInfoOnly, reached from the patient ID box, the mobile number box
' or a search dialog. Services go into DataGridView1 one at a time or from a package through
' FillGridItems, and CalListTotal turns the rows into the net and paid amounts shown on the form.
' Split payments go into DataGridView3 through FillPytGrid and CalTotalPyt. On save, SaveRecord
' reads those fields and labels to insert the header, the service lines and the receipts, then
' prints the bill, so the grids and totals must be current before cmdSave is pressed.
Imports MySql.Data.MySqlClient

Public Class frmOPDBillingNew

    ''' <summary>
    ''' Running totals over DataGridView1. CalListTotal zeroes them and re-sums them from the rows
    ''' on every call, so they never carry over from an earlier state of the grid.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0
    Dim lTotalQtyRate As Double
    Dim lDiscTotal As Double
    Dim lSubTotal As Double
    Dim lTotalGSTAmt As Double
    ''' <summary>
    ''' Set in CalListTotal to the rounded net total minus the unrounded one. For example, a net
    ''' total of 1234.40 gives 1234 - 1234.40 = -0.40.
    ''' </summary>
    Dim lRndOff As Double
    ''' <summary>
    ''' Declared without a type, so it is an Object.
    ''' </summary>
    Dim lTotalNetAmount
    Dim ltmpButtonWidth As Long
    Dim lNextPostion As Long
    Dim lRowCntr As Long = 0

    ''' <summary>
    ''' Used by CancelOrder as the KOTID of the SALEHEADER row to cancel.
    ''' </summary>
    Public Id As Long
    ''' <summary>
    ''' The load handler keeps Mode 2 as the caller set it and turns any other value into 1. Only
    ''' Mode 1 makes SaveRecord allocate new header and receipt numbers.
    ''' </summary>
    Public Mode As Short
    Dim lKotNo As Long
    Dim lSrNo As Integer = 1

    ''' <summary>
    ''' Column positions in DataGridView1, matching the order of NewRowArr in FillGridItems. Some
    ''' code uses literal indexes instead: 2 is Col_Qty, 3 is Col_Rate, 6 is Col_DiscPer and 7 is
    ''' Col_DiscAmount. The delete image column sits after these 24, at index 24.
    ''' </summary>
    Private Const Col_srno As Integer = 0
    Private Const Col_ItemName As Integer = 1
    Private Const Col_Qty As Integer = 2
    Private Const Col_Rate As Integer = 3
    Private Const Col_Amount As Integer = 4
    Private Const Col_ItemID As Integer = 5
    Private Const Col_DiscPer As Integer = 6
    Private Const Col_DiscAmount As Integer = 7
    Private Const Col_BasicAmt As Integer = 8
    Private Const Col_GST As Integer = 9
    Private Const Col_GSTID As Integer = 10
    Private Const Col_GSTPER As Integer = 11
    Private Const Col_GSTAmt As Integer = 12
    Private Const Col_IGSTPER As Integer = 13
    Private Const Col_IGSTAMT As Integer = 14
    Private Const Col_CGSTPER As Integer = 15
    Private Const Col_CGSTAMT As Integer = 16
    Private Const Col_SGSTPER As Integer = 17
    Private Const Col_SGSTAMT As Integer = 18
    Private Const Col_NetAmount As Integer = 19
    ''' <summary>
    ''' FillGridItems fills these four hidden positions with pOrderType, pAddOnAmt, ItemName and
    ''' pItemNote, in that order. SaveRecord reads Col_DrCutPer from them.
    ''' </summary>
    Private Const Col_DrID As Integer = 20
    Private Const Col_DrName As Integer = 21
    Private Const Col_DrCutPer As Integer = 22
    Private Const Col_DrCutAmt As Integer = 23


    ''' <summary>
    ''' Scratch values for one row's arithmetic, shared by FillGridItems and
    ''' DataGridView1_CellValidated together with the GST fields below.
    ''' </summary>
    Dim lAmt As Double
    Dim lDiscAmt As Double
    Dim lBasicAmt As Double
    Dim lNetAmt As Double

    ''' <summary>
    ''' Form-level loop counter used by SaveRecord and PopulatePackage. CalListTotal,
    ''' SetGridColWidth and CalTotalPyt declare a local i that hides this one.
    ''' </summary>
    Dim i As Integer
    Dim lKOTDtTime As Date
    Dim lKOTTime As String
    ''' <summary>
    ''' CancelOrder sets this from objFun.GetNextIdbyTable on SALEHEADER.
    ''' </summary>
    Public lInvoiceID As Long
    Dim lInvTime As String

    Dim lInvoiceNo As Long
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    ''' <summary>
    ''' SaveRecord creates this afresh on the shared connection adocn and reuses it for each of its
    ''' statements.
    ''' </summary>
    Dim cmd As MySqlCommand
    Dim lGSTAmt As Double
    Dim lGSTPer As Double
    Dim lSGSTPER As Double
    Dim LSGSTAMT As Double
    Dim lCgstPer As Double
    Dim lCgstAmt As Double
    Dim lProductStr As String
    Dim lItemRate As Double
    Dim lOrigionalItemName As String

    ''' <summary>
    ''' Receipt ID and number. They are allocated in Mode 1 at the start of SaveRecord and allocated
    ''' again for each split payment row.
    ''' </summary>
    Dim lPaymentID As Long
    Dim lPaymentNo As Long
    ''' <summary>
    ''' Public so a caller can preset them before the form loads; a positive lRegId makes the load
    ''' handler fetch that registration. The patient lookups overwrite both.
    ''' </summary>
    Public lPatientID As Long
    Public lRegId As Long
    Dim lOPDID As Long
    Dim lOPDNo As Long
    Dim lOPDSrNO As String
    Dim OPDTag As String
    Dim lPatientName As String
    Dim lGName As String
    ''' <summary>
    ''' Filled from the loaded registration's consultant. SaveRecord substitutes lDefaultDrId when
    ''' this is 0 and writes it as REFDRID, DRINCHARGEID and each line's CONSULTANTID.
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
    Dim lPatientAgeYrs As Long
    Dim lPatientAgeMnth As Long
    Dim lPatientAgeDays As Long
    Dim lDeptId As Long
    Dim lDeptName As String
    Dim lServiceId As Long
    Dim lPackageId As Long
    ''' <summary>
    ''' Above 0, receipts are saved with TRANSNAME LAB instead of OPD, and the service and package
    ''' searches use tags LS and LP instead of SL and PL. The value itself is stored in OPDHEADER.
    ''' </summary>
    Public IsLabBilling As Integer


    Private Sub frmOPDBillingNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim str As String
        str = "SELECT      PYTMODEID, " _
                  + " PYTTYPE FROM    paymentmode "
        ' ComboBox1 shows PYTTYPE and carries PYTMODEID as its value. cmdAddtoGrid_Click stores
        ' that value in the payment grid's hidden column 1.
        objFun.FillCombo(str, Me.ComboBox1, "PYTTYPE", "PYTMODEID")
        setcontrol()
        setGridDefault()
        If Mode = 2 Then
            Mode = 2
        Else
            Mode = 1
            ' ShowRegistration does not read its first argument; it filters on the lRegId field
            ' directly.
            If Val(lRegId) > 0 Then
                ShowRegistration(lRegId, Val(txtPatientID.Text))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Writes one OPDHEADER row, one OPDDETAIL row per priced service and one PaymentDetail row per
    ''' payment, then prints the bill. The header goes first because the lines and receipts carry
    ''' its lOPDID. An exception from any statement stops the remaining ones and passes to the
    ''' caller.
    ''' </summary>
    Private Sub SaveRecord()
        Dim StrSql As String
        Dim strsql1 As String
        cmd = New MySqlCommand()
        cmd.Connection = adocn

        ' In Mode 1, new numbers are taken as follows. OPDID comes from the KeyIdValue counter.
        ' The OPD number and receipt number are counted within this branch (Boid) and financial
        ' year (lFyId). The PaymentID is counted across the whole table. Mode 2 takes none, so the
        ' inserts below use whatever these fields already hold.
        If Mode = 1 Then   'Add Mode
            lOPDID = objFun.GetNextId("KeyIdValue")
            lOPDNo = objFun.GetNextIdbyTable("OPDNO", "OPDHEADER", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
            lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            If Len(Trim(lPaymentNo)) < 4 Then
                lPaymentNo = objFun.Pad(lPaymentNo, 5, "L", 0)
            End If
            ' The OPD serial is GE followed by the OPD number passed through objFun.Pad with 8, L
            ' and 0. It is saved as both OPDSRNO and CARDNO.
            lOPDSrNO = "GE" & Trim(objFun.Pad(lOPDNo, 8, "L", 0))

        ElseIf Mode = 2 Then   'Update Mode
        End If

        ' A zero doctor, department, panel or insurance ID falls back to the matching global
        ' default before the header is built.
        If lDrId = 0 Then
            lDrId = Val(lDefaultDrId)
        End If
        If lDeptId = 0 Then
            lDeptId = Val(lDefaultDeptId)
        End If
        If lPanelID = 0 Then
            lPanelID = Val(lDefaultPanelId)
        End If
        If lInsuranceID = 0 Then
            lInsuranceID = Val(lDefaultInsuranceID)
        End If

        ' OPDAMT comes from lblNetAmt, OPDBALAMT from lblReturn and PAIDAMT from txtPaid, so those
        ' controls must already hold the totals. OPDDATE is the picked date, EDATE is today, and
        ' the time is taken from dtpkOPTime as HH:mm.
        StrSql = " Insert into OPDHEADER (OPDID,OPDNO,OPDDATE,OPDTIME,PATIENTID,AGEYRS,PATIENTAGEMONTHS, "
        StrSql = StrSql & " PATIENTAGEDAYS,REFDRID,PANELID,DRINCHARGEID,BRANCHID,"
        StrSql = StrSql & " CompanyID, userId, EDATE, OPDTYPEID, "
        StrSql = StrSql & "   DEPTID,INSURANCEID,  OPDSRNO,OPDAMT,"
        StrSql = StrSql & " OPDBALAMT,PAIDAMT,CARDNO,cfyid,IsLabBilling  "
        StrSql = StrSql & "  ) Values "
        StrSql = StrSql & "  ('" & Val(lOPDID) & "'," & lOPDNo & ","
        StrSql = StrSql & "  " & objFun.FDate(dtpkOPDate.Value) & ",'" & Format(dtpkOPTime.Value, "HH:mm") & "',"
        StrSql = StrSql & " " & Val(lPatientID) & "," & Val(lPatientAgeYrs) & "," & Val(lPatientAgeMnth) & ", "
        StrSql = StrSql & "  " & Val(lPatientAgeDays) & "," & Val(lDrId) & "," & Val(lPanelID) & ","
        StrSql = StrSql & " " & Val(lDrId) & ",'" & Boid & "','" & CompanyID & "',"
        StrSql = StrSql & "   " & lUserId & "," & objFun.FDate(Now.Date) & " ," & Val(lOpdtypeId) & ", "
        StrSql = StrSql & "  " & Val(lDeptId) & ", " & Val(lInsuranceID) & ","
        StrSql = StrSql & "  '" & lOPDSrNO & "'," & Val(lblNetAmt.Text) & "," & Val(lblReturn.Text) & ","
        StrSql = StrSql & " " & Val(txtPaid.Text) & ",'" & Trim(lOPDSrNO) & "'," & lFyId & "," & IsLabBilling & ")"
        cmd.CommandText = StrSql
        cmd.ExecuteNonQuery()

        'Data GridView Items Save
        For i = 0 To DataGridView1.RowCount - 1
            ' Only lines whose Rate cell (index 3) is above 0 are saved, so free services in the
            ' grid are left out. Each line stores the rate as both Rate and ORGIONALRATE,
            ' Col_BasicAmt as NETAMT, Col_NetAmount as AMTPAID, and the Mode 1 lPaymentID.
            ' PACKAGEID and LineNo are written as 0.
            If Val(DataGridView1.Rows(i).Cells(3).Value) > 0 Then
                strsql1 = " Insert into  OPDDETAIL(OPDID,OPDDATE,BRANCHID,CompanyId,userId,EDATE,SERVICEID, QUANTITY ," _
                         + "Rate,Amount,ORGIONALRATE,DISCPER,DISCAMT,NETAMT,CONSULTANTID,CONSULTANTCUTPER , CONSULTANTCUTAMT," _
                         + "PACKAGEID,LineNo,AMTPAID,REPEATORDERTYPE,PaymentId,discremarks,discrctno  ) values ('" _
                         & Val(lOPDID) & "','" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "','" & Boid & "','" _
                         & CompanyID & "', '" & lUserId & "','" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "'," _
                         & Val(Val(DataGridView1.Rows(i).Cells(Col_ItemID).Value)) & ",  " _
                         & Val(DataGridView1.Rows(i).Cells(Col_Qty).Value) & "," _
                         & Val(DataGridView1.Rows(i).Cells(Col_Rate).Value) & ", " _
                         & Val(DataGridView1.Rows(i).Cells(Col_Amount).Value) & ",'" _
                         & Val(DataGridView1.Rows(i).Cells(Col_Rate).Value) & "', " _
                         & Val(DataGridView1.Rows(i).Cells(Col_DiscPer).Value) & "," _
                         & Val(DataGridView1.Rows(i).Cells(Col_DiscAmount).Value) & ", " _
                         & Val(DataGridView1.Rows(i).Cells(Col_BasicAmt).Value) & "," _
                         & Val(lDrId) & ", " _
                         & Val(DataGridView1.Rows(i).Cells(Col_DrCutPer).Value) & ",'" _
                         & Val(ldrName) & "', " _
                         & Val(0) & ",0," & Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value) _
                         & ", 'N'," & lPaymentID & ",'-','-')"

                cmd.CommandText = strsql1
                cmd.ExecuteNonQuery()
            End If
        Next
        Dim str As String
        ' The bill is printed under the receipt id its lines carry, the first receipt's.
        Dim lBillPaymentID As Long = lPaymentID
        ' TRANSNAME for every receipt below: LAB for lab billing, otherwise OPD.
        If IsLabBilling > 0 Then
            str = "LAB"
        Else
            str = "OPD"
        End If

        'Insert in Payment detail in Add Case Only
        If DataGridView3.Rows.Count > 0 Then
            ' With split payments, each row whose amount (cell 3) is above 0 gets a fresh
            ' PaymentID and receipt number, overwriting lPaymentID. The payment mode saved is the
            ' row's hidden mode ID from cell 1. This branch leaves OPDHEADER's PAIDAMT and
            ' OPDBALAMT as first inserted.
            For i = 0 To DataGridView3.RowCount - 1
                If Val(DataGridView3.Rows(i).Cells(3).Value) > 0 Then
                    lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
                    lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
                    If Len(Trim(lPaymentNo)) < 4 Then
                        lPaymentNo = objFun.Pad(lPaymentNo, 5, "L", 0)
                    End If

                    strsql1 = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,PAIDAMOUNT,"
                    strsql1 = strsql1 & " BRANCHID, CompanyID, userId, "
                    strsql1 = strsql1 & " EDATE, CHQNO,  CHQDT,"
                    strsql1 = strsql1 & " TRANSNAME,RECEIPTNO,PAYMENTMODEID,"
                    strsql1 = strsql1 & " Paymentid,RPREFIX ,RECEIPTDATE,"
                    strsql1 = strsql1 & " oldReceiptNo,PYTTime,cfyid) "
                    strsql1 = strsql1 & " Values ( "
                    strsql1 = strsql1 & " " & Val(lOPDID) & "," & Val(lDefaultPaymentTypteID) & "," & Val(DataGridView3.Rows(i).Cells(3).Value) & ","
                    strsql1 = strsql1 & " " & Val(Boid) & ", " & Val(CompanyID) & "," & Val(lUserId) & ","
                    strsql1 = strsql1 & " '" & Format(Now.Date(), DateFormatMySqlSave) & "','0', '" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "','" & str & "',"
                    strsql1 = strsql1 & " " & lPaymentNo & "," & Val(DataGridView3.Rows(i).Cells(1).Value) & "," & lPaymentID & ","
                    strsql1 = strsql1 & " 'R','" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "',"
                    ' oldReceiptNo is RO plus the receipt number passed through objFun.Pad with 6,
                    ' L and 0. RPREFIX is R, CHQNO is 0, EDATE is today, and CHQDT and RECEIPTDATE
                    ' are the bill date.
                    strsql1 = strsql1 & " 'RO" & objFun.Pad(lPaymentNo, "6", "L", "0") & "', '" & Format(dtpkOPTime.Value, "HH:mm") & "'," & lFyId & ")"
                    cmd.CommandText = strsql1
                    cmd.ExecuteNonQuery()
                End If
            Next
        Else
            'Insert in Payment detail in Add Case Only
            strsql1 = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,PAIDAMOUNT,"
            strsql1 = strsql1 & " BRANCHID, CompanyID, userId, "
            strsql1 = strsql1 & " EDATE, CHQNO,  CHQDT,"
            strsql1 = strsql1 & " TRANSNAME,RECEIPTNO,PAYMENTMODEID,"
            strsql1 = strsql1 & " Paymentid,RPREFIX ,RECEIPTDATE,"
            strsql1 = strsql1 & " oldReceiptNo,PYTTime,cfyid) "
            strsql1 = strsql1 & " Values ( "
            ' Without payment rows, one receipt for the whole txtPaid amount is written with the
            ' default payment mode. It uses the PaymentID and receipt number taken in Mode 1 at
            ' the top, which is the same ID the service lines carry.
            strsql1 = strsql1 & " " & Val(lOPDID) & "," & Val(lDefaultPaymentTypteID) & "," & Val(txtPaid.Text) & ","
            strsql1 = strsql1 & " " & Val(Boid) & ", " & Val(CompanyID) & "," & Val(lUserId) & ","
            strsql1 = strsql1 & " '" & Format(Now.Date(), DateFormatMySqlSave) & "','0', '" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "','" & str & "',"
            strsql1 = strsql1 & " " & lPaymentNo & "," & Val(lDefaultPaymentModeID) & "," & lPaymentID & ","
            strsql1 = strsql1 & " 'R','" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "',"
            strsql1 = strsql1 & " 'RO" & objFun.Pad(lPaymentNo, "6", "L", "0") & "', '" & Format(dtpkOPTime.Value, "HH:mm") & "'," & lFyId & ")"
            cmd.CommandText = strsql1
            cmd.ExecuteNonQuery()

            ' The header was inserted with OPDBALAMT equal to lblReturn, so subtracting it again
            ' leaves 0. For example, net 500 and paid 300 give lblReturn 200, stored as 200, then
            ' 200 - 200 = 0.
            strsql1 = " Update OPDHeader Set PAIDAMT= " & Val(txtPaid.Text) & " ,"
            strsql1 = strsql1 & " OPDBALAMT=OPDBALAMT -" & Val(lblReturn.Text) & ""
            strsql1 = strsql1 & " Where OPDID=" & lOPDID & " And Branchid=" & Boid & ""
            cmd.CommandText = strsql1
            cmd.ExecuteNonQuery()

        End If
        ' Printed by the ID saved in lBillPaymentID, because the split-payment loop may have moved
        ' lPaymentID on.
        PdfReports.PrintHtmlOPDBill(lBillPaymentID, 0)

    End Sub
    ''' <summary>
    ''' Appends one service row to DataGridView1 and re-totals. Each call reapplies the same column
    ''' names, hiding, widths and read-only flags as setGridDefault. On Error Resume Next skips any
    ''' failing step and carries on with the next.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pItemId As Integer, ByVal ItemName As String, ByVal pItemQty As Integer,
                              ByVal pItemRATE As Integer,
                           ByVal pGSTID As Long, ByVal pGSTRate As Double, ByVal pOrderType As Integer, ByVal pAddOnAmt As Long, ByVal pItemName As String, ByVal pItemNote As String)
        On Error Resume Next
        Dim NewRowArr() As String
        Dim btnDel As DataGridViewImageColumn

        ' After an earlier call added an image column there are 25 columns. Setting ColumnCount to
        ' 24 drops that last column and a new one is added below, so the delete image stays at
        ' index 24.
        DataGridView1.ColumnCount = 24
        DataGridView1.Columns(Col_srno).Name = "Sr."
        DataGridView1.Columns(Col_ItemName).Name = "Product Name"
        DataGridView1.Columns(Col_Qty).Name = "Qty"
        DataGridView1.Columns(Col_Rate).Name = "Rate"
        DataGridView1.Columns(Col_Amount).Name = "Amt"
        DataGridView1.Columns(Col_ItemID).Name = "ItemID"
        DataGridView1.Columns(Col_DiscPer).Name = "DiscPer"
        ' Col_DiscAmount is named DiscPer too. Every column access in this form is by index, not
        ' by name.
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
        DataGridView1.Columns(Col_DrCutAmt).Visible = False

        HideGridColumns()
        SetGridColWidth()
        DataGridView1.Columns(Col_srno).ReadOnly = True
        DataGridView1.Columns(Col_ItemName).ReadOnly = True
        DataGridView1.Columns(Col_Amount).ReadOnly = True
        DataGridView1.Columns(Col_GSTAmt).ReadOnly = True
        DataGridView1.Columns(Col_BasicAmt).ReadOnly = True

        ' pItemQty and pItemRATE are Integers, so a fractional rate is rounded when the caller's
        ' value is converted (99.6 becomes 100). Example with GST: qty 2, rate 150 and GST 18 give
        ' amount 300, GST 54, SGST and CGST of 9 percent and 27 each, and net 354. Both callers in
        ' this form pass a GST rate of 0.
        lAmt = pItemQty * pItemRATE
        If pGSTRate > 0 Then
            lGSTAmt = Math.Round(lAmt * pGSTRate / 100, 2)
            lSGSTPER = Math.Round(pGSTRate / 2, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If
        lNetAmt = lAmt + lGSTAmt

        lProductStr = ItemName
        ' The lSr argument is replaced: the serial is the current RowCount plus 1, so with 3 rows
        ' the new one is numbered 4. Deleting a row does not renumber the others.
        lSr = DataGridView1.RowCount + 1
        ' Values follow the Col_ order and are stored as strings. Both discount cells start at 0,
        ' and BasicAmt starts equal to the pre-GST amount until CellValidated applies a discount.
        NewRowArr = {lSr, lProductStr, pItemQty, pItemRATE, lAmt, pItemId, 0, 0, lAmt, "",
                    pGSTID, pGSTRate, lGSTAmt, 0, 0, lCgstPer, lCgstAmt, lSGSTPER, LSGSTAMT, lNetAmt, pOrderType, pAddOnAmt,
                     ItemName, pItemNote}

        DataGridView1.Rows.Add(NewRowArr)
        btnDel = New DataGridViewImageColumn
        Dim img As Image = My.Resources.dels
        btnDel.Image = img
        DataGridView1.Columns.Add(btnDel)
        btnDel.HeaderText = "Image"
        btnDel.Name = "img"
        ' DisplayIndex 24 keeps the image after the data columns on screen.
        btnDel.DisplayIndex = 24
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        CalListTotal()
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 at load as 24 empty text columns with no image column; the first
    ''' FillGridItems call adds it. Calculated columns are read-only, so of the visible cells only
    ''' Qty, Rate and the two discount cells can be typed into.
    ''' </summary>
    Private Sub setGridDefault()
        On Error Resume Next
        DataGridView1.Columns.Clear()
        DataGridView1.ColumnCount = 24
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
        DataGridView1.Columns(Col_DrCutAmt).Visible = False
        HideGridColumns()
        SetGridColWidth()
        DataGridView1.Columns(Col_srno).ReadOnly = True
        DataGridView1.Columns(Col_ItemName).ReadOnly = True
        DataGridView1.Columns(Col_Amount).ReadOnly = True
        DataGridView1.Columns(Col_GSTAmt).ReadOnly = True
        DataGridView1.Columns(Col_BasicAmt).ReadOnly = True
        txtName.Focus()
    End Sub
    ''' <summary>
    ''' The serial column takes 5 percent of the grid width, the name 28 percent, and each later
    ''' column an eleventh. A 1100-pixel grid gives 55, 308 and 100.
    ''' </summary>
    Private Sub SetGridColWidth()
        On Error Resume Next
        Dim i As Integer
        DataGridView1.Columns(Col_srno).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(Col_ItemName).Width = DataGridView1.Width * 28 / 100
        For i = 2 To DataGridView1.ColumnCount
            DataGridView1.Columns(i).Width = DataGridView1.Width / 11
        Next
    End Sub
    ''' <summary>
    ''' Leaves only Sr, Product Name, Qty, Rate, Amt, the two discount columns and BasicAmt visible.
    ''' The GST and net columns stay in the grid for CalListTotal and SaveRecord.
    ''' </summary>
    Private Sub HideGridColumns()
        On Error Resume Next
        DataGridView1.Columns(Col_ItemID).Visible = False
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
        DataGridView1.Columns(Col_DrCutAmt).Visible = False
    End Sub
    ''' <summary>
    ''' Same delete logic as DataGridView1_CellContentClick_1, which carries the Handles clause and
    ''' also ignores header clicks.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If e.ColumnIndex = 24 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(Me.DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else
        End If

    End Sub
    ''' <summary>
    ''' Re-sums every grid row from scratch. The net, balance and paid amounts shown all use the sum
    ''' of BasicAmt (after discount, before GST) rounded to a whole number. For example, lines of
    ''' 150.40 and 200.25 give 350.65, shown as 351.00. The GST and net-amount sums stay in fields
    ''' only.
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

        For i = 0 To DataGridView1.Rows.Count - 1
            lListQtyTotal = lListQtyTotal + Val(DataGridView1.Rows(i).Cells(Col_Qty).Value)
            lTotalQtyRate = lTotalQtyRate + Val(DataGridView1.Rows(i).Cells(Col_Amount).Value)
            lDiscTotal = lDiscTotal + Val(DataGridView1.Rows(i).Cells(Col_DiscAmount).Value)
            lSubTotal = lSubTotal + Val(DataGridView1.Rows(i).Cells(Col_BasicAmt).Value)
            lTotalGSTAmt = lTotalGSTAmt + Val(DataGridView1.Rows(i).Cells(Col_GSTAmt).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value)
            lRndOff = Math.Round(lListAmtTotal) - lListAmtTotal
        Next
        ' txtServiceTotal gets the gross sum of Amt, unformatted; CalTotalPyt reads it back.
        txtServiceTotal.Text = lTotalQtyRate
        txtDiscount.Text = Format(lDiscTotal, "0.00")
        lblNetAmt.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        lblBillBalance.Text = Format(Math.Round(lSubTotal, 0), "0.00")
        ' Setting txtPaid raises txtPaid_TextChanged, which overwrites lblBillBalance with net
        ' minus paid (0) right after the line above set it. A paid total from the payment grid is
        ' replaced here whenever the service lines change.
        txtPaid.Text = Format(Math.Round(lSubTotal, 0), "0.00")
    End Sub
    ''' <summary>
    ''' Asks for a reason. If one is given, it flags as cancelled the SALEHEADER row of this branch
    ''' whose KOTID equals Id, then closes the form. An empty reason only shows a message.
    ''' </summary>
    Private Sub CancelOrder()
        Dim InvDate As String
        InvDate = Date.Now.ToString("yyyy-MM-dd HH:mm")
        Dim lCancelReason As String
        Dim strsql1 As String
        lInvTime = Date.Now.ToString("HH:mm")

        lCancelReason = InputBox("Please Enter reason for Cancellation")
        If Len(lCancelReason) = 0 Then
            MsgBox("Please Enter reason for Cancelation" & vbCrLf & "Please try Again")
        Else
            Try
                lInvoiceID = objFun.GetNextIdbyTable("INVOICEID", "SALEHEADER", "")
                lInvoiceNo = objFun.GetNextIdbyTable("INVOICENO", "SALEHEADER", "")
                ' The reason goes through MySqlHelper.EscapeString so quotes in it stay inside the
                ' SQL string literal.
                strsql1 = "Update SALEHEADER Set CancelKOT=1  ,CancelKOTRemarks='" & MySqlHelper.EscapeString(lCancelReason) & "'"
                strsql1 = strsql1 & " Where Branchid=" & Boid & " And KOTID=" & Id
                objFun.SaveStrSqlFun(strsql1)
                MsgBox("Order Cancelled")
                Me.Close()
            Catch exp As Exception
                ' On failure the message is shown and the form stays open.
                MsgBox(exp.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only the button named cmdSave is recoloured; any other button is left as it is.
    ''' </summary>
    Private Sub setButtonColors(pName As Button)
        If pName.Name = "cmdSave" Then
            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White
        End If
    End Sub

    Private Sub pnlItems_Paint(sender As Object, e As PaintEventArgs)

    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub setcontrol()
    End Sub
    ''' <summary>
    ''' DefaultButton2 makes No the default, so pressing Enter on the prompt does not cancel.
    ''' </summary>
    Private Sub cmdCancelOrder_Click(sender As Object, e As EventArgs)
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            CancelOrder()
        End If
    End Sub

    ''' <summary>
    ''' lblReturn becomes net minus paid with two decimals, so 500 and 300 give 200.00. SaveRecord
    ''' stores it as the header balance.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs)
        lblReturn.Text = Format(Val(lblNetAmt.Text) - Val(txtPaid.Text), "0.00")
    End Sub

    ''' <summary>
    ''' Appends one payment row: hidden serial, hidden mode ID, mode text and amount in columns 0 to
    ''' 3, plus a delete image column. Setting ColumnCount to 4 drops the previous call's image
    ''' column before a new one is added, so the image stays at index 4. pPaidAmt is an Integer, so
    ''' 250.60 is stored as 251.
    ''' </summary>
    Private Sub FillPytGrid(ByVal lSr As Integer, ByVal pPayModeID As Integer, ByVal pPayMode As String, ByVal pPaidAmt As Integer)
        On Error Resume Next
        Dim NewRowArr() As String
        Dim btnDel As DataGridViewImageColumn
        DataGridView3.ColumnCount = 4
        DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView3.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim p As New Padding(4, 4, 2, 4)

        DataGridView3.RowTemplate.DefaultCellStyle.Padding = p
        objFun.SetGridRowHeight(DataGridView3)
        NewRowArr = {lSr, pPayModeID, pPayMode, pPaidAmt}
        DataGridView3.Rows.Add(NewRowArr)

        btnDel = New DataGridViewImageColumn
        Dim img As Image
        ' The file image is copied into a new Bitmap inside Using, so the file is released when
        ' the original is disposed rather than held by the grid.
        Using lTmpImage As Image = Image.FromFile(lImgFolderPath & "del.png")
            img = New Bitmap(lTmpImage)
        End Using
        btnDel.Image = img
        DataGridView3.Columns.Add(btnDel)
        btnDel.HeaderText = "Image"
        btnDel.Name = "img"

        ' Width 0 plus Visible False hides the serial and mode ID. The shown columns take 40, 20
        ' and 15 percent of the grid width.
        DataGridView3.Columns(0).Width = 0
        DataGridView3.Columns(1).Width = 0
        DataGridView3.Columns(2).Width = DataGridView3.Width * 40 / 100
        DataGridView3.Columns(3).Width = DataGridView3.Width * 20 / 100
        DataGridView3.Columns(4).Width = DataGridView3.Width * 15 / 100

        DataGridView3.Columns(0).Visible = False
        DataGridView3.Columns(1).Visible = False

        DataGridView3.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView3.BackgroundColor = Color.WhiteSmoke
        'Remove the selection backcolor(highlight)
        DataGridView3.DefaultCellStyle.SelectionBackColor = Color.White
        'Remove the text selection color(will turn black)
        DataGridView3.DefaultCellStyle.SelectionForeColor = Color.Black
        'Textwrap in cell
        DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        'Select entire row
        DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        'Disallow column sizing
        DataGridView3.AllowUserToResizeColumns = False
        DataGridView3.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView3.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 11)
    End Sub
    ''' <summary>
    ''' Sums the payment amounts in cell 3 into txtGrdPytTotal and txtPaid. Setting txtPaid sets
    ''' lblBillBalance through txtPaid_TextChanged, then the last line replaces it with service
    ''' total minus payments minus discount: 1000, 600 and 100 give 300.
    ''' </summary>
    Private Sub CalTotalPyt()
        Dim lTotalAmt As Double = 0
        Dim i As Integer
        For i = 0 To DataGridView3.Rows.Count - 1
            lTotalAmt += Val(DataGridView3.Rows(i).Cells(3).Value)
        Next
        txtGrdPytTotal.Text = lTotalAmt
        txtPaid.Text = lTotalAmt
        ' Format yields text such as 400.00, which is converted back to a number for the
        ' subtraction, so the balance shows unformatted.
        lblBillBalance.Text = Format(Val(txtServiceTotal.Text) - Val(lTotalAmt), "0.00") - Val(txtDiscount.Text)

    End Sub

    ''' <summary>
    ''' A positive ID loads that patient's latest registration, unless lRegId is already above 0, in
    ''' which case that registration is reloaded instead. Errors are dropped without a message.
    ''' </summary>
    Private Sub txtPatientID_LostFocus(sender As Object, e As EventArgs) Handles txtPatientID.LostFocus
        On Error GoTo Err1
        If Val(txtPatientID.Text) > 0 Then
            ShowRegistration(0, Val(txtPatientID.Text))
        End If
        Exit Sub
Err1:
    End Sub

    Private Sub txtPatientID_TextChanged(sender As Object, e As EventArgs) Handles txtPatientID.TextChanged

    End Sub

    ''' <summary>
    ''' Lists this branch's patients sharing the mobile number. The chosen patient is loaded
    ''' through the registration path when one exists.
    ''' </summary>
    Private Sub ShowPatientData()
        Dim sql As String
        Dim frmPMR As frmPatientMatchingRecords
        sql = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,Mobileno,"
        sql = sql + " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        sql = sql + " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1,  "
        sql = sql + " CITYNAME, P.dob, P.PATIENTEMAIL"
        sql = sql + " FROM PatientMaster P "
        ' Val keeps only the leading number of the text, so 98765abc is searched as 98765.
        sql = sql + " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid
        frmPMR = New frmPatientMatchingRecords
        frmPMR.lStrSql = sql
        frmPMR.ShowDialog()
        lPatientID = frmPMR.lRegId       'CONTAIN THE PATIENTID
        frmPMR.Dispose()
        If lPatientID > 0 Then
            ' A patient with a registration is loaded with that registration's doctor, panel and
            ' department. Any other patient gets master data only, and SaveRecord uses the default
            ' IDs.
            lRegId = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientID))
            If lRegId > 0 Then
                ShowRegistration(0, lPatientID)
            Else
                ShowPatientInfoOnly(lPatientID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads one patient's master row from this branch into the name, guardian, age and mobile
    ''' fields and the summary label, without a registration. The department is reset to 0 so
    ''' SaveRecord falls back to lDefaultDeptId, while lDrId, lPanelID and lInsuranceID keep their
    ''' current values. Errors are shown in a message box.
    ''' </summary>
    Private Sub ShowPatientInfoOnly(pPatientId As Long)
        On Error GoTo Err1
        Dim dt As DataTable
        Dim sql As String
        Dim str As String
        sql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        sql = sql + " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME, "
        sql = sql + " P.SEX,P.PATIENTEMAIL,ADDRESS1, CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        sql = sql + " ADDRESS2, PHONE1,CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,"
        sql = sql + " PHONE2,MOBILENO,P.RELIGIONID,PanelID,"
        sql = sql + " P.COUNTRYID,OCCUPATION, "
        sql = sql + " CITYNAME,P.dob,"
        sql = sql + " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"
        sql = sql + " P.FIRSTNAME,P.LASTNAME"
        sql = sql + " from PatientMaster P"
        sql = sql & " Where Branchid=" & Boid & " And PatientID=" & pPatientId & " "
        dt = objFun.GetDataTable(sql)
        If dt.Rows.Count > 0 Then
            lPatientID = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N"))
            txtMobile.Text = objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N")
            lPatientID = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N"))
            lPatientName = objFun.CheckNullSetValue(dt.Rows(0)("Name"), "S")
            lGName = objFun.CheckNullSetValue(dt.Rows(0)("GName"), "S")

            lPatientAgeYrs = CLng(objFun.CheckNullSetValue(dt.Rows(0)("AGEYRS"), "N"))
            lPatientAgeMnth = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEMONTHS"), "N"))
            lPatientAgeDays = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEDAYS"), "N"))
            txtMobile.Text = objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N")
            lDeptId = 0
            lDeptName = ""
            txtPatientID.Text = lPatientID
            ' The summary is made of label and value pairs passed through objFun.MAKELONG with
            ' sizes 20, 60, 50 and 120, with the lines separated by blank lines.
            str = objFun.MAKELONG("Name", 20, True, False) & objFun.MAKELONG(lPatientName, 60, True, False) & objFun.MAKELONG("Gardian", 20, True, False) & objFun.MAKELONG("" & lGName, 50, True, False) & vbCrLf & vbCrLf
            str = str & objFun.MAKELONG("Age/Gender", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("Sex"), "S"), 60, True, False) & objFun.MAKELONG("Mobile/Email", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("PATIENTEMAIL"), "S"), 50, True, False) & vbCrLf & vbCrLf
            str = str & objFun.MAKELONG("Address", 20, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(dt.Rows(0)("Address1"), "N"), 120, True, False) & vbCrLf

            lblPatientGeneralDt.Text = str
        End If
        Exit Sub
Err1:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Loads one registration with its patient, consultant, panel, OPD type and department. It
    ''' selects the lRegId field when above 0, otherwise the newest RegID of pPatientID in this
    ''' branch. With neither, only the branch limits the query and the first row returned is used.
    ''' pMobileNo is not read.
    ''' </summary>
    Private Sub ShowRegistration(pMobileNo As Long, pPatientID As Long)
        On Error GoTo Err1
        Dim dt As New DataTable
        Dim sql As String
        Dim str As String
        sql = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME," _
            + " " _
            + " P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS ,CONCAT_WS('-', P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) as PAge," _
            + " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName," _
            + " ADDRESS2, PHONE1,d.deptName,IsNew," _
            + " PHONE2,MOBILENO,P.RELIGIONID,C.CONSULTANTNAME," _
            + " P.COUNTRYID,OCCUPATION,C.CONSULTANTID, " _
            + " CITYNAME, R.OPDTYPEID,REFDRID,DRINCHARGEID," _
            + " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT," _
            + " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ," _
            + " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , " _
            + " P.FIRSTNAME,P.LASTNAME,R.RegID " _
            + " from PatientMaster P,Registration R ," _
            + " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d " _
            + " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        If lRegId > 0 Then
            sql = sql + "  And RegID=" & lRegId
        Else
            If Val(pPatientID) > 0 Then
                sql = sql + "  And RegID=(Select Max(RegId) from Registration Where Branchid=" & Boid & " And PatientID=" & Val(pPatientID) & " )"
            End If
        End If
        sql = sql & " and r.Branchid=" & Boid & " "
        ' The joins need matching panel, consultant and OPD type rows in the same branch, plus a
        ' department row. A registration lacking any of them returns no row and leaves the form
        ' unchanged.
        sql = sql _
            + " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID " _
            + " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID " _
            + " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "

        dt = objFun.GetDataTable(sql)
        If dt.Rows.Count > 0 Then
            lPatientID = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PatientID"), "N"))
            lRegId = CLng(objFun.CheckNullSetValue(dt.Rows(0)("Regid"), "N"))
            lPatientName = objFun.CheckNullSetValue(dt.Rows(0)("Name"), "S")
            lGName = objFun.CheckNullSetValue(dt.Rows(0)("GName"), "S")
            lPatientAgeYrs = CLng(objFun.CheckNullSetValue(dt.Rows(0)("AGEYRS"), "N"))
            lPatientAgeMnth = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEMONTHS"), "N"))
            lPatientAgeDays = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PATIENTAGEDAYS"), "N"))
            ' ConsultantID comes through the DRINCHARGEID join, so lDrId is the in-charge
            ' consultant. SaveRecord also writes it as the referring doctor.
            lDrId = CLng(objFun.CheckNullSetValue(dt.Rows(0)("ConsultantID"), "N"))
            ldrName = objFun.CheckNullSetValue(dt.Rows(0)("CONSULTANTNAME"), "S")
            lPanelID = CLng(objFun.CheckNullSetValue(dt.Rows(0)("PanelID"), "N"))
            lPanelName = objFun.CheckNullSetValue(dt.Rows(0)("PanelName"), "S")
            txtMobile.Text = objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N")
            lDeptId = CLng(objFun.CheckNullSetValue(dt.Rows(0)("DeptID"), "N"))
            lDeptName = objFun.CheckNullSetValue(dt.Rows(0)("DeptName"), "N")
            txtPatientID.Text = lPatientID
            str = objFun.MAKELONG("Name", 20, True, False) & objFun.MAKELONG(lPatientName, 60, True, False) & objFun.MAKELONG("Gardian", 20, True, False) & objFun.MAKELONG("" & lGName, 50, True, False) & vbCrLf & vbCrLf
            str = str & objFun.MAKELONG("Age/Gender", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("Sex"), "S"), 60, True, False) & objFun.MAKELONG("Mobile/Email", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(dt.Rows(0)("PATIENTEMAIL"), "S"), 50, True, False) & vbCrLf & vbCrLf
            str = str & objFun.MAKELONG("Department", 20, True, False) & objFun.MAKELONG(lDeptName, 60, False, False) & objFun.MAKELONG("Consultant", 20, True, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("CNAME"), "S"), 50, True, False) & vbCrLf & vbCrLf
            str = str & objFun.MAKELONG("Address", 20, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(dt.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(dt.Rows(0)("Address1"), "N"), 120, True, False) & vbCrLf

            lblPatientGeneralDt.Text = str
        End If
        Exit Sub
Err1:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Offers matching patients only when no registration is loaded, the mobile box holds exactly
    ''' 10 characters and the patient ID box is empty. The picker opens only if at least one patient
    ''' in this branch has that number. Errors are dropped silently.
    ''' </summary>
    Private Sub txtMobile_LostFocus(sender As Object, e As EventArgs) Handles txtMobile.LostFocus
        On Error GoTo Err1
        If lRegId > 0 Then Exit Sub
        Dim sql As String
        If Len(Trim(txtMobile.Text)) = 10 And Len(Me.txtPatientID.Text) = 0 Then
            sql = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            If objFun.GetTableRecordCountByQuery(sql) > 0 Then
                ShowPatientData()
            End If
        End If
        Exit Sub
Err1:
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If MsgBox("Are you sure to Close", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Refuses to bill a patient with an IPDHEADER row whose DISCHARGEFLAG is N; with no patient
    ''' loaded, this check is skipped. A net amount of 0 or less stops with a message. The prompt
    ''' shows txtPaid in currency and in words, and answering No aborts without saving.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim sql As String
        Dim ipStatus As Integer 'FOR CHECKING IF PATIENT IS ADMITTED OR NOT
        If lPatientID > 0 Then
            sql = "SELECT patientid FROM IPDHEADER WHERE PATIENTID=" & lPatientID & " AND DISCHARGEFLAG='N'"
            ipStatus = Val(objFun.GetTableRecordCountByQuery(sql))
            If ipStatus > 0 Then
                MsgBox("This Patient is already Admitted " & vbCrLf & "So Can't generate OPD Bill", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        If Val(lblNetAmt.Text) > 0 Then
            If MsgBox("OPD Payment receipt of Rs. " & objFun.FCurrency(txtPaid.Text) & " ( " & objFun.AmtInWord(txtPaid.Text) & " ) Will generated" & vbCrLf & "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

                SaveRecord()
            Else
                MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Reached only after SaveRecord returns normally; an exception from it skips both the
            ' message and the close.
            MsgBox("Record Saved", MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox("No Item found", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Enter (key code 13) is replaced by the keys objFun.KeyPressed returns for the active
    ''' control, sent with SendKeys.
    ''' </summary>
    Private Sub frmOPDBillingNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 13 Then SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter


        ' Column 2 is Col_Qty. When the row's quantity equals 2 the editor opens with its text
        ' selected; otherwise it opens without selecting.
        If DataGridView1.Item(2, e.RowIndex).Value = 2 Then
            DataGridView1.BeginEdit(True)
        Else
            DataGridView1.BeginEdit(False)
        End If


    End Sub

    ''' <summary>
    ''' Recomputes the row after any of its cells is validated, then re-totals. Amount is Qty times
    ''' Rate. Editing DiscPer (column 6) sets DiscAmount from the Amt cell, rounded to a whole
    ''' number. Editing DiscAmount (column 7) sets DiscPer to two places. BasicAmt is amount minus
    ''' DiscAmount, and GST applies to BasicAmt. Example: qty 2, rate 150 and DiscPer 10 give amount
    ''' 300, discount 30 and basic 270; typing a discount of 45 gives DiscPer 15 and basic 255.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated


        lAmt = 0
        lDiscAmt = 0
        lBasicAmt = 0
        'Qty*Rate
        lAmt = (DataGridView1.Rows(e.RowIndex).Cells(Col_Qty).Value * Val(DataGridView1.Rows(e.RowIndex).Cells(Col_Rate).Value))
        lBasicAmt = lAmt


        'If Discper is changed
        If e.ColumnIndex = 6 Then
            lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(Col_Amount).Value) * Val(DataGridView1.Rows(e.RowIndex).Cells(Col_DiscPer).Value) / 100
            DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value = Math.Round(lDiscAmt, 0)
            lBasicAmt = lAmt - lDiscAmt
        End If

        'If discounted amt is changed
        If e.ColumnIndex = 7 Then
            lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value)
            ' With an amount of 0, the Double division gives NaN or infinity rather than an error,
            ' and that result is stored.
            DataGridView1.Rows(e.RowIndex).Cells(Col_DiscPer).Value = Math.Round((lDiscAmt * 100) / lAmt, 2)
        End If
        ' The cell is read again for every edit, so changing Qty keeps the typed discount amount
        ' and leaves DiscPer unchanged.
        lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value)
        lBasicAmt = lAmt - lDiscAmt
        'Calculate GST on basicAmt
        If Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) > 0 Then
            lGSTAmt = Math.Round(lBasicAmt * Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 100, 2)
            lSGSTPER = Math.Round(Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 2, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT

        End If
        lNetAmt = lBasicAmt + lGSTAmt

        DataGridView1.Rows(e.RowIndex).Cells(Col_Amount).Value = lAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lBasicAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_GSTAmt).Value = (lGSTAmt)
        DataGridView1.Rows(e.RowIndex).Cells(Col_CGSTAMT).Value = (lCgstAmt)
        DataGridView1.Rows(e.RowIndex).Cells(Col_SGSTAMT).Value = (LSGSTAMT)
        DataGridView1.Rows(e.RowIndex).Cells(Col_NetAmount).Value = (lNetAmt)
        CalListTotal()


    End Sub

    ''' <summary>
    ''' Header clicks (RowIndex -1) are ignored. A click on image column 24 asks for confirmation,
    ''' then removes the first row in SelectedRows and re-totals.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 24 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(Me.DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' The balance is net minus paid, unformatted, so 500 and 300 give 200. CalListTotal and
    ''' CalTotalPyt both set txtPaid and so trigger this.
    ''' </summary>
    Private Sub txtPaid_TextChanged(sender As Object, e As EventArgs) Handles txtPaid.TextChanged
        lblBillBalance.Text = Val(lblNetAmt.Text) - Val(txtPaid.Text)
    End Sub

    ''' <summary>
    ''' Adds a payment row only for an amount above 0, using the combo's PYTMODEID and text. The
    ''' serial passed is 1 for every row, and the entry box is cleared afterwards.
    ''' </summary>
    Private Sub cmdAddtoGrid_Click(sender As Object, e As EventArgs) Handles cmdAddtoGrid.Click
        If Val(txtPytPaidAmt.Text) > 0 Then
            FillPytGrid(1, ComboBox1.SelectedValue, ComboBox1.Text, Val(txtPytPaidAmt.Text))
            CalTotalPyt()
            txtPytPaidAmt.Text = ""
        End If
    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick

    End Sub

    Private Sub DataGridView3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 4 is the image column FillPytGrid adds. Removing a row re-runs CalTotalPyt so
        ' txtPaid and the balance follow.
        If e.ColumnIndex = 4 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView3.Rows.RemoveAt(Me.DataGridView3.SelectedRows(0).Index)
                CalTotalPyt()
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Fits the form inside frmMain below PanelHeader, to the right of Panel1 and above Panel9,
    ''' then sizes the tab control and service grid from it. Panel6 takes the label's width before
    ''' the label is set to the tab control's width, so it follows the previous size. Errors are
    ''' skipped.
    ''' </summary>
    Private Sub frmOPDBillingNew_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Const Space As Int32 = 10

        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        Panel6.Width = lblPatientGeneralDt.Width
        lblPatientGeneralDt.Width = TabControl1.Width
        TabControl1.Left = Space
        TabControl1.Height = Me.Height - lblHdr.Height - Panel6.Height - pnlBtmBtn.Height - Space
        DataGridView1.Height = TabControl1.TabPages(1).Height - txtPackage.Height - lblPkg.Height + 15

    End Sub

    Private Sub CalAmt()
        ' The amount is quantity times rate when quantity is above 0 (3 and 120 give 360),
        ' otherwise 0. The second And operand is the quantity taken as a Boolean, true for any
        ' non-zero value.
        If Val(txtQty.Text) > 0 And Val(txtQty.Text) Then
            txtAmt.Text = Val(txtQty.Text) * Val(txtRate.Text)
        Else
            txtAmt.Text = Val(0)
        End If
    End Sub

    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged
        CalAmt()
    End Sub

    Private Sub txtRate_TextChanged(sender As Object, e As EventArgs) Handles txtRate.TextChanged
        CalAmt()
    End Sub

    Private Sub txtMobile_TextChanged(sender As Object, e As EventArgs) Handles txtMobile.TextChanged

    End Sub

    ''' <summary>
    ''' Adds the typed service only when its name is longer than 2 characters and the quantity is
    ''' above 0, using lServiceId from the last name search. Val(txtAmt.Text) goes into the pGSTID
    ''' parameter and the GST rate passed is 0, so the row carries no GST. The inputs are then reset
    ''' with quantity 1.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If Len(txtName.Text) > 2 And Val(txtQty.Text) > 0 Then
            FillGridItems(0, lServiceId, Trim(txtName.Text), Val(txtQty.Text), Val(txtRate.Text), Val(txtAmt.Text), 0, Val(0), Val(0), "", "")
            txtAmt.Text = ""
            txtQty.Text = "1"
            txtRate.Text = ""
            txtName.Text = ""
            txtName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each key-up with more than one character opens the package search. Its result comes back
    ''' through the globals lSingleSearchId and lSingleSearchName, and all of the package's services
    ''' are appended to the grid.
    ''' </summary>
    Private Sub txtPackage_KeyUp(sender As Object, e As KeyEventArgs) Handles txtPackage.KeyUp
        On Error Resume Next
        If Len(Trim(txtPackage.Text)) > 1 Then
            Dim frmSSI As New frmSearchSingleItem
            If IsLabBilling = 0 Then
                frmSSI.lTag = "PL"
            Else
                frmSSI.lTag = "LP"
            End If
            frmSSI.lStartChar = Trim(txtPackage.Text)
            frmSSI.txtName.Focus()
            frmSSI.ShowDialog()
            frmSSI.Dispose()
            lPackageId = lSingleSearchId
            txtPackage.Text = lSingleSearchName
            txtQty.Text = "1"
            PopulatePackage(lPackageId)
            txtQty.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Appends each service of the package in this branch, in ItemLineNo order, through
    ''' FillGridItems, passing only service ID, name, quantity and rate. A package with no lines
    ''' adds nothing. Uses the form-level i as its counter.
    ''' </summary>
    Private Sub PopulatePackage(pPakageID As Long)
        Dim sql As String
        Dim dt As DataTable
        sql = " Select ID.PackageID,S.SERVICENAME,ID.SERVICEID,Quantity," _
             + "  Rate, Amount, DISCPER, DISCAMT, " _
             + "   NETAMT,CONSULTANTID,CONSULTANTCUTPER," _
             + "   ItemLineNo, REPEATORDERTYPE, " _
             + "   id.userid   " _
             + "   FROM PackageDetail ID,SERVICEMASTER S" _
             + "   WHERE ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID   "

        sql = sql & "   AND ID.BRANCHID=" & Boid & " AND ID.PackageID=" & pPakageID & " "
        sql = sql & "  Order by ItemLineNo "
        dt = objFun.GetDataTable(sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                FillGridItems(i + 1, dt.Rows(i)("ServiceID"), dt.Rows(i)("ServiceName"), objFun.CheckNullSetValue(dt.Rows(i)("Quantity"), "N"), objFun.CheckNullSetValue(dt.Rows(i)("Rate"), "N"), Val(0), Val(0), Val(0), Val(0), "", "")
            Next
        End If
    End Sub

    Private Sub txtPackage_TextChanged(sender As Object, e As EventArgs) Handles txtPackage.TextChanged

    End Sub

    ''' <summary>
    ''' Every key-up, with no length check, opens the service search with tag SL or LS. The chosen
    ''' ID, name and rate come back in lSingleSearchId, lSingleSearchName and lSingleSearchName1,
    ''' and the amount is set for quantity 1.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        Dim frmSSI As New frmSearchSingleItem
        If IsLabBilling = 0 Then
            frmSSI.lTag = "SL"
        Else
            frmSSI.lTag = "LS"
        End If
        frmSSI.lStartChar = Trim(txtName.Text)
        frmSSI.txtName.Focus()
        frmSSI.ShowDialog()
        frmSSI.Dispose()
        lServiceId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtQty.Text = "1"
        txtRate.Text = lSingleSearchName1
        txtAmt.Text = Val(txtQty.Text) * Val(txtRate.Text)
        txtQty.Focus()
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the patient search with tag SP and loads only the chosen patient's master data, with
    ''' no registration, then moves focus to the package box.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        On Error Resume Next

        Dim frmSSI As New frmSearchSingleItem
        frmSSI.lTag = "SP"
        frmSSI.lStartChar = Trim(txtSearch.Text)
        frmSSI.txtName.Focus()
        frmSSI.ShowDialog()
        frmSSI.Dispose()
        txtPatientID.Text = lSingleSearchId
        txtSearch.Text = lSingleSearchName
        ShowPatientInfoOnly(lSingleSearchId)

        txtPackage.Focus()
    End Sub

    Private Sub txtSearch_Layout(sender As Object, e As LayoutEventArgs) Handles txtSearch.Layout

    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged

    End Sub

End Class
