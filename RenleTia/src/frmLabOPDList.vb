''' <summary>
''' Lists lab-billed outpatient visits in a date range, split by whether a lab report has been
''' prepared, and lets the user create, modify or print each visit's report from buttons on its grid
''' row. ShowList builds the query from the two date pickers and the selected tab, fills the grid
''' through objFun, adds two button columns, hides the id columns and styles the grid, then
''' CalListTotal writes the row count and amount total. The click handler finds the buttons and ids
''' by column index, so it depends on the query's column order: 0 opdid, 2 LABID, 7 Gender, 9
''' PaidAmount. After each dialog it opens, the list is reloaded.
''' </summary>
Public Class frmLabOPDList
    Dim StrSql As String

    Public lAcCatId As Long
    Public lAcTypeId As Long
    ''' <summary>
    ''' When nonzero, Load takes the date range from lFromDate and lToDate instead of today, so a
    ''' caller must set it before the form loads.
    ''' </summary>
    Public lCalledFromDashboard As Int16

    Private Sub frmLabOPDList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate
        End If
        ' Tab 0 is the pending filter; the list is not loaded here, only by Show or after a dialog
        ' closes.
        tcStatus.SelectedIndex = 0
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowList()
    End Sub

    Private Sub CmbAcCat_GotFocus(sender As Object, e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub
    Private Sub ShowList()
        ' Any failure jumps to the end, which reports the error and recalculates the total from
        ' the rows the grid holds.
        On Error GoTo L0
        Dim TblCurrents As New DataTable
        ' Clearing first stops the two button columns added below from piling up each time the
        ' list is reloaded.
        DataGridView1.Columns.Clear()
        ' The order of the selected columns is fixed: the click handler and CalListTotal read
        ' cells by index.
        StrSql = " select  OH.opdid,PD.PAYMENTID ,OH.LABID, opdsrno as OPDNo,OLDRECEIPTNO as ReceiptNo,opddate as OP_Date,PatientName,Sex as Gender, "
        ' LABID of 5 gives Prepared, while 0 or null gives Pending, because a null comparison is
        ' not true and falls to the else branch.
        StrSql = StrSql & " ConsultantName as Dr_Name,PaidAmount,if(OH.LABID>0,'Prepared','Pending') as Status  "
        StrSql = StrSql & " from OPDHeader OH,PaymentDetail PD,PatientMaster P,"
        StrSql = StrSql & " ConsultantMaster C,DEPARTMENTMASTER D "
        StrSql = StrSql & "  where OH.PatientID = P.PatientID And OH.Branchid = P.Branchid"
        StrSql = StrSql & "  AND OH.DEPTID=D.DEPTID AND OH.BRANCHID=D.BRANCHID "
        StrSql = StrSql & "  and OH.drinchargeid=C.consultantid and oh.branchid=c.branchid "
        ' A null cancel status counts as not cancelled.
        StrSql = StrSql & " AND  ( OH.OPDCANCELSTATUS=0 or OH.OPDCANCELSTATUS is null )  "
        ' The join to PaymentDetail gives one row per matching payment, so a visit with two
        ' payments shows twice and counts twice in the total.
        StrSql = StrSql & "  and Oh.OPdID=Pd.transid and Oh.branchid=PD.branchid   "
        StrSql = StrSql & "  and  OH.IsLabBilling =1   "
        ' Both bounds are inclusive, so From and To both set to today select only today's visits.
        StrSql = StrSql & " AND OH.opddate >='" & Format(dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And OH.opddate <='" & Format(dtpkTo.Value, "yyyy/MM/dd") & "'"
        ' Tab 0 keeps visits with no report, tab 1 those with one, and any other tab adds no LABID
        ' filter and shows both.
        If tcStatus.SelectedIndex = 0 Then
            StrSql = StrSql & "  and  (OH.LABID=0 or OH.LABID is null)   "
        ElseIf tcStatus.SelectedIndex = 1 Then
            StrSql = StrSql & "  and   OH.LABID>0 "
        End If
        StrSql = StrSql & "  ORDER BY OLDRECEIPTNO"
        objFun.FillGridView(StrSql, DataGridView1, 0)

        ' If the grid gets one column per query field (indexes 0 to 10), this column lands at
        ' index 11 and the next at 12, which are the indexes the click handler tests.
        Dim CmdButtonUpdateBill As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(CmdButtonUpdateBill)
        CmdButtonUpdateBill.HeaderText = "Create Report"
        CmdButtonUpdateBill.Text = "Create Report"
        CmdButtonUpdateBill.Name = "Create Report"
        ' DisplayIndex moves the column on screen only; the click handler compares ColumnIndex,
        ' which stays the column's Index.
        CmdButtonUpdateBill.DisplayIndex = 10
        CmdButtonUpdateBill.UseColumnTextForButtonValue = True

        Dim CmdButtonPrintBill As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(CmdButtonPrintBill)
        CmdButtonPrintBill.HeaderText = "Print Report"
        CmdButtonPrintBill.Text = "Print Report"
        CmdButtonPrintBill.Name = "Print Report"
        CmdButtonPrintBill.UseColumnTextForButtonValue = True
        CmdButtonPrintBill.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        CmdButtonPrintBill.FlatStyle = FlatStyle.Flat
        CmdButtonPrintBill.CellTemplate.Style.BackColor = Color.Crimson
        CmdButtonPrintBill.CellTemplate.Style.ForeColor = Color.White
        CmdButtonUpdateBill.DisplayIndex = 11
        CmdButtonPrintBill.UseColumnTextForButtonValue = True

        ' The opdid, PAYMENTID and LABID columns stay in the grid, hidden, so the click handler
        ' can still read them.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim StyleCells As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = StyleCells
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        ' Widths are shares of the grid width: at 1000 pixels, column 4 gets 150 and column 5 gets
        ' 80.
        DataGridView1.Columns(1).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(2).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(3).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(4).Width = CInt(DataGridView1.Width * 15 / 100)
        DataGridView1.Columns(5).Width = CInt(DataGridView1.Width * 8 / 100)
        DataGridView1.Columns(6).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(7).Width = CInt(DataGridView1.Width * 10 / 100)

        CalListTotal()
        Exit Sub
L0:
        MsgBox("Unable to load the list: " & Err.Description)
        CalListTotal()
    End Sub
    ''' <summary>
    ''' Sums PaidAmount (cell 9) over every row with Val, so an empty or non-numeric cell adds 0;
    ''' rows of 100 and 250.50 give 350.5, which is passed to FCurrency as text. On Error Resume
    ''' Next lets the label still be written if a row fails.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        Dim TotAmount As Double
        Dim I As Integer
        TotAmount = 0
        For I = 0 To DataGridView1.Rows.Count - 1
            TotAmount = TotAmount + Val(DataGridView1.Rows(I).Cells(9).Value)
        Next
        lblCount.Text = "Total Count :  " & DataGridView1.Rows.Count & _
                        "   Total Amount :   " & objFun.FCurrency(CStr(TotAmount))
    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 12 Then
            ' Val turns an empty or null LABID into 0, so Pending rows cannot be printed.
            If Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value) <= 0 Then
                MsgBox("Report has not been prepared yet")
                Exit Sub
            End If
            PdfReports.PrintHtmlOPDLABReport(CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)), 0)
        ElseIf e.ColumnIndex = 11 Then
            ' Column 11 opens the report form: Mode 2 edits the existing report identified by
            ' LABID, while Mode 1 creates one. Both pass opdid as lRegId.
            Dim frmObj As New frmOPDLabReport
            Dim ans As Boolean
            If Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value) > 0 Then
                ans = MsgBox("Report has been prepared already" & vbCrLf & " Want to Modify", vbYesNo) = vbYes
                If ans = True Then
                    frmObj.Mode = 2
                    frmObj.lLABOPDID = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value))
                    frmObj.lRegId = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
                Else
                    Exit Sub
                End If

            Else
                frmObj.Mode = 1
                frmObj.lRegId = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
            End If

            ' Gender is trimmed before it is handed to the report form.
            frmObj.lSex = Trim(CStr(DataGridView1.Rows(e.RowIndex).Cells(7).Value))
            frmObj.ShowDialog()
            frmObj.Dispose()
            ' Reloading moves a newly prepared visit out of the Pending tab; it runs even when the
            ' dialog is closed without saving.
            ShowList()
        End If
    End Sub

    Private Sub frmLabOPDList_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Height is whatever frmMain leaves below its header and Panel9, and the grid fills the
        ' rest with a 20-pixel margin.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - 20
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        Dim frmObj As New frmOPDBillingNew
        ' IsLabBilling = 1 matches the query's filter, so the new visit shows under Pending after
        ' the reload if its date is in range.
        frmObj.IsLabBilling = 1
        frmObj.Mode = 1
        frmObj.ShowDialog()
        frmObj.Dispose()
        ShowList()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdRevisit_Click(sender As System.Object, e As System.EventArgs)
        Dim frmObj As New frmRegistration
        frmObj.REGTag = "O"
        frmObj.lblHdr.Text = "Patient Re-Visit Entry"
        frmObj.frmMode = 1
        frmObj.ShowDialog()
        frmObj.Dispose()
    End Sub
End Class
