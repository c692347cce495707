''' <summary>
''' Lists payment receipts for a date range in a grid and shows the row count and amount total.
''' Loading sets both pickers to today. The Show button builds one SQL query with three UNION ALL
''' branches, one each for registration, OPD and IPD headers. It fills DataGridView1 through
''' objFun.GetDataTable, styles the grid, then runs SetColWidth, addSrtoGrid and CalListTotal, which
''' all address cells by index and so rely on the SELECT column order. Resizing fits the grid to the
''' main window's content panel and reapplies the column widths, and another button passes the same
''' range to a PDF report.
''' </summary>
Public Class frmDailyCollection

    Private Sub frmDailyCollection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpkFrom.Value = Now.Date
        dtpkTo.Value = Now.Date
        Call setcontrol()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowDailyCollection(dtpkFrom.Value, dtpkTo.Value)
    End Sub
    ''' <summary>
    ''' Shared query text, rebuilt from scratch on each ShowDailyCollection call.
    ''' </summary>
    Dim StrSql As String
    Private Sub ShowDailyCollection(ByVal pFromDate As Date, ByVal pToDate As Date)
        ' Any failure in the query or grid setup jumps to L0 and shows the error text, skipping
        ' the widths, serial numbers and totals.
        On Error GoTo L0

        Dim dt As New DataTable

        ' Clearing first makes the columns generated from the new DataTable start again at index
        ' 0, which the index-based helpers below depend on.
        DataGridView1.Columns.Clear()

        ' Registration branch, joined on REGID = TRANSID within the same branch. In a UNION ALL
        ' the column names come from this first SELECT, so 'Pateint Name', 'Dept' and 'Billing
        ' User Name' head every row. The later branches must keep the same ten columns in the same
        ' order. SrNo is a 0 placeholder that addSrtoGrid overwrites.
        StrSql = "SELECT   0 as SrNo,R.RegSRNo as RegNo,concat(Pm.prefix,' ', PatientName) as 'Pateint Name',OldreceiptNo as ReceiptNo,"
        StrSql = StrSql & " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname as 'Dept', "
        StrSql = StrSql & " PYTMODE AS 'TYPE',( case "
        ' Rows whose payment type equals lRefundID are negated, so a refund of 500 shows as -500
        ' and lowers the total.
        StrSql = StrSql & " when P.PaymentTypeId=" & lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
        StrSql = StrSql & "  U.empname as 'Billing User Name'"
        StrSql = StrSql & " FROM paymentdetail p,paymentmode m,Usermaster U,Registration R,PatientMaster PM,paymenttypemaster PT"
        StrSql = StrSql & " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
        StrSql = StrSql & " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
        StrSql = StrSql & " And R.REGID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
        StrSql = StrSql & " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
        ' ReceiptDate is compared as zero-padded yyyy-mm-dd text, which sorts like a date. The
        ' range is inclusive and ignores the time of day, so From = To covers one whole day.
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"

        StrSql = StrSql & " union all "
        ' OPD branch, same shape, joined to opdheader on OPDID.
        StrSql = StrSql & "   SELECT 0 as SrNo,  R.OPDSRNO ,concat(Pm.prefix,' ', PatientName) as PName,OldreceiptNo as ReceiptNo,"
        StrSql = StrSql & " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname, "
        StrSql = StrSql & " PYTMODE AS 'TYPE',( case "
        StrSql = StrSql & " when P.PaymentTypeId=" & lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
        StrSql = StrSql & "  U.empname as Name "
        StrSql = StrSql & " FROM paymentdetail p,paymentmode m,Usermaster U,opdheader R,PatientMaster PM,paymenttypemaster PT"
        StrSql = StrSql & " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
        StrSql = StrSql & " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
        StrSql = StrSql & " And R.OPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
        StrSql = StrSql & " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"

        StrSql = StrSql & " union all "
        ' IPD branch, joined to Ipdheader on IPDID, with OLDIPDNO as the number column.
        StrSql = StrSql & "  SELECT  0 as SrNo, R.OLDIPDNO ,concat(Pm.prefix,' ', PatientName) as PName,OldreceiptNo as ReceiptNo,"
        StrSql = StrSql & " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname, "
        StrSql = StrSql & " PYTMODE AS 'TYPE',( case "
        StrSql = StrSql & " when P.PaymentTypeId=" & lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
        StrSql = StrSql & "  U.empname as Name "
        StrSql = StrSql & " FROM paymentdetail p,paymentmode m,Usermaster U,Ipdheader R,PatientMaster PM,paymenttypemaster PT"
        StrSql = StrSql & " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
        StrSql = StrSql & " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
        StrSql = StrSql & " And R.IPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
        StrSql = StrSql & " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"

        dt = objFun.GetDataTable(StrSql)
        ' Without the blank new-row, Rows.Count equals the data rows, so the serial and total
        ' loops see no empty row.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(7, 4, 2, 7)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None

        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False

        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 10)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)

        ' Widths need the columns created by DataSource, and the serial numbers and totals need
        ' the filled rows, so these calls run last.
        Call SetColWidth()
        Call addSrtoGrid()
        Call CalListTotal()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Writes each row's 1-based position into column 0, so the third row shows "3", following the
    ''' grid's current row order.
    ''' </summary>
    Private Sub addSrtoGrid()
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Cells(0).Value = (I + 1).ToString
        Next I
    End Sub
    ''' <summary>
    ''' Sets each column to a fixed share of the grid width, 97% in all. For example, a 1000 px grid
    ''' gives column 2 a width of 170. The Count guard skips this before any data is bound, and
    ''' errors are ignored.
    ''' </summary>
    Private Sub SetColWidth()
        On Error GoTo L0

        If DataGridView1.Columns.Count > 1 Then

            DataGridView1.Columns(0).Width = DataGridView1.Width * 3 / 100 'SrNo
            DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 17 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
            DataGridView1.Columns(6).Width = DataGridView1.Width * 8 / 100
            DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
            DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
            DataGridView1.Columns(9).Width = DataGridView1.Width * 15 / 100


            ' Column 8 is Amount.
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
        Exit Sub
L0:
    End Sub
    Dim lListAmtTotal, lListGSTTotal, lListSubTotal As Double
    ''' <summary>
    ''' Resets the running sums and rebuilds them from the grid. Val reads a cell as a number,
    ''' giving 0 for non-numeric text. Only the Amount sum and the row count are displayed. For
    ''' example, amounts 1000 and -200 show as FCurrency(800).
    ''' </summary>
    Private Sub CalListTotal()
        lListAmtTotal = 0
        lListSubTotal = 0
        lListGSTTotal = 0
        For k As Integer = 0 To DataGridView1.Rows.Count - 1
            lListSubTotal = lListSubTotal + Val(DataGridView1.Rows(k).Cells(4).Value)
            lListGSTTotal = lListGSTTotal + Val(DataGridView1.Rows(k).Cells(5).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(k).Cells(8).Value)
        Next
        lblCount.Text = DataGridView1.RowCount
        lblTotalAmt.Text = objFun.FCurrency(lListAmtTotal)

    End Sub

    ''' <summary>
    ''' Wired to cmdClose and closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub setcontrol()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Sends the picker range to PdfReports.PrintDailyCollection with an empty string and two
        ' zeros for the remaining arguments.
        PdfReports.PrintDailyCollection(dtpkFrom.Value, dtpkTo.Value, "", 0, 0)
    End Sub

    Private Sub frmDailyCollection_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Each failing step is skipped and the rest still run.
        On Error Resume Next

        ' Form height follows the main window's content panel minus Panel9. The grid then takes
        ' that height less the header, the bottom button panel and 90 px, and the form width less
        ' 20. The column widths are recomputed because they are percentages of the grid width.
        Me.Height = frmMain.PanelContenar.Height - frmMain.Panel9.Height

        Panel1.Width = lblHdr.Width
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView1.Width = Me.Width - 20
        Call SetColWidth()
    End Sub
End Class
