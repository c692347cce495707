''' <summary>
''' Edits a service package: a header with description, department and OPD/IPD detail flags, plus a
''' grid of service lines holding quantity, rate, discount and amounts. Load builds the grid columns
''' and, when fMode is 2, fills the form from the database for lPackageID. Services and departments
''' are picked through a modal search dialog whose result is read from lSingleSearchId and
''' lSingleSearchName. cmdAdd then appends a line through FillGridItems, CellValidated recomputes an
''' edited line, and CalListTotal sums the grid into the total labels. Saving runs validdata, then
''' SaveRecord writes PackageMaster and packagedetail rows. Many module-level fields such as lAmt
''' and lGSTAmt act as scratch values shared by these methods.
''' </summary>
Public Class frmPackageMaster
    ''' <summary>
    ''' Running totals. CalListTotal resets and rebuilds them from the grid on every call, so they
    ''' only reflect the grid as of the last recalculation.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0
    Dim lTotalQtyRate As Double
    Dim lDiscTotal As Double
    Dim lSubTotal As Double
    Dim lTotalGSTAmt As Double
    Dim lRndOff As Double
    Dim lTotalNetAmount
    Dim ltmpButtonWidth As Long, lNextPostion As Long
    Dim lRowCntr As Long = 0
    Public Id As Long
    ''' <summary>
    ''' Mode flag: 1 means a new package and 2 means editing an existing one. Load turns any value
    ''' other than 2 into 1, and SaveRecord sets it to 2 after writing.
    ''' </summary>
    Public fMode As Short
    Dim lKotNo As Long
    Dim lSrNo As Integer = 1
    ''' <summary>
    ''' Column indexes into DataGridView1. setGridDefault creates columns 0 to 24 in this order, the
    ''' value array in FillGridItems fills them in the same order, and the delete image column added
    ''' afterwards lands at index 25.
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
    ''' Per-row scratch values written by FillGridItems and CellValidated while they compute a line,
    ''' then copied into that line's cells.
    ''' </summary>
    Dim lAmt As Double
    Dim lDiscAmt As Double
    Dim lBasicAmt As Double
    Dim lNetAmt As Double
    Dim i As Integer
    Dim lKOTDtTime As DateTime
    Dim lKOTTime As String
    Public lInvoiceID As Long
    Dim lInvTime As String
    Dim lInvoiceNo As Long
    Dim sqlcon As MySql.Data.MySqlClient.MySqlConnection
    Dim adp As MySql.Data.MySqlClient.MySqlDataAdapter
    Dim cmd As MySql.Data.MySqlClient.MySqlCommand
    Dim lGSTAmt As Double, lGSTPer As Double
    Dim lSGSTPER As Double, LSGSTAMT As Double
    Dim lCgstPer As Double, lCgstAmt As Double
    Dim lProductStr As String
    Dim lItemRate As Double
    Dim lOrigionalItemName As String
    ''' <summary>
    ''' Public so a caller can set it before showing the form in edit mode. In new mode SaveRecord
    ''' replaces it with the next id from PackageMaster.
    ''' </summary>
    Public lPackageID As Long
    Dim lPackageNo As Long
    Dim lPatientID As Long, lRegId As Long
    Public lIPDID As Long
    Dim lIPDNo As Long, lIPDSrNO As String
    Dim OPDTag As String, lPatientName As String, lGName As String
    Dim lDrId As Long, ldrName As String
    Dim lPanelID As Long, lPanelName As String
    Dim lInsuranceID As Long, lInsuranceName As String
    Dim lOpdtypeId As Long, lOPtype As String
    Dim lPatientAddress As String
    Dim lPatientAgeYrs As Long, lPatientAgeMnth As Long, lPatientAgeDays As Long
    Dim lDeptId As Long, lDeptName As String
    ''' <summary>
    ''' Service id of the last search result from txtName_KeyUp. cmdAdd passes it to FillGridItems
    ''' as the item id, which ends up in the ItemID column and is saved as SERVICEID.
    ''' </summary>
    Dim lServiceId As Long
    ''' <summary>
    ''' setGridDefault must run before ShowRecord, because ShowRecord writes into the grid cells by
    ''' column index.
    ''' </summary>
    Private Sub frmPackageMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setGridDefault()
        If (fMode = 2) Then
            fMode = 2
            ShowRecord(lPackageID)
        Else
            fMode = 1
        End If
    End Sub
    ''' <summary>
    ''' Writes the whole package. In new mode it takes the next PackageID from PackageMaster with no
    ''' filter and the next PackageNo within branch Boid. In edit mode it deletes the detail rows,
    ''' then the master row, and inserts both again under the same PackageID and PackageNo, so an
    ''' edit is a full replace rather than an update.
    ''' </summary>
    Private Sub SaveRecord()
        Dim lItemCategoryID As Long, lItemCatName As String
        Dim pdblDisc As Double, pIsDiscounted As Long, lChkNeedGatePass As Long
        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = adocn
        Dim sqlstr, lupdstr As String
        Dim bytrack As Boolean, lStatus As Boolean
        Dim pQty As Double, pRate As Double, pItemId As Long
        If fMode = 1 Then
            lPackageID = objFun.GetNextIdbyTable("PackageID", "PackageMaster", "")
            lPackageNo = objFun.GetNextIdbyTable("PackageNo", "PackageMaster", " Where Branchid=" & Boid & " ")
        ElseIf (fMode = 2) Then
            sqlstr = "Delete From packagedetail Where branchid=" & Boid & " And PackageID=" & Val(lPackageID) & " "
            cmd.CommandText = sqlstr
            cmd.ExecuteNonQuery()
            sqlstr = "Delete From PackageMaster Where branchid=" & Boid & " And PackageID=" & Val(lPackageID) & "  "
            cmd.CommandText = sqlstr
            cmd.ExecuteNonQuery()
        End If
        ' PACKAGECOST comes from lblTotalAmt, the whole-number net total that CalListTotal
        ' displays. The OPD/IPD check boxes are stored as 1 or 0, EDATE is today's date and
        ' CONSUMEABLECOSTEXTRA is always 0. Only the description goes in as a parameter; the other
        ' values are concatenated.
        sqlstr = " Insert into PackageMaster( PACKAGEID,PackageNo, PACKAGEDESC, "
        sqlstr = sqlstr + " PACKAGEDEPTID, PACKAGECOST, DETAILEDINOPD, "
        sqlstr = sqlstr + "  DETAILEDINIPD, BRANCHID, CompanyId, userId, EDATE,CONSUMEABLECOSTEXTRA)"
        sqlstr = sqlstr + "  Values ( "
        sqlstr = sqlstr + " " & Val(lPackageID) & "," & Val(lPackageNo) & ",@PackageDesc ,"
        sqlstr = sqlstr + "  " & Val(lDeptId) & "," & Val(lblTotalAmt.Text) & " ," & Val(IIf(chkOPDDetail.Checked = True, 1, 0)) & " ,"
        sqlstr = sqlstr + "  " & Val(IIf(chkIpdDetail.Checked = True, 1, 0)) & " ," & Val(Boid) & ", "
        sqlstr = sqlstr + "  " & Val(CompanyID) & "," & Val(lUserId) & ",'" & Format(Now.Date, DateFormatMySqlSave) & "'," & Val(0) & ")"
        cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlstr, adocn)
        cmd.Parameters.AddWithValue("@PackageDesc", Trim(txtPackageDesc.Text))
        cmd.ExecuteNonQuery()
        ' Every grid row is visited, but only rows whose Rate cell, index 3, reads above zero
        ' through Val are inserted. A row with rate 250 is saved, while a blank rate reads as 0
        ' and the row is skipped.
        For i = 0 To DataGridView1.RowCount - 1
            If (Val(DataGridView1.Rows(i).Cells(3).Value) > 0) Then
                sqlstr = " Insert into  packagedetail(PackageID, BRANCHID,CompanyId,"
                sqlstr = sqlstr + "  userId, EDATE, SERVICEID, "
                sqlstr = sqlstr + "  QUANTITY ,Rate,Amount,"
                sqlstr = sqlstr + "  ORGIONALRATE, DISCPER, DISCAMT, "
                sqlstr = sqlstr + "  NETAMT, CONSULTANTID, CONSULTANTCUTPER, "
                sqlstr = sqlstr + "  ItemLineNo "
                sqlstr = sqlstr + "  ) values "
                ' Cell mapping: 5 becomes SERVICEID, 2 QUANTITY, 3 both Rate and ORGIONALRATE, 4
                ' Amount, 6 DISCPER and 7 DISCAMT. The leading ids are sent as quoted strings.
                sqlstr = sqlstr + "  ('" & Val(lPackageID) & "','" & Boid & "','" & CompanyID & "',"
                sqlstr = sqlstr + "  '" & lUserId & "','" & Format(Now.Date, DateFormatMySqlSave) & "',"
                sqlstr = sqlstr + "  " & Val(Val(DataGridView1.Rows(i).Cells(5).Value)) & ", "
                sqlstr = sqlstr + "   " & Val(DataGridView1.Rows(i).Cells(2).Value) & "," & Val(DataGridView1.Rows(i).Cells(3).Value) & ", " & Val(DataGridView1.Rows(i).Cells(4).Value) & ","
                sqlstr = sqlstr + "  '" & Val(DataGridView1.Rows(i).Cells(3).Value) & "'," & Val(DataGridView1.Rows(i).Cells(6).Value) & "," & Val(DataGridView1.Rows(i).Cells(7).Value) & ","
                ' Each detail row takes its consultant id from its own Col_DrID cell.
                sqlstr = sqlstr + "  " & Val(DataGridView1.Rows(i).Cells(Col_NetAmount).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_DrID).Value) & "," & Val(DataGridView1.Rows(i).Cells(Col_DrCutPer).Value) & ","
                ' ItemLineNo is the grid position plus one, so skipped rows leave gaps. Saving
                ' grid rows 0 and 2 gives line numbers 1 and 3. ShowRecord sorts by this value, so
                ' the order is kept on reload.
                sqlstr = sqlstr + "  " & Val(i + 1) & " "
                sqlstr = sqlstr + "  )"
                cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlstr, adocn)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Closing raises FormClosing's confirmation. If the user answers No, the form stays open
        ' in mode 2, and a second save replaces the rows just written.
        fMode = 2
        MsgBox("Package " & txtPackageDesc.Text & " created Successfully")
        Close()
    End Sub
    ''' <summary>
    ''' Loads a saved package into the form. The header query inner-joins departmentmaster on deptid
    ''' and branch, so if no matching department row exists for branch Boid, nothing is filled. Any
    ''' runtime error jumps to Herr, shows the message and abandons the rest of the load.
    ''' </summary>
    Private Sub ShowRecord(pPakageID As Long)
        On Error GoTo Herr
        Dim sqlstr As String, pAppointNo As Double
        Dim mFilterRow() As DataRow
        Dim lTable As New DataTable
        sqlstr = " Select PackageID,PackageNo,PackageDesc,DeptName,PackageCost,"
        sqlstr = sqlstr & " Packagedeptid,s.edate,s.DETAILEDINOPD,s.DETAILEDINIPD   "
        sqlstr = sqlstr & "  From PackageMaster s,departmentmaster d "
        sqlstr = sqlstr & "  Where s.Packagedeptid=d.deptid and s.branchid=d.branchid and  s.Branchid= " & Boid & "   "
        sqlstr = sqlstr & "  And s.PACKAGEID=" & pPakageID & ""
        lTable = objFun.GetDataTable(sqlstr)
        If (lTable.Rows.Count > 0) Then
            txtPackageDesc.Text = lTable.Rows(0).Item("PackageDesc")
            txtDept.Text = objFun.CheckNullSetValue(lTable.Rows(0).Item("DeptName"), "S")
            lblTotalAmt.Text = objFun.CheckNullSetValue(lTable.Rows(0).Item("PackageCost"), "N")
            lDeptId = objFun.CheckNullSetValue(lTable.Rows(0).Item("Packagedeptid"), "N")
            lPackageNo = objFun.CheckNullSetValue(lTable.Rows(0).Item("PackageNo"), "N")
            ' A stored flag above zero checks the box. Zero or null, which CheckNullSetValue with
            ' "N" is asked to turn into a number, leaves it unchecked.
            If objFun.CheckNullSetValue(lTable.Rows(0).Item("DETAILEDINOPD"), "N") > 0 Then
                chkOPDDetail.Checked = True
            Else
                chkOPDDetail.Checked = False
            End If
            If objFun.CheckNullSetValue(lTable.Rows(0).Item("DETAILEDINIPD"), "N") > 0 Then
                chkIpdDetail.Checked = True
            Else
                chkIpdDetail.Checked = False
            End If
            ' Detail rows are joined to SERVICEMASTER to get the service name and are ordered by
            ' ItemLineNo, which restores the grid order SaveRecord used.
            sqlstr = " Select ID.PackageID,S.SERVICENAME,ID.SERVICEID,Quantity,"
            sqlstr = sqlstr & "  Rate, Amount, DISCPER, DISCAMT, "
            sqlstr = sqlstr & "   NETAMT,CONSULTANTID,CONSULTANTCUTPER,"
            sqlstr = sqlstr & "   ItemLineNo, REPEATORDERTYPE, "
            sqlstr = sqlstr & "   id.userid   "
            sqlstr = sqlstr & "   FROM PackageDetail ID,SERVICEMASTER S"
            sqlstr = sqlstr & "   WHERE ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID   "
            sqlstr = sqlstr & "   AND ID.BRANCHID=" & Boid & " AND ID.PackageID=" & pPakageID & " "
            sqlstr = sqlstr & "  Order by ItemLineNo "
            lTable = objFun.GetDataTable(sqlstr)
            ' Table row i is written to grid row i. This relies on the grid being freshly built by
            ' setGridDefault, so that the rows added here start at index 0.
            For i = 0 To lTable.Rows.Count - 1
                With DataGridView1
                    Dim n As Integer = .Rows.Count
                    .Rows.Add()
                    .Rows(n).Cells(0).Value = i + 1
                End With
                DataGridView1.Rows(i).Cells(0).Value = i + 1
                DataGridView1.Rows(i).Cells(1).Value = lTable.Rows(i)("ServiceName") & ""
                DataGridView1.Rows(i).Cells(5).Value = lTable.Rows(i)("ServiceID") & ""
                DataGridView1.Rows(i).Cells(2).Value = Format(lTable.Rows(i)("Quantity"), "0.00") & ""
                DataGridView1.Rows(i).Cells(3).Value = lTable.Rows(i)("Rate") & ""
                DataGridView1.Rows(i).Cells(4).Value = Format(lTable.Rows(i)("Amount"), "0.00") & ""
                DataGridView1.Rows(i).Cells(6).Value = Format(lTable.Rows(i)("discper"), "0.00") & ""
                DataGridView1.Rows(i).Cells(7).Value = Format(lTable.Rows(i)("discAmt"), "0.00") & ""
                ' BasicAmt is rebuilt as amount minus discount, because it is not stored. Amount
                ' 500 with discount 50 gives 450.
                DataGridView1.Rows(i).Cells(8).Value = Val(DataGridView1.Rows(i).Cells(4).Value) - Val(DataGridView1.Rows(i).Cells(7).Value)
                DataGridView1.Rows(i).Cells(Col_DrID).Value = objFun.CheckNullSetValue(lTable.Rows(i)("ConsultantID"), "N") & ""
                ' NetAmt is what CalListTotal sums into lblTotalAmt, so loading it is what makes
                ' the reloaded total match the saved cost.
                DataGridView1.Rows(i).Cells(Col_NetAmount).Value = objFun.CheckNullSetValue(lTable.Rows(i)("NETAMT"), "N") & ""
            Next
            ' Added after the data rows, so this image column becomes index 25. That is the index
            ' CellContentClick tests and SetGridColWidth sizes.
            Dim btnDelete As New DataGridViewImageColumn()
            DataGridView1.Columns.Add(btnDelete)
            btnDelete.HeaderText = " Del "
            btnDelete.Name = " Del "
            btnDelete.Image = My.Resources.dels
            btnDelete.FillWeight = 50
            btnDelete.MinimumWidth = 5
            btnDelete.ToolTipText = " Del "
            btnDelete.Width = 40
            btnDelete.ImageLayout = DataGridViewImageCellLayout.Zoom
            objFun.SetGridFormatting(DataGridView1, 0, 0)
            HideGridColumns()
            CalListTotal()
            SetGridColWidth()
        End If
        lTable.Dispose()
        ' Runs even when the header query found nothing. With an empty grid, the totals come out
        ' as 0.
        Call CalListTotal()
        Exit Sub
Herr:  MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Appends one service row. Quantity and rate arrive as Double, so fractional input is kept
    ''' when the amount is computed.
    ''' </summary>
    Private Sub FillGridItems(lSr As Integer, pItemId As Integer, ItemName As String, pItemQty As Double, pItemRATE As Double, pGSTID As Long, pGSTRate As Double,
                              pOrderType As Integer, pAddOnAmt As Long, pItemName As String, pItemNote As String)
        ' Any failing statement below is skipped, and execution continues with the next one.
        On Error Resume Next

        Dim lTable As New DataTable
        Dim lItemName As String
        ' If the delete image column from a previous add exists, the grid has 26 columns. Setting
        ' ColumnCount to 25 removes that last column, and a new one is added below, so exactly one
        ' delete column stays at index 25.
        DataGridView1.ColumnCount = 25
        DataGridView1.Columns(0).Name = "Sr."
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
        ' The amount is quantity times rate, for example 2 × 150.5 = 301.
        lAmt = pItemQty * pItemRATE
        ' GST is split evenly between CGST and SGST. An amount of 1000 at 18% gives 180 in GST,
        ' with 9% and 90 on each side. cmdAdd passes 0 as the rate, so this branch is skipped for
        ' rows added from the form.
        If (pGSTRate > 0) Then
            lGSTAmt = Math.Round((lAmt * pGSTRate) / 100, 2)
            lSGSTPER = Math.Round(pGSTRate / 2, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If
        lNetAmt = lAmt + lGSTAmt
        lProductStr = ItemName

        ' The incoming lSr is ignored, and the serial number becomes the current row count plus
        ' one.
        lSr = DataGridView1.RowCount + 1
        ' The values are positional and match the column constants. Discount starts at 0, BasicAmt
        ' equals the amount, index 9 is blank, index 20 (Col_DrID, saved as CONSULTANTID) receives
        ' pOrderType, and index 23 receives the note. Index 24 is left empty.
        Dim svals As String() = New String() {lSr, lProductStr, pItemQty, pItemRATE, lAmt, pItemId, 0, 0, lAmt, "",
                                    pGSTID, pGSTRate, lGSTAmt, 0, 0, lCgstPer, lCgstAmt,
                        lSGSTPER, LSGSTAMT, lNetAmt, pOrderType, pAddOnAmt, 0, pItemNote}
        DataGridView1.Rows.Add(svals)
        Dim btnDelete As New DataGridViewImageColumn()
        DataGridView1.Columns.Add(btnDelete)
        btnDelete.HeaderText = " Del "
        btnDelete.Name = " Del "
        btnDelete.Image = My.Resources.remove
        btnDelete.FillWeight = 40
        btnDelete.MinimumWidth = 5
        btnDelete.ToolTipText = " Del "
        btnDelete.Width = 40
        btnDelete.ImageLayout = DataGridViewImageCellLayout.Zoom
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        HideGridColumns()
        CalListTotal()
        SetGridColWidth()
    End Sub
    ''' <summary>
    ''' Clears every column, including any delete column, and rebuilds the 25 text columns. Errors
    ''' are skipped through On Error Resume Next, so focus still moves to txtName.
    ''' </summary>
    Private Sub setGridDefault()
        On Error Resume Next
        DataGridView1.Columns.Clear()
        DataGridView1.ColumnCount = 25
        DataGridView1.Columns(0).Name = "Sr."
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
    ''' The serial column gets 5% of the grid width and the name column 28%. Every later column gets
    ''' one eleventh, so a 1100-pixel grid gives 55, 308 and 100 each. Column 25, the delete image
    ''' column, is then set back to 5%.
    ''' </summary>
    Private Sub SetGridColWidth()
        DataGridView1.Columns(Col_srno).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(Col_ItemName).Width = DataGridView1.Width * 28 / 100
        For i As Integer = 2 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).Width = DataGridView1.Width / 11
        Next
        DataGridView1.Columns(25).Width = DataGridView1.Width * 5 / 100
    End Sub
    ''' <summary>
    ''' After this runs, only serial, name, Qty, Rate, Amt, the two discount columns and BasicAmt
    ''' are visible. Of those, only Qty, Rate and the discount columns stay editable, and those are
    ''' the inputs CellValidated recomputes from.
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
        DataGridView1.Columns(Col_PaymentID).Visible = False
        DataGridView1.Columns(Col_PaidAmt).Visible = False

        DataGridView1.Columns(Col_srno).ReadOnly = True
        DataGridView1.Columns(Col_ItemName).ReadOnly = True
        DataGridView1.Columns(Col_Amount).ReadOnly = True
        DataGridView1.Columns(Col_GSTAmt).ReadOnly = True
        DataGridView1.Columns(Col_BasicAmt).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Only clicks in column 25, the delete image column, do anything. After a Yes, the row at
    ''' SelectedRows(0) is removed and the totals are recomputed.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        If (e.ColumnIndex = 25) Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' BeginEdit(True) selects the whole cell text on entry, while False leaves the caret without
    ''' selecting. The choice depends on whether column 2 of the row holds 2.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        If DataGridView1(2, e.RowIndex).Value = 2 Then
            DataGridView1.BeginEdit(True)
        Else
            DataGridView1.BeginEdit(False)
        End If
    End Sub
    ''' <summary>
    ''' Sums quantity, amount, discount, basic, GST and net over all grid rows. The net total is
    ''' shown rounded to a whole number with two decimals. Nets of 301.00 and 450.60 give 751.60,
    ''' which shows as 752.00, and lRndOff ends as 0.40.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        lListQtyTotal = 0 : lListAmtTotal = 0 : lTotalQtyRate = 0 : lDiscTotal = 0 : lSubTotal = 0 : lTotalGSTAmt = 0
        For Rctr = 0 To DataGridView1.Rows.Count - 1
            lListQtyTotal = lListQtyTotal + Val(DataGridView1.Rows(Rctr).Cells(Col_Qty).Value)
            lTotalQtyRate += Val(DataGridView1.Rows(Rctr).Cells(Col_Amount).Value)
            lDiscTotal += Val(DataGridView1.Rows(Rctr).Cells(Col_DiscAmount).Value)
            lSubTotal += Val(DataGridView1.Rows(Rctr).Cells(Col_BasicAmt).Value)
            lTotalGSTAmt += Val(DataGridView1.Rows(Rctr).Cells(Col_GSTAmt).Value)
            lListAmtTotal += Val(DataGridView1.Rows(Rctr).Cells(Col_NetAmount).Value)
            lRndOff = Math.Round(lListAmtTotal, 0) - lListAmtTotal
        Next
        lblTotalQty.Text = lListQtyTotal
        lblTotalAmt.Text = Format(Math.Round(lListAmtTotal, 0), "0.00")
    End Sub
    ''' <summary>
    ''' Needs a non-empty reason. Backslashes are doubled and single quotes doubled before the
    ''' reason is placed in the SQL, so it's becomes it''s. SALEHEADER rows for branch Boid whose
    ''' KOTID equals the public Id are marked CancelKOT=1.
    ''' </summary>
    Private Sub CancelOrder()
        Dim ssql As String, lCurrTimeStr As String
        Dim lRemarks As String
        Dim lCurrTime As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm")
        lInvTime = Date.Now.ToString("HH:mm")
        lRemarks = InputBox("Please Enter reason for Cancellation", , )
        If Len(lRemarks) = 0 Then
            MsgBox("Please Enter reason for Cancelation" & vbCrLf & "Please try Again")
            Exit Sub
        End If
        Try
            lInvoiceID = objFun.GetNextIdbyTable("INVOICEID", "SALEHEADER", "")
            lInvoiceNo = objFun.GetNextIdbyTable("INVOICENO", "SALEHEADER", "")
            ssql = "Update SALEHEADER Set CancelKOT=1  ,CancelKOTRemarks='" & Replace(Replace(lRemarks, "\", "\\"), "'", "''") & "'"
            ssql = ssql & " Where Branchid=" & Boid & " And KOTID=" & Id
            objFun.SaveStrSqlFun(ssql)
            MsgBox("Order Cancelled")
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only a button named cmdSave is recoloured, to white text on crimson. Other names leave the
    ''' colours unchanged.
    ''' </summary>
    Private Sub setButtonColors(ByVal pName As Button)
        If pName.Name = "cmdSave" Then
            pName.BackColor = Color.Crimson
            pName.ForeColor = Color.White
        ElseIf (pName.Name = "cmdPrintKOT") Then
        Else
        End If
    End Sub
    Private Sub pnlItems_Paint(sender As Object, e As PaintEventArgs)

    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs)

        Close()
    End Sub
    Private Sub cmdCancelOrder_Click(sender As Object, e As EventArgs)
        ' DefaultButton2 makes No the default, so pressing Enter does not cancel.
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CancelOrder()
        End If
    End Sub
    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs)
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Requires a positive lblTotalAmt and shows it through objFun.FCurrency in the confirmation.
    ''' On Yes, SaveRecord runs, and it shows its own message and closes the form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs)
        If Val(lblTotalAmt.Text) > 0 Then
            If MsgBox("Package of Service for Rs. " & objFun.FCurrency(lblTotalAmt.Text) & "  Will generated" & vbCrLf &
                      "Sure to Continue", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                SaveRecord()
            Else
                MsgBox("Save Again Process aborted", MsgBoxStyle.Information)
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information)
            Close()
        Else
            MsgBox("No Item found", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs)
        If MsgBox("Are you sure to cancel this order", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            CancelOrder()
        End If
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Close()

    End Sub
    ''' <summary>
    ''' Recomputes the row that was just edited. Example: Qty 2 and Rate 250 give an amount of 500.
    ''' Entering 10 in DiscPer gives a discount of 50 and a basic amount of 450. Entering 50 in
    ''' DiscAmt instead sets DiscPer to 10.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(sender As Object, e As DataGridViewCellEventArgs)
        lAmt = 0 : lDiscAmt = 0 : lBasicAmt = 0
        lAmt = Me.DataGridView1.Rows(e.RowIndex).Cells(Col_Qty).Value * Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_Rate).Value)
        lBasicAmt = lAmt
        If (e.ColumnIndex = Col_DiscPer) Then
            ' The percentage is applied to the Amount cell as it stood before this recompute,
            ' because the new amount is only written back further down. The result is rounded to a
            ' whole number.
            lDiscAmt = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_Amount).Value) * Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_DiscPer).Value) / 100
            Me.DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value = Math.Round(lDiscAmt, 0)
            lBasicAmt = lAmt - lDiscAmt
        End If

        If (e.ColumnIndex = Col_DiscAmount) Then
            lDiscAmt = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value)
            Me.DataGridView1.Rows(e.RowIndex).Cells(Col_DiscPer).Value = Math.Round(lDiscAmt * 100 / lAmt, 2)
        End If
        ' The discount is always read back from its cell, so whichever column was edited, basic
        ' equals amount minus the stored discount.
        lDiscAmt = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_DiscAmount).Value)
        lBasicAmt = lAmt - lDiscAmt
        ' GST is recomputed on the discounted basic amount and split evenly into CGST and SGST, as
        ' in FillGridItems.
        If (Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) > 0) Then
            lGSTAmt = Math.Round((lBasicAmt * Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value)) / 100, 2)
            lSGSTPER = Math.Round(Val(Me.DataGridView1.Rows(e.RowIndex).Cells(Col_GSTPER).Value) / 2, 2)
            LSGSTAMT = Math.Round(lGSTAmt / 2, 2)
            lCgstPer = lSGSTPER
            lCgstAmt = LSGSTAMT
        End If
        lNetAmt = lBasicAmt + lGSTAmt
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_Amount).Value = lAmt
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_BasicAmt).Value = lBasicAmt
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_GSTAmt).Value = lGSTAmt
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_CGSTAMT).Value = lCgstAmt
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_SGSTAMT).Value = LSGSTAMT
        Me.DataGridView1.Rows(e.RowIndex).Cells(Col_NetAmount).Value = lNetAmt
        CalListTotal()
    End Sub
    Private Sub txtPatientID_TextChanged(sender As Object, e As EventArgs) Handles txtPackageDesc.TextChanged

    End Sub
    Private Sub txtName_TextChanged(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Fits the form into frmMain's area to the right of Panel1 and between PanelHeader and Panel9.
    ''' Panel3 and the grid take the remaining height, minus fixed margins.
    ''' </summary>
    Private Sub frmPackageMaster_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        Panel3.Height = Me.Height - Panel1.Height - Panel2.Height - panel4.Height - lblHdr.Height - 30
        DataGridView1.Height = Panel3.Height - 30
        DataGridView1.Width = Panel3.Width - 25
        Button1.Left = Me.Width - Button1.Width
        cmdSave.Left = 0
    End Sub

    ''' <summary>
    ''' A line is added only when the name has more than two characters and the quantity is
    ''' positive. The amount text goes in the pGSTID position and 0 as the GST rate. Afterwards the
    ''' inputs reset, with quantity defaulting to 1.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        If Len(txtName.Text) > 2 And Val(txtQty.Text) > 0 Then
            FillGridItems(0, lServiceId, Trim(txtName.Text), Val(txtQty.Text), Val(txtRate.Text), Val(txtAmt.Text), 0, 0, 0, "", "")
            txtAmt.Text = ""
            txtQty.Text = "1" : txtRate.Text = ""
            txtName.Text = ""
            txtName.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Every key release opens the modal search with tag "SL", seeded with the typed text. After it
    ''' closes, the shared lSingleSearchId and lSingleSearchName are copied into lServiceId and the
    ''' name box.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        Dim frmS As New frmSearchSingleItem
        frmS.lTag = "SL"
        frmS.lStartChar = Trim(txtName.Text)
        frmS.txtName.Focus()
        frmS.ShowDialog()
        frmS.Dispose()
        lServiceId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtQty.Text = "1"
        txtQty.Focus()
    End Sub
    ''' <summary>
    ''' Keeps txtAmt as quantity times rate while the quantity is positive, and 0 otherwise. It is
    ''' called from both text-changed handlers below.
    ''' </summary>
    Private Sub CalAmt()
        If Val(txtQty.Text) > 0 And Val(txtQty.Text) Then
            txtAmt.Text = Val(txtQty.Text) * Val(txtRate.Text)
        Else
            txtAmt.Text = 0
        End If
    End Sub
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged
        CalAmt()
    End Sub
    Private Sub txtRate_TextChanged(sender As Object, e As EventArgs) Handles txtRate.TextChanged
        CalAmt()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub txtName_TextChanged_1(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Same search flow with tag "D". The selected id goes to lDeptId, which validdata requires and
    ''' SaveRecord stores as PACKAGEDEPTID.
    ''' </summary>
    Private Sub txtDept_KeyUp(sender As Object, e As KeyEventArgs) Handles txtDept.KeyUp
        On Error Resume Next
        Dim frmS As New frmSearchSingleItem
        frmS.lTag = "D"
        frmS.lStartChar = Trim(txtDept.Text)
        frmS.txtName.Focus()
        frmS.ShowDialog()
        frmS.Dispose()
        lDeptId = lSingleSearchId
        txtDept.Text = lSingleSearchName
        txtName.Focus()
    End Sub

    Private Sub txtDept_TextChanged(sender As Object, e As EventArgs) Handles txtDept.TextChanged

    End Sub

    ''' <summary>
    ''' Every close asks for confirmation, including the closes triggered by SaveRecord, CancelOrder
    ''' and Escape. Answering No keeps the form open.
    ''' </summary>
    Private Sub frmPackageMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox("Are you Sure,You want to Close", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            e.Cancel = True
        Else
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into the keystroke that objFun.KeyPressed returns for the active control and
    ''' sent with SendKeys. Escape closes the form through the confirmation above.
    ''' </summary>
    Private Sub frmPackageMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        ElseIf (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Collects all failures into one numbered message instead of stopping at the first. A missing
    ''' department and a blank name show as 1.Department Not Selected. and 2.Package Name not
    ''' Specified. The department check needs both the text and a non-zero lDeptId. A grid RowCount
    ''' of exactly 1 is treated as having no services.
    ''' </summary>
    Private Function validdata() As Boolean
        Dim lError As String, lTotalError As Integer
        Dim lSelectedRows As Integer, lTotalAddOnExpAmt As Double = 0
        lError = vbCrLf
        lTotalError = 0
        lError = lError & vbCrLf
        validdata = True
        If (Len(txtDept.Text) = 0 Or lDeptId = 0) Then
            validdata = False : lTotalError += 1 : lError = lError & lTotalError & ".Department Not Selected. " & vbCrLf
        End If
        If Len(Trim(txtPackageDesc.Text)) = 0 Then
            validdata = False : lTotalError += 1 : lError = lError & lTotalError & ".Package Name not  Specified. " & vbCrLf
        End If
        If (DataGridView1.RowCount = 1) Then
            validdata = False : lTotalError += 1 : lError = lError & lTotalError & ".Package Services not  Specified. " & vbCrLf
        End If

        If validdata = False Then
            MsgBox(lError, MsgBoxStyle.Information, "Errors Generated While Saving : ")
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Nothing is written unless validdata passes. SaveRecord then shows its own success message
    ''' and closes the form.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If validdata() = False Then Exit Sub
        SaveRecord()
    End Sub
End Class
