' Lists IPD lab-billing payments in a chosen receipt-date range and lets the user create or print
' lab reports from button columns in the grid. ShowList builds the query from the two date pickers
' and the selected status tab, fills the grid through objFun.FillGridView, and appends the two
' button columns. SetColWidth then sizes the columns and calls CalListTotal for the count and
' amount summary. A button click reads the hidden Ipdid, PAYMENTID and LABID cells to open the
' report editor or print, and editing rebuilds the list. Resizing refits the form to the main
' window and recomputes the widths.
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Drawing
Public Class frmLabIPDList
    Dim StrSql As String
    Public lAcCatId As Long
    Public lAcTypeId As Long
    Public lCalledFromDashboard As Short
    Private Sub frmLabIPDList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A zero flag means the form was opened directly and shows today only; otherwise it reuses
        ' the shared lFromDate and lToDate range.
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate
        End If
        ' Tab 0 is the Pending filter in ShowList, so the first load shows reports not yet
        ' prepared.
        tcStatus.SelectedIndex = 0
    End Sub
    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowList()
    End Sub
    Private Sub CmbAcCat_GotFocus(sender As Object, e As EventArgs)
        ' Sending F4 drops down the list of the focused combo box.
        Call SendKeys.Send("{F4}")
    End Sub
    Private Sub ShowList()
        On Error GoTo L0
        Dim dt As New DataTable
        Dim btnCol As DataGridViewButtonColumn
        Dim btnCol1 As DataGridViewButtonColumn
        ' Clearing first stops the two button columns from piling up again on every refresh.
        DataGridView1.Columns.Clear()
        ' The select order fixes the cell indexes used elsewhere: 0 Ipdid, 1 PAYMENTID, 2 LABID, 7
        ' Gender, 9 Amount, 10 Status, then the buttons at 11 and 12.
        StrSql = " SELECT  OH.Ipdid,PD.PAYMENTID ,PD.LABID, "
        StrSql = StrSql & " OLDIPDNO AS IPDNo,OLDRECEIPTNO AS ReceiptNo,"
        StrSql = StrSql & " DATE_FORMAT( ReceiptDate,'%d-%m-%Y') AS 'Date',PatientName,Sex AS Gender,  "
        ' A null LABID fails the test and shows as Pending, the same as zero.
        StrSql = StrSql & " ConsultantName AS Dr_Name,PaidAmount  as Amount,if(PD.LABID>0,'Prepared','Pending') as Status  "
        StrSql = StrSql & " FROM IPDHeader OH,PaymentDetail PD,PatientMaster P, "
        StrSql = StrSql & " ConsultantMaster C,DEPARTMENTMASTER D   "
        StrSql = StrSql & " WHERE OH.PatientID = P.PatientID AND OH.Branchid = P.Branchid  "
        StrSql = StrSql & " AND OH.DEPTID=D.DEPTID AND OH.BRANCHID=D.BRANCHID   "
        StrSql = StrSql & " AND OH.drinchargeid=C.consultantid "
        StrSql = StrSql & " AND oh.branchid=c.branchid   AND Oh.IPdID=Pd.transid "
        StrSql = StrSql & " AND Oh.branchid=PD.branchid   AND PD.IPDLABBILLING=1"

        ' Both sides are zero-padded year/month/day strings, so text order matches date order, and
        ' the comparison is by whole day, so both end dates are included.
        StrSql = StrSql & "  AND DATE_FORMAT( ReceiptDate,'%Y/%m/%d') >='" & Format(dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & "  AND DATE_FORMAT( ReceiptDate,'%Y/%m/%d') <='" & Format(dtpkTo.Value, "yyyy/MM/dd") & "'"
        ' Index 1 keeps only prepared reports, and any other tab index adds no status filter.
        If tcStatus.SelectedIndex = 0 Then
            StrSql = StrSql & "  and  (PD.LABID=0 or PD.LABID is null)   "
        ElseIf tcStatus.SelectedIndex = 1 Then
            StrSql = StrSql & "  and   PD.LABID>0 "
        End If


        StrSql = StrSql & "  ORDER BY OLDRECEIPTNO"
        objFun.FillGridView(StrSql, DataGridView1, 0)
        btnCol = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(btnCol)
        btnCol.HeaderText = "Create Report"
        btnCol.Text = "Create Report"
        btnCol.Name = "Create Report"

        btnCol.DisplayIndex = 10
        btnCol.UseColumnTextForButtonValue = True

        btnCol1 = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(btnCol1)
        btnCol1.HeaderText = "Print Report"
        btnCol1.Text = "Print Report"
        btnCol1.Name = "Print Report"
        btnCol1.UseColumnTextForButtonValue = True

        ' The print button is styled flat crimson with white text to set it apart from the create
        ' button.
        btnCol1.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        btnCol1.FlatStyle = FlatStyle.Flat
        btnCol1.CellTemplate.Style.BackColor = Color.Crimson
        btnCol1.CellTemplate.Style.ForeColor = Color.White
        btnCol.DisplayIndex = 11


        btnCol1.UseColumnTextForButtonValue = True
        Call SetColWidth()

        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Widths are percentages of the grid width. On a 1000-pixel grid, the patient name column gets
    ''' 140 and the gender column 80. The visible shares add up to 98 percent. Any error, such as
    ''' the grid having fewer columns before the first load, jumps to L0 silently and also skips the
    ''' total.
    ''' </summary>
    Private Sub SetColWidth()
        On Error GoTo L0
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 14 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(11).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(12).Width = DataGridView1.Width * 8 / 100
        CalListTotal()
        Exit Sub
L0:
    End Sub
    ''' <summary>
    ''' Builds a plain text grid and adds one row from the given values, each turned into a string.
    ''' It then applies a borderless white and whitesmoke striped style.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, _
                                         ByVal pInvoceID As Integer, _
                                         ByVal pInvoiceNo As Integer, _
                                         ByVal pInvoiceDate As Date, _
                                         ByVal pInvAmt As Integer)
        DataGridView1.ColumnCount = 4

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        ' Row height is set by the shared helper after padding is applied, so the padding is part
        ' of the template it works on.
        objFun.SetGridRowHeight(DataGridView1)

        Dim row As String() = New String() {lSr, _
                                             pInvoceID, _
                                             pInvoiceNo, _
                                             pInvoiceDate, pInvAmt}

        ' Add the row to the Rows collection of the DataGridView1 control.
        DataGridView1.Rows.Add(row)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Arial Narrow", 10)
        DataGridView1.Columns(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100

    End Sub

    Private Sub CalListTotal()

        ' Resume Next lets one bad cell skip its addition without stopping the count label update.
        On Error Resume Next
        Dim lAmt As Double = 0
        Dim i As Integer


        For i = 0 To DataGridView1.Rows.Count - 1 Step 1
            ' Val turns an empty or non-numeric amount into 0. For example, amounts of 500, empty
            ' and 250 give a total of 750.
            lAmt = lAmt + Val(DataGridView1.Rows(i).Cells(9).Value)

        Next
        lblCount.Text = "Total Count :  " & DataGridView1.Rows.Count & "   Total Amount :   " & objFun.FCurrency(lAmt)


    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to the close button and only closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Clicks on the header row have index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 12 Then
            ' Printing needs a saved lab report, and a LABID of zero or empty means none exists
            ' yet.
            If Val(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value) <= 0 Then
                MsgBox("Report has not been prepared yet")
                Exit Sub
            End If
            PrintHtmlIPDLABReport(Val(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value), 0)
        ElseIf e.ColumnIndex = 11 Then
            Dim frmss As New frmIPDLabReport
            ' An existing LABID opens the editor in mode 2 on that report; otherwise mode 1 starts
            ' a new report for the admission and payment.
            If Val(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value) > 0 Then
                frmss.Mode = 2
                frmss.lLABOPDID = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(2).Value)
                frmss.lRegId = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(0).Value)
                frmss.lPaymentID = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(1).Value)

            Else
                frmss.Mode = 1
                frmss.lRegId = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(0).Value)
                frmss.lPaymentID = Val(Me.DataGridView1.Rows(e.RowIndex).Cells(1).Value)


            End If
            frmss.lSex = Trim(DataGridView1.Rows(e.RowIndex).Cells(7).Value)
            frmss.ShowDialog()
            frmss.Dispose()
            ' The list is reloaded after the dialog closes so the row's status and LABID reflect
            ' what was saved.
            ShowList()
        ElseIf e.ColumnIndex = 10 Then

        End If
    End Sub
    Private Sub frmLabIPDList_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error GoTo L0

        ' The form's height is the main window less its header and bottom panels, and the grid
        ' takes what remains below Panel1 and above Panel2, less a 20-pixel margin.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height


        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - 20

        ' Widths are recomputed from the new grid width, and errors during early layout fall
        ' through to L0.
        Call SetColWidth()

        Exit Sub
L0:
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ' Opens the billing form in mode 1 as a dialog, then refreshes the list so new payments
        ' appear.
        Dim frmss As New frmOPDBillingNew
        frmss.Mode = 1
        frmss.ShowDialog()
        frmss.Dispose()
        ShowList()

    End Sub
End Class
