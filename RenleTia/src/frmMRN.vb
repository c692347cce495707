' Records a material receipt: goods received from a supplier against the supplier's bill, entered
' line by line with batch, expiry, quantity, rate and GST, and stored in STITEMSINWARDHEADER and
' STITEMSINWARDDETAIL. Items and suppliers are chosen from one shared popup grid, DataGridView2,
' whose query and pick handling follow lPopupTag, which the item and supplier text boxes set as
' the user types. Lines enter DataGridView1 through FillGridItems, which works out amount and tax
' into hidden columns. CellValidated redoes a line after edits, and CalListTotal re-sums every
' line into the total labels after each change. On load, Mode 2 opens receipt Id through
' ShowRecord for editing, any other value starts a new receipt, and SaveKOT writes the grid in one
' transaction.
Option Explicit On
Imports MySql.Data.MySqlClient

Public Class frmMRN
    ''' <summary>
    ''' Totals that CalListTotal rebuilds from the grid on every call; the first six are reset to
    ''' zero at its start, so they never carry over from an earlier call.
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
    Dim lItemId As Long
    ''' <summary>
    ''' InwardID of the receipt to open, set by the caller before the form loads when Mode is 2.
    ''' ShowRecord loads it, SaveKOT deletes and rewrites it, and CancelOrder flags it, each scoped
    ''' to branch Boid.
    ''' </summary>
    Public Id As Long
    ''' <summary>
    ''' 2 opens receipt Id for editing; Load turns any other value into 1, a new receipt. Validata
    ''' checks for a duplicate bill number only in mode 1, and SaveKOT allocates new numbers only
    ''' when the mode is not 2.
    ''' </summary>
    Public Mode As Int16

    Dim lKotNo As Long
    Dim lSrNo As Integer = 1
    ''' <summary>
    ''' Column indexes of DataGridView1. They must match the order of values FillGridItems passes to
    ''' Rows.Add and the 23 columns SetGridCols creates. Several handlers use the bare numbers
    ''' instead (4 Qty, 5 Rate, 6 Amount, 8 and 9 discount, 13 GST percent), so moving a column
    ''' means changing those too.
    ''' </summary>
    Const Col_srno = 0
    Const Col_ItemName = 1
    Const Col_BatchNo = 2
    Const Col_Expiry = 3
    Const Col_Qty = 4
    Const Col_Rate = 5
    Const Col_Amount = 6
    Const Col_ItemID = 7
    Const Col_DiscPer = 8
    Const Col_DiscAmount = 9

    ''' <summary>
    ''' BasicAmt is the amount after discount, the base that CellValidated works tax on. GST holds
    ''' an empty string, GSTID the LEVISID of the chosen tax and GSTPER its percent; FillGridItems
    ''' writes zero to both IGST columns.
    ''' </summary>
    Const Col_BasicAmt = 10
    Const Col_GST = 11
    Const Col_GSTID = 12
    Const Col_GSTPER = 13
    Const Col_GSTAmt = 14
    Const Col_IGSTPER = 15
    Const Col_IGSTAMT = 16
    Const Col_CGSTPER = 17
    Const Col_CGSTAMT = 18
    Const Col_SGSTPER = 19
    Const Col_SGSTAMT = 20
    Const Col_NetAmount = 21
    Const Col_MRP = 22
    ''' <summary>
    ''' Scratch values shared by FillGridItems, CellValidated and CalRowAmt. Each calculation
    ''' overwrites them, so a value means something only right after the method that set it.
    ''' </summary>
    Dim lAmt As Double
    Dim lDiscAmt As Double
    Dim lBasicAmt As Double
    Dim lNetAmt As Double
    Dim i As Integer
    Dim lKOTDtTime As Date
    Dim lInwardDate As Date
    Dim lBillDate As Date
    Dim lKOTTime As String
    ''' <summary>
    ''' InwardID that SaveKOT writes under: copied from the stored header by ShowRecord in edit
    ''' mode, or allocated by SaveKOT for a new receipt. lInvoiceNo pairs with it the same way.
    ''' </summary>
    Public lInvoiceID As Long

    Dim lInvTime As String
    Dim lInvoiceNo As Long
    ''' <summary>
    ''' Form-level data objects. SaveKOT builds a new cmd for every statement and enlists each one
    ''' in Transaction; PopulateDataGridView declares its own local cmd and adp instead of using
    ''' these.
    ''' </summary>
    Dim adp As MySqlDataAdapter
    Dim cmd As MySqlCommand
    Dim Transaction As MySqlTransaction

    Dim lGSTAmt As Double
    Dim lGSTPer As Double
    Dim lSGSTPER As Double
    Dim LSGSTAMT As Double
    Dim lCgstPer As Double
    Dim lCgstAmt As Double

    Dim lProductStr As String
    Dim lItemRate As Double

    Dim lOrigionalItemName As String
    Dim lPaymentID As Long
    Dim lPopupTag As String

    ''' <summary>
    ''' Grid columns must exist and the form must be sized before ShowRecord adds rows, because
    ''' FillGridItems writes by column index and SetGridColWidth sets widths from the grid's width.
    ''' </summary>
    Private Sub frmMRN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        SetGridCols()
        setcontrol()
        ' Each combo row also carries TAXCHARGE. cmdAdd_Click reads it from the selected item as
        ' the GST percent, while SelectedValue gives the LEVISID.
        objFun.FillCombo(" SELECT LEVISID, LEVIS, TAXCHARGE FROM LEVISMASTER ORDER BY LEVIS ", cmbGst, "LEVIS", "LEVISID")
        If Mode = 2 Then
            Mode = 2
            ShowRecord(Id)
        Else
            Mode = 1
        End If
    End Sub
    ''' <summary>
    ''' Builds the popup's search query for the current lPopupTag and returns the matching rows for
    ''' DataGridView2. The pick handlers expect the ID in column 0 and the name in column 1; the
    ''' item query also returns ITEMRATE as column 2, which the item KeyUp hides.
    ''' </summary>
    Private Function PopulateDataGridView() As DataTable

        Dim dt As DataTable
        Dim lSqlStr As String = Nothing
        Dim lSearch As String = ""
        If lPopupTag = "I" Then
            lSqlStr = "SELECT ITEMID, ITEMNAME,ITEMRATE " & _
                   " FROM itemsmaster "
            lSqlStr = lSqlStr & " WHERE ITEMNAME LIKE @Search " & _
               " OR ''"
            ' The text goes in as a parameter wrapped in % on both sides, so typing para matches
            ' any name that contains para.
            lSearch = "%" & txtName.Text.Trim & "%"
        ElseIf lPopupTag = "P" Then
            lSqlStr = "SELECT PARTYID, NAME " & _
                   " FROM supplier "
            lSqlStr = lSqlStr & " WHERE NAME LIKE @Search " & _
               " OR ''"
            lSearch = "%" & txtPartyName.Text.Trim & "%"
        End If

        Using cmd As New MySqlCommand(lSqlStr, adocn)
            cmd.Parameters.AddWithValue("@Search", lSearch)
            Using adp As New MySqlDataAdapter(cmd)
                dt = New DataTable
                adp.Fill(dt)

                Return dt
            End Using
        End Using

    End Function
    ''' <summary>
    ''' Collects every failed check into one message instead of stopping at the first, shows it
    ''' once, and returns False if anything failed.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim bValid As Boolean = True
        Dim sError As String = "Please resolve following errors" & vbCrLf
        Dim lBillNo As String
        If Mode = 1 Then
            ' Only a new receipt checks for a duplicate: the same supplier (lblPartyID) with the
            ' same trimmed bill number. Edit mode skips this, since the receipt's own stored bill
            ' number would match.
            lBillNo = objFun.FindFieldbyQuery("Select BillNo From STITEMSINWARDHEADER" & " WHERE PARTYID=" & Val(lblPartyID.Text) & " AND  BILLNO='" & MySqlHelper.EscapeString(Trim(txtBillNo.Text)) & "'")
            If lBillNo = Trim(txtBillNo.Text) Then
                bValid = False
                sError = sError & " Supplier Bill No already exist" & vbCrLf
            End If
        End If

        If Len(Trim(txtPartyName.Text)) = 0 Then
            bValid = False
            sError = sError & " Supplier Name Can't be blank" & vbCrLf
        End If

        If Len(Trim(txtBillNo.Text)) = 0 Then
            bValid = False
            sError = sError & " Bill No not entered" & vbCrLf
        End If
        If (bValid = False) Then MsgBox(sError)
        Return bValid
    End Function
    ''' <summary>
    ''' Writes the receipt: the header first, then one detail row per grid line, all in a single
    ''' transaction that is committed only after the last insert. On success it reports the receipt
    ''' number and closes the form. On any error it rolls back, shows the message and leaves the
    ''' form open, so the entries are kept.
    ''' </summary>
    Private Sub SaveKOT()
        Dim i As Int16
        Dim ExpDate As Date
        ' Validation runs before the connection is touched, so a rejected form opens no
        ' transaction.
        If Validata() = False Then Exit Sub
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Transaction = adocn.BeginTransaction()
        Try
            ' In edit mode, the stored header and detail rows for this inward ID and branch are
            ' removed first. The inserts below then rebuild the receipt instead of adding a second
            ' copy, under the ID and number ShowRecord read. The deletes and inserts run on one
            ' transaction, so a failed insert rolls the deletes back and the stored receipt stays.
            If Mode = 2 Then
                Dim delStr As String
                delStr = "Delete from STITEMSINWARDHEADER WHERE INWARDID=" & Id & " AND BRANCHID=" & Boid
                cmd = New MySql.Data.MySqlClient.MySqlCommand(delStr, adocn)
                cmd.Connection = adocn
                cmd.Transaction = Transaction
                cmd.ExecuteNonQuery()
                delStr = "Delete from STITEMSINWARDDETAIL WHERE INWARDID=" & Id & " AND BRANCHID=" & Boid
                cmd = New MySql.Data.MySqlClient.MySqlCommand(delStr, adocn)
                cmd.Connection = adocn
                cmd.Transaction = Transaction
                cmd.ExecuteNonQuery()
            Else
                ' A new receipt takes its InwardID and InwardNo from objFun.GetNextIdbyTable on
                ' the header table, both read inside the same try block as the inserts.
                lInvoiceID = objFun.GetNextIdbyTable("INWARDID", "STITEMSINWARDHEADER", "")
                lInvoiceNo = objFun.GetNextIdbyTable("INWARDNO", "STITEMSINWARDHEADER", "")
                lKOTDtTime = CDate(Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
            End If

            Dim strSQL As String
            strSQL = " Insert into STITEMSINWARDHEADER (InwardID,InwardNo,GrandTotal,InwardDate,"
            strSQL = strSQL & " BillNo,  BillDate, InWardTime, "
            strSQL = strSQL & " branchid,COMPANYID,"
            strSQL = strSQL & " userid,edate,PartyId "
            strSQL = strSQL & "  ) values "
            ' GrandTotal comes from lblTotalAmt, the unrounded sum of line net amounts set by
            ' CalListTotal, not the rounded lblNet. For lines netting 616.40, the header stores
            ' 616.4 while the form shows 616.00 after a round-off of -0.40.
            strSQL = strSQL & " (" & lInvoiceID & "," & lInvoiceNo & "," & Val(lblTotalAmt.Text) & ",'" & dtpkInwardDate.Value.ToString("yyyy-MM-dd") & "',"
            strSQL = strSQL & "  @BillNo, '" & dtpkBillDate.Value.ToString("yyyy-MM-dd") & "' , "
            strSQL = strSQL & " '" & dtpkInwardtime.Value.ToString("HH:mm") & "', "
            ' edate records the day of saving, separate from the inward date and bill date picked
            ' on the form.
            strSQL = strSQL & " " & Boid & ",  " & CompanyID & "," & lUserId & ",'" & Now.Date.ToString("yyyy-MM-dd") & "',"
            strSQL = strSQL & " " & Val(lblPartyID.Text) & ""
            strSQL = strSQL & "  )"

            cmd = New MySql.Data.MySqlClient.MySqlCommand(strSQL, adocn)
            cmd.Connection = adocn
            cmd.Transaction = Transaction
            ' The supplier's bill number is kept as typed, letters and leading zeros included.
            cmd.Parameters.AddWithValue("@BillNo", Trim(txtBillNo.Text))
            cmd.ExecuteNonQuery()


            ' Lines whose Amount column reads as zero or less, such as those with a zero quantity
            ' or rate, are left out of the receipt; the header is still written.
            For i = 0 To DataGridView1.RowCount - 1
                If Val(DataGridView1.Rows(i).Cells(Col_Amount).Value) > 0 Then
                    strSQL = " Insert into  STITEMSINWARDDETAIL(InwardID,Itemid,"
                    strSQL = strSQL & "   rate,Quantity,amount,"
                    strSQL = strSQL & "    DiscPer,DiscAmt,    "
                    strSQL = strSQL & "   BasicAmt,    GSTID,"
                    strSQL = strSQL & "    GSTPer,    GSTAmt,  "
                    strSQL = strSQL & "     IGSTPer,    IGSTAmt,"
                    strSQL = strSQL & "    SGSTPer,    SGSTAmt,   "
                    strSQL = strSQL & "    CGSTPer,    CGSTAmt,"
                    strSQL = strSQL & "branchid,COMPANYID,userid,"
                    strSQL = strSQL & "edate,NetAmt,BatchNo,Expiry,MRP  "
                    strSQL = strSQL & "   ) values "
                    strSQL = strSQL & "(" & Val(lInvoiceID) & ",'" & Val(DataGridView1.Rows(i).Cells(Col_ItemID).Value) & "',"
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_Rate).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_Qty).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_Amount).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_DiscPer).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_DiscAmount).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_BasicAmt).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_GSTID).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_GSTPER).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_GSTAmt).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_IGSTPER).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_IGSTAMT).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_SGSTPER).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_SGSTAMT).Value) & ","
                    strSQL = strSQL & "" & Val(DataGridView1.Rows(i).Cells(Col_CGSTPER).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_CGSTAMT).Value) & ","
                    strSQL = strSQL & " '" & Boid & "','" & CompanyID & "', '" & lUserId & "', "
                    strSQL = strSQL & "'" & Now.Date.ToString("yyyy-MM-dd") & "',"
                    ' The batch number in column 2 is typed text, so it is escaped before it goes
                    ' into the statement; the numeric cells go through Val, which turns blanks
                    ' into 0.
                    strSQL = strSQL & " " & Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value) & ",'" & MySqlHelper.EscapeString(Trim(DataGridView1.Rows(i).Cells(2).Value)) & "', "
                    ' The grid shows expiry as MM-yyyy, so 01- is put in front to make a whole
                    ' date, which CDate reads in the current culture. AddDays then moves it to day
                    ' 30, or to the month's last day when the month is shorter: 02-2024 becomes 29
                    ' Feb, 02-2025 becomes 28 Feb, and 01-2025 becomes 30 Jan, not 31.
                    ExpDate = CDate("01-" & DataGridView1.Rows(i).Cells(3).Value)
                    ExpDate = ExpDate.AddDays(Math.Min(30, Date.DaysInMonth(ExpDate.Year, ExpDate.Month)) - 1)
                    strSQL = strSQL & " '" & Format(ExpDate, DateFormatMySqlSave) & "'," & Val(DataGridView1.Rows(i).Cells(Col_MRP).Value) & " "
                    strSQL = strSQL & " )"
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strSQL, adocn)
                    cmd.Connection = adocn
                    cmd.Transaction = Transaction
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Commit comes only after every line is written, so a failure on any line stores no
            ' part of this receipt.
            Transaction.Commit()
        Catch ex As Exception
            Transaction.Rollback()
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' lInvoiceNo is the new number for a fresh receipt, or the original number in edit mode.
        MsgBox("Material Receipt Note " & lInvoiceNo & " Generated")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads one receipt for editing. The query joins header, detail, item and supplier, so the
    ''' header fields repeat on every line and are read from the first row. Lines whose item is no
    ''' longer in ITEMSMASTER are not returned, and a receipt with no detail rows loads nothing. A
    ''' missing supplier gives an empty name through the LEFT JOIN.
    ''' </summary>
    Private Sub ShowRecord(ByVal pKOTID As Long)
        Dim dt As New DataTable
        Dim strSQL As String
        strSQL = "SELECT H.InwardID,H.InwardNo,H.InwardDate,H.Billno,H.Billdate,H.InWardTime,H.PartyId,P.NAME,"
        strSQL = strSQL & " I.ITEMNAME, D.ITEMID, D.BatchNo, D.Expiry, D.Quantity, D.rate, D.GSTID, D.GSTPer, D.MRP "
        strSQL = strSQL & " FROM STITEMSINWARDHEADER H INNER JOIN STITEMSINWARDDETAIL D ON H.InwardID=D.InwardID AND H.BRANCHID=D.BRANCHID"
        strSQL = strSQL & " INNER JOIN ITEMSMASTER I ON D.ITEMID=I.ITEMID LEFT JOIN SUPPLIER P ON H.PartyId=P.PartyId "
        strSQL = strSQL & " WHERE H.BRANCHID=@p0 AND H.InwardID=@p1"

        ' The header is matched on branch as well as ID, and detail rows on the same pair, so
        ' receipts of other branches that share the InwardID are not mixed in.
        dt = GetTableP(strSQL, Boid, pKOTID)
        If dt.Rows.Count > 0 Then
            ' SaveKOT re-inserts the receipt under this ID and number.
            lInvoiceID = dt.Rows(0)("InwardID")
            lInvoiceNo = dt.Rows(0)("InwardNo")
            dtpkInwardDate.Value = dt.Rows(0)("InwardDate")
            dtpkBillDate.Value = dt.Rows(0)("Billdate")
            ' SaveKOT stores InWardTime as HH:mm text; parsing its string form gives a time of day
            ' for the picker.
            dtpkInwardtime.Value = Date.Parse(dt.Rows(0)("InWardTime").ToString)
            txtBillNo.Text = dt.Rows(0)("Billno").ToString
            lblPartyID.Text = dt.Rows(0)("PartyId").ToString
            txtPartyName.Text = dt.Rows(0)("NAME").ToString
            lblAdd.Text = txtPartyName.Text
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Each line is rebuilt through FillGridItems from quantity, rate and GST percent.
                ' The query reads no stored amounts or discounts, so amount, tax and net are
                ' worked out again and discount starts at zero.
                FillGridItems(i + 1, dt.Rows(i)("ITEMID"), dt.Rows(i)("ITEMNAME"), dt.Rows(i)("BatchNo").ToString, dt.Rows(i)("Expiry"), dt.Rows(i)("Quantity"), dt.Rows(i)("rate"), dt.Rows(i)("GSTID"), dt.Rows(i)("GSTPer"), dt.Rows(i)("MRP").ToString)
            Next

        End If
        dt.Dispose()
        ' FillGridItems already totals after each line; this call also covers a receipt that
        ' loaded no rows.
        CalListTotal()
    End Sub
    ''' <summary>
    ''' Creates columns 0 to 22 in the Col_ order; FillGridItems later adds the delete icon as
    ''' column 23.
    ''' </summary>
    Private Sub SetGridCols()
        Me.DataGridView1.ColumnCount = 23
        DataGridView1.Columns(Col_srno).Name = "Sr."
        DataGridView1.Columns(Col_ItemName).Name = "Product Name"
        DataGridView1.Columns(Col_BatchNo).Name = "Batch No"
        DataGridView1.Columns(Col_Expiry).Name = "Expiry"
        DataGridView1.Columns(Col_Qty).Name = "Qty"
        DataGridView1.Columns(Col_Rate).Name = "Rate"
        DataGridView1.Columns(Col_Amount).Name = "Amt"
        DataGridView1.Columns(Col_ItemID).Name = "ItemID"
        DataGridView1.Columns(Col_DiscPer).Name = "DiscPer"
        DataGridView1.Columns(Col_DiscAmount).Name = "Disc Amt"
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
        DataGridView1.Columns(Col_MRP).Name = "MRP"
    End Sub
    ''' <summary>
    ''' Appends one line to DataGridView1 and refreshes the totals. With On Error Resume Next, any
    ''' statement that fails is skipped and the method carries on.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pItemId As Integer, ByVal ItemName As String, ByVal BatchNo As String, ByVal Expiry As Date, ByVal pItemQty As Double, ByVal pItemRATE As Double, ByVal pGSTID As Long, ByVal pGSTRate As Double, ByVal pMRP As String)
        On Error Resume Next
        Dim Img As DataGridViewImageColumn
        Dim imagefiles As Image
        ' Without the blank new-row, RowCount counts only real lines. cmdAdd_Click relies on this
        ' for the next serial number, and SaveKOT for its loop.
        Me.DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim padding As New System.Windows.Forms.Padding(5, 5, 2, 5)
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Padding = padding
        objFun.SetGridRowHeight(DataGridView1)

        ' For example, with 12% GST, quantity 10 at rate 55 gives 550. Tax is 66.00, CGST and SGST
        ' are 6% and 33.00 each, and net is 616.00. Without GST the tax figures are zero, not the
        ' last row's.
        lAmt = pItemQty * pItemRATE
        lGSTAmt = 0 : lSGSTPER = 0 : LSGSTAMT = 0 : lCgstPer = 0 : lCgstAmt = 0
        If pGSTRate > 0 Then
            ' The GST amount is rounded to cents before it is halved, and the net uses that
            ' rounded amount, not the sum of the two halves.
            lGSTAmt = Math.Round((lAmt * pGSTRate / 100), 2)
            lSGSTPER = Math.Round((pGSTRate / 2), 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If

        ' New lines carry no discount, so basic equals amount here; CellValidated takes a discount
        ' into account once one is entered.
        lNetAmt = lAmt + lGSTAmt

        lProductStr = ItemName
        ' Values go in as strings in Col_ order, with expiry as MM-yyyy, which SaveKOT turns back
        ' into a date. Because the cells hold text, every reader uses Val to get numbers back.
        Me.DataGridView1.Rows.Add(New String() {lSr, ItemName, BatchNo, Format(Expiry, "MM-yyyy"), pItemQty, pItemRATE, lAmt, pItemId, 0, 0, lAmt, "", pGSTID, pGSTRate, lGSTAmt _
                                               , 0, 0, lCgstPer, lCgstAmt, lSGSTPER, LSGSTAMT, lNetAmt, pMRP})

        ' The delete icon column is added with the first row only, after the 23 of SetGridCols, so
        ' it is column 23, the one DataGridView1_CellContentClick1 deletes on.
        If Not DataGridView1.Columns.Contains("img") Then
            Img = New DataGridViewImageColumn
            Using lTmpImage As Image = Image.FromFile(lImgFolderPath & "del.png")
                imagefiles = New Bitmap(lTmpImage)
            End Using
            Img.Image = imagefiles
            DataGridView1.Columns.Add(Img)

            Img.HeaderText = "Image"
            Img.Name = "img"
        End If

        ' Widths are set after the icon column may have been added, so that column gets a width
        ' too.
        SetGridColWidth()
        Me.DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        Me.DataGridView1.BackgroundColor = Color.WhiteSmoke
        Me.DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        Me.DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        Me.DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        ' Runs after each add so the tax, ID and net columns stay hidden.
        HideGridColumns()
        CalListTotal()

    End Sub

    ''' <summary>
    ''' Gives Sr. 5% and Product Name 28% of the grid's width, and every other column, hidden ones
    ''' included, one eleventh. For a 1100-pixel grid that is 55, 308 and 100 each.
    ''' </summary>
    Private Sub SetGridColWidth()

        Me.DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
        Me.DataGridView1.Columns(1).Width = DataGridView1.Width * 28 / 100
        For i As Integer = 2 To DataGridView1.ColumnCount - 1
            Me.DataGridView1.Columns(i).Width = DataGridView1.Width / 11
        Next
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If (e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or 4) Then
            Me.DataGridView1.BeginEdit(True)
        End If
    End Sub

    ''' <summary>
    ''' Hidden columns still hold the data that SaveKOT stores and CalListTotal sums. The user sees
    ''' serial, name, batch, expiry, quantity, rate, amount, discount percent and amount, basic
    ''' amount and the delete icon.
    ''' </summary>
    Private Sub HideGridColumns()
        Me.DataGridView1.Columns(Col_ItemID).Visible = False
        Me.DataGridView1.Columns(Col_GSTID).Visible = False
        Me.DataGridView1.Columns(Col_IGSTPER).Visible = False
        Me.DataGridView1.Columns(Col_IGSTAMT).Visible = False
        Me.DataGridView1.Columns(Col_CGSTPER).Visible = False
        Me.DataGridView1.Columns(Col_CGSTAMT).Visible = False
        Me.DataGridView1.Columns(Col_SGSTPER).Visible = False
        Me.DataGridView1.Columns(Col_SGSTAMT).Visible = False
        Me.DataGridView1.Columns(Col_GST).Visible = False
        Me.DataGridView1.Columns(Col_GSTPER).Visible = False
        Me.DataGridView1.Columns(Col_GSTAmt).Visible = False
        Me.DataGridView1.Columns(Col_NetAmount).Visible = False
        Me.DataGridView1.Columns(Col_MRP).Visible = False
    End Sub

    ''' <summary>
    ''' Re-sums every grid line. Val reads each cell, so a blank or non-numeric cell counts as zero.
    ''' Columns 4, 6 and 9 are Qty, Amount and DiscAmount.
    ''' </summary>
    Private Sub CalListTotal()
        lListQtyTotal = 0
        lListAmtTotal = 0
        lTotalQtyRate = 0
        lDiscTotal = 0
        lSubTotal = 0
        lTotalGSTAmt = 0
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            lListQtyTotal = lListQtyTotal + Val(DataGridView1.Rows(i).Cells(4).Value)
            lTotalQtyRate = lTotalQtyRate + Val(DataGridView1.Rows(i).Cells(6).Value)
            lDiscTotal = lDiscTotal + Val(DataGridView1.Rows(i).Cells(9).Value)
            lSubTotal = lSubTotal + Val(DataGridView1.Rows(i).Cells(Col_BasicAmt).Value)
            lTotalGSTAmt = lTotalGSTAmt + Val(DataGridView1.Rows(i).Cells(Col_GSTAmt).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value)
            ' Round-off is the rounded net total minus the exact one, so 616.40 gives -0.40.
            ' Math.Round by default rounds halves to the even number: 616.50 gives 616 and a
            ' round-off of -0.50, while 617.50 gives 618 and +0.50.
            lRndOff = (Math.Round(lListAmtTotal, 0)) - lListAmtTotal
        Next
        lblTotalQty.Text = lListQtyTotal
        lblTotalAmt.Text = lListAmtTotal
        ' lblBasic is written twice, and the second value, the sum of BasicAmt after discounts, is
        ' what shows. lblSubTotal keeps the pre-discount sum of Amount.
        lblSubTotal.Text = Format(lTotalQtyRate, "0.00")
        lblBasic.Text = Format(lTotalQtyRate, "0.00")
        lblDiscount.Text = Format(lDiscTotal, "0.00")
        lblBasic.Text = Format(lSubTotal, "0.00")
        lblGST.Text = Format(lTotalGSTAmt, "0.00")
        lblRndoff.Text = Format(lRndOff, "0.00")
        ' lblNet shows the whole-number total, while lblTotalAmt keeps the exact sum that the save
        ' handlers check and SaveKOT stores.
        lblNet.Text = Format((Math.Round(lListAmtTotal, 0)), "0.00")
    End Sub
    ''' <summary>
    ''' Marks the stored receipt cancelled after asking for a reason. An empty reply, which is also
    ''' what InputBox returns on Cancel, stops with a message and changes nothing.
    ''' </summary>
    Private Sub CancelOrder()
        Dim sReasone As String
        Dim lSQL As String
        Dim lInvDateTime As String = Date.Now.ToString("yyyy-MM-dd HH:mm")
        lInvTime = Date.Now.ToString("HH:mm")
        sReasone = InputBox("Please Enter reason for Cancellation")
        If Len(sReasone) = 0 Then
            MsgBox("Please Enter reason for Cancelation" & vbCrLf & "Please try Again")
            Exit Sub
        End If
        Try
            ' The receipt opened for edit (Id is its InwardID) is marked cancelled, and the stock
            ' ledger, stock summary and purchase list leave it out. A new receipt has no stored row.
            lSQL = "Update STITEMSINWARDHEADER Set CancelKOT=1  ,CancelKOTRemarks=@p0"
            lSQL = lSQL & " Where Branchid=@p1 And InwardID=@p2"
            ' SaveSqlP runs the parameterised update. A non-empty return is treated as an error
            ' message and shown through the catch.
            lSQL = SaveSqlP(lSQL, sReasone, Boid, Id)
            If lSQL <> "" Then Throw New Exception(lSQL)
            MsgBox("Order Cancelled")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only the button named cmdSave is recoloured; any other button passed in is left as it is.
    ''' </summary>
    Private Sub setButtonColors(ByVal pName As Button)
        If pName.Name = "cmdSave" Then
            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White
        End If
    End Sub
    Private Sub pnlItems_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        On Error GoTo ErrPart
        If e.ColumnIndex = 3 Then Exit Sub
        If e.ColumnIndex = 26 Then
            lAmt = DataGridView1.Rows(e.RowIndex).Cells(4).Value * DataGridView1.Rows(e.RowIndex).Cells(5).Value

            If Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) > 0 Then
                lGSTAmt = Math.Round((lAmt * (Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) / 100)), 2)
                lSGSTPER = Math.Round((Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) / 2), 2)
                LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
                lCgstPer = lSGSTPER
                lCgstAmt = LSGSTAMT
            End If
            lNetAmt = lAmt + lGSTAmt
            DataGridView1.Rows(e.RowIndex).Cells(6).Value = lAmt
            DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lAmt
            DataGridView1.Rows(e.RowIndex).Cells(14).Value = lGSTAmt
            DataGridView1.Rows(e.RowIndex).Cells(18).Value = lCgstAmt
            DataGridView1.Rows(e.RowIndex).Cells(20).Value = LSGSTAMT
            DataGridView1.Rows(e.RowIndex).Cells(21).Value = lNetAmt
            lProductStr = Trim(DataGridView1.Rows(e.RowIndex).Cells(1).Value) & vbCrLf & "  Total : " & lNetAmt & " Qty : " & Val(DataGridView1.Rows(e.RowIndex).Cells(4).Value)
            DataGridView1.Rows(e.RowIndex).Cells(1).Value = lProductStr
            CalListTotal()

        ElseIf e.ColumnIndex = 27 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        ElseIf e.ColumnIndex = 25 Then
            lAmt = DataGridView1.Rows(e.RowIndex).Cells(4).Value * DataGridView1.Rows(e.RowIndex).Cells(5).Value
            If Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) > 0 Then
                lGSTAmt = Math.Round((lAmt * (Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) / 100)), 2)
                lSGSTPER = Math.Round((Val(DataGridView1.Rows(e.RowIndex).Cells(13).Value) / 2), 2)
                LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
                lCgstPer = lSGSTPER
                lCgstAmt = LSGSTAMT
            End If
            lNetAmt = lAmt + lGSTAmt
            DataGridView1.Rows(e.RowIndex).Cells(6).Value = lAmt
            DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lAmt
            DataGridView1.Rows(e.RowIndex).Cells(14).Value = lGSTAmt
            DataGridView1.Rows(e.RowIndex).Cells(18).Value = lCgstAmt
            DataGridView1.Rows(e.RowIndex).Cells(20).Value = LSGSTAMT
            DataGridView1.Rows(e.RowIndex).Cells(21).Value = lNetAmt
            DataGridView1.Rows(e.RowIndex).Cells(1).Value = lProductStr
            CalListTotal()

        End If
        Exit Sub
ErrPart:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSaveKOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(lblTotalAmt.Text) > 0 Then
            SaveKOT()
        Else
            MsgBox("No Item found", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub FillAttendantList(ByVal pItemID As Object)
        Dim dt As DataTable
        Dim strSQL As String
        Dim imgList As New ImageList()
        imgList.ImageSize = New Size(50, 50)
        strSQL = " Select ItemId,ItemName,ItemRate,GSTID,L.TAXCHARGE  from itemsmaster I,levismaster L "
        strSQL = strSQL & " Where I.GSTID=L.LEVISID AND I.BRANCHID=L.BRANCHID AND ItemID = " & pItemID & ""
        adp = New MySqlDataAdapter(strSQL, adocn)
        dt = New DataTable
        adp.Fill(dt)
        Dim imagelist1 As String() = New String() {}
        lSrNo = DataGridView1.RowCount + 1
        For i As Integer = 0 To dt.Rows.Count - 1
        Next
        dt.Dispose()
        CalListTotal()

    End Sub
    ''' <summary>
    ''' Sizes the form to fill frmMain's area between PanelHeader and Panel9 and stacks the panels
    ''' inside it; the grid ends up 10 pixels narrower and shorter than pnlKOT. Load calls this
    ''' before any rows exist, so the column widths from SetGridColWidth use the final grid width.
    ''' With On Error Resume Next, a failing statement is skipped.
    ''' </summary>
    Private Sub setcontrol()
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width
        Me.Left = frmMain.Panel1.Left
        Me.Top = frmMain.PanelHeader.Height
        Panel6.Width = Me.Width
        Panel6.Height = Me.Height - PanelBottom.Height - lblHdr.Height
        PanelAddToGrid.Width = Panel6.Width
        PanelAddToGrid.Left = 0
        pnlKOT.Width = Panel6.Width
        pnlKOT.Left = 0
        pnlKOT.Height = Panel6.Height - PanelAddToGrid.Height - PanelParty.Height - 50
        DataGridView1.Height = pnlKOT.Height - 10
        DataGridView1.Width = pnlKOT.Width - 10
    End Sub
    Private Sub cmdCancelOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Are you sure to cancel this order", vbYesNo + vbDefaultButton2) = vbYes Then
            CancelOrder()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Val(lblTotalAmt.Text) > 0 Then
            SaveKOT()
        Else
            MsgBox("No Item found", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The confirmation defaults to No, so pressing Enter on it does not cancel the receipt.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If MsgBox("Are you sure to cancel this order", vbYesNo + vbDefaultButton2) = vbYes Then
            CancelOrder()
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving, so lines not yet saved are dropped.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Down arrow moves focus into the popup so the arrow keys can browse matches. F1 opens the
    ''' item master as a dialog for adding an item, then disposes it.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next
        Dim frm As frmItemsMaster
        If e.KeyCode = Keys.Down Then
            DataGridView2.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            frm = New frmItemsMaster
            frm.frmId = 1
            frm.ShowDialog()
            frm.Dispose()

        End If

        If e.KeyCode = Keys.Enter Then
            Dim lItemId As Long
            lItemId = Val(DataGridView2.SelectedCells(0).Value)
            FillAttendantList(lItemId)
            DataGridView2.Visible = False
            txtName.Text = ""
        End If

    End Sub

    Private Sub txtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress

        On Error Resume Next
        If (e.KeyChar = Convert.ToChar(38)) Then
            DataGridView2.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Each key released in the item box makes it the popup's source and, once the text has two
    ''' characters, queries the database again and rebinds DataGridView2. Column 2, ITEMRATE, is
    ''' hidden, and the name column spans the popup's width.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        lPopupTag = "I"
        If Len(txtName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 38
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView()
        DataGridView2.Columns(2).Visible = False

        DataGridView2.Columns(1).Width = DataGridView2.Width * 100 / 100
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)
    End Sub

    ''' <summary>
    ''' Any click hides the popup, but only a click on the name column of a data row, not the
    ''' header, is acted on. An item pick stores its ID in lItemId for cmdAdd_Click, copies the
    ''' name, sets the GST combo to the item's stored GSTID and moves to the MRP box. A supplier
    ''' pick fills the party name, the ID label and lblAdd.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        DataGridView2.Visible = False
        If e.ColumnIndex = 1 AndAlso e.RowIndex >= 0 Then
            If lPopupTag = "I" Then
                lItemId = Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value)
                txtName.Text = Trim(DataGridView2.Rows(e.RowIndex).Cells(1).Value)
                SelectComboValue(cmbGst, GetTableP("Select GSTID From itemsmaster Where ItemID=@p0", lItemId).Rows(0)("GSTID"))
                txtMRP.Focus()
            ElseIf lPopupTag = "P" Then
                txtPartyName.Text = Trim(DataGridView2.Rows(e.RowIndex).Cells(1).Value)
                lblPartyID.Text = Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value)
                lblAdd.Text = Trim(DataGridView2.Rows(e.RowIndex).Cells(1).Value)
                DataGridView2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the popup applies the highlighted row according to lPopupTag; for a supplier it
    ''' fills the name and ID and moves on to the bill number.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If lPopupTag = "I" Then
                Dim lItemId As Long
                lItemId = Val(DataGridView2.SelectedCells(0).Value)
                FillAttendantList(lItemId)
                DataGridView2.Visible = False
                txtName.Text = ""
                txtName.Focus()
            ElseIf lPopupTag = "P" Then
                txtPartyName.Text = Trim(DataGridView2.SelectedCells(1).Value)
                lblPartyID.Text = Val(DataGridView2.SelectedCells(0).Value)
                lblAdd.Text = Trim(DataGridView2.SelectedCells(1).Value)
                DataGridView2.Visible = False
                txtBillNo.Focus()
            End If

        End If
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Down arrow moves into the popup, and F1 opens the supplier form as a dialog and stops there.
    ''' Enter copies the popup's current selection into the supplier fields and moves to the bill
    ''' number.
    ''' </summary>
    Private Sub txtPartyName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartyName.KeyDown
        On Error Resume Next
        Dim frm As frmSupplierAdd
        If e.KeyCode = Keys.Down Then
            DataGridView2.Focus()
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 Then
            frm = New frmSupplierAdd
            frm.frmId = 1
            frm.ShowDialog()
            frm.Dispose()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            txtPartyName.Text = Trim(DataGridView2.SelectedCells(1).Value)
            lblPartyID.Text = Val(DataGridView2.SelectedCells(0).Value)
            lblAdd.Text = Trim(DataGridView2.SelectedCells(1).Value)
            DataGridView2.Visible = False
            txtBillNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets lPopupTag to P on every keypress, as KeyUp also does, so a popup pick is handled as a
    ''' supplier.
    ''' </summary>
    Private Sub txtPartyName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPartyName.KeyPress
        On Error Resume Next
        lPopupTag = "P"
        If (e.KeyChar = Convert.ToChar(38)) Then
            DataGridView2.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same search as the item box, but for suppliers. Column 0, PARTYID, is hidden, yet the pick
    ''' handlers still read the ID from it.
    ''' </summary>
    Private Sub txtPartyName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartyName.KeyUp
        On Error Resume Next
        lPopupTag = "P"
        If Len(txtPartyName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 38
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView()

        DataGridView2.Columns(0).Visible = False

        DataGridView2.Columns(2).Visible = False
        DataGridView2.Columns(1).Width = DataGridView2.Width * 100 / 100
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)
    End Sub

    ''' <summary>
    ''' Header clicks (row -1) are ignored. Column 23 is the delete icon that FillGridItems adds,
    ''' and after a confirmed delete the totals are re-summed.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 23 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the line whose cell was just validated. Editing the discount percent (8) sets the
    ''' discount amount (9) rounded to a whole number; editing the discount amount sets the percent
    ''' to two places. Basic is the amount less column 9, and GST is worked on basic. For quantity
    ''' 10, rate 55 and 12% GST, the amount is 550; 10% gives a discount of 55, basic 495, GST
    ''' 59.40, CGST and SGST 29.70 each and net 554.40. Typing a discount of 50 instead gives 9.09%.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        On Error GoTo Err_Line
        lAmt = 0
        lDiscAmt = 0
        lBasicAmt = 0
        lAmt = DataGridView1.Rows(e.RowIndex).Cells(4).Value * Val(DataGridView1.Rows(e.RowIndex).Cells(5).Value)
        lBasicAmt = lAmt
        If e.ColumnIndex = 8 Then
            lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(6).Value) * Val(DataGridView1.Rows(e.RowIndex).Cells(8).Value) / 100
            DataGridView1.Rows(e.RowIndex).Cells(9).Value = Math.Round(lDiscAmt, 0)
            lBasicAmt = lAmt - lDiscAmt
        End If
        If e.ColumnIndex = 9 Then
            lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(9).Value)
            DataGridView1.Rows(e.RowIndex).Cells(8).Value = Math.Round(lDiscAmt * 100 / lAmt, 2)
        End If
        lDiscAmt = Val(DataGridView1.Rows(e.RowIndex).Cells(9).Value)
        lBasicAmt = lAmt - lDiscAmt
        ' Tax amounts start at zero, so a line without GST gets zeros rather than figures from the
        ' line worked on before.
        lGSTAmt = 0 : LSGSTAMT = 0 : lCgstAmt = 0
        If Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) > 0 Then
            lGSTAmt = Math.Round((lBasicAmt * (Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 100)), 2)
            lSGSTPER = Math.Round((Val(DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 2), 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If
        lNetAmt = lBasicAmt + lGSTAmt
        DataGridView1.Rows(e.RowIndex).Cells(6).Value = lAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lBasicAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_GSTAmt).Value = lGSTAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_CGSTAMT).Value = lCgstAmt
        DataGridView1.Rows(e.RowIndex).Cells(Col_SGSTAMT).Value = LSGSTAMT
        DataGridView1.Rows(e.RowIndex).Cells(Col_NetAmount).Value = lNetAmt
        CalListTotal()
        Exit Sub
' Errors anywhere above, such as a quantity that is not a number, end up here with a message;
' cells already written stay written.
Err_Line:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' The Save button goes straight to SaveKOT, and Validata inside it is the only check made
    ''' before writing.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SaveKOT()
    End Sub


    ''' <summary>
    ''' Enter on the form is passed to objFun.KeyPressed with the active control, and the keys it
    ''' returns are sent with SendKeys.
    ''' </summary>
    Private Sub frmMRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If

    End Sub

    Private Sub txtPartyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartyName.TextChanged

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds the line typed in the entry fields. The item ID is the one set by the last popup pick,
    ''' and the GST percent is the selected tax's TAXCHARGE, or 0 if none is selected. The serial is
    ''' one past the current row count. The expiry picker's value is trimmed as text and converted
    ''' back to a date for the parameter.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        FillGridItems(DataGridView1.RowCount + 1, lItemId, Trim(txtName.Text), Trim(txtBatchNo.Text), Trim(dtpkExpiry.Value), Val(txtQty.Text), Val(txtRate.Text), Val(cmbGst.SelectedValue), If(cmbGst.SelectedIndex < 0, 0, Val(cmbGst.SelectedItem("TAXCHARGE").ToString)), Val(txtMRP.Text))

    End Sub
    ''' <summary>
    ''' Leaving the rate, quantity, discount percent or discount amount box recomputes the entry
    ''' line's preview through CalRowAmt.
    ''' </summary>
    Private Sub txtRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRate.LostFocus
        CalRowAmt()
    End Sub
    ''' <summary>
    ''' Fills the entry boxes' amount, discount and net from quantity and rate. A discount percent
    ''' sets the discount amount rounded to a whole number, and a discount amount then sets the
    ''' percent back to two places. For quantity 4 at rate 25, the amount is 100, and 5% gives a
    ''' discount of 5, so basic is 95.
    ''' </summary>
    Private Sub CalRowAmt()
        lAmt = 0
        lDiscAmt = 0
        lBasicAmt = 0
        lAmt = Val(txtQty.Text) * Val(txtRate.Text)

        txtAmt.Text = Val(lAmt)
        lBasicAmt = lAmt
        If Val(txtDiscPer.Text) > 0 Then
            lDiscAmt = Val(txtAmt.Text) * Val(txtDiscPer.Text) / 100
            txtDiscAmt.Text = Math.Round(lDiscAmt, 0)
            lBasicAmt = lAmt - lDiscAmt
        End If
        If Val(txtDiscAmt.Text) > 0 Then
            lDiscAmt = Val(txtDiscAmt.Text)
            txtDiscPer.Text = Math.Round(lDiscAmt * 100 / lAmt, 2)
        End If
        lDiscAmt = Val(txtDiscAmt.Text)
        lBasicAmt = lAmt - lDiscAmt
        lNetAmt = lBasicAmt + lGSTAmt
        txtNet.Text = lNetAmt
    End Sub

    Private Sub txtQty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.LostFocus
        CalRowAmt()
    End Sub


    Private Sub txtDiscPer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscPer.LostFocus
        CalRowAmt()
    End Sub

    Private Sub txtDiscAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscAmt.LostFocus
        CalRowAmt()
    End Sub

End Class
