''' <summary>
''' Lists the registrations whose in-charge consultant is linked to the logged-in user, filtered by
''' an inclusive registration-date range and a pending or closed consultation choice, and opens a
''' consultation dialog for a chosen row. Loading the form and clicking Show both rebuild the grid
''' through ShowInvoiceList, which clears every column, binds a fresh query result and then appends
''' a button column. A click on that button column reads the hidden RegId in column 0 and passes it
''' to the consultation form. Resizing sizes the form from the main window's header and panels, then
''' fits the grid into what remains.
''' </summary>
Public Class frmDrPatients

    ''' <summary>
    ''' Shared query text; ShowInvoiceList reassigns it from scratch on each call before appending
    ''' its clauses.
    ''' </summary>
    Dim StrSql As String
    Public lAcCatId As Long
    Public lAcTypeId As Long

    Private Sub frmDrPatients_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both pickers start at today, so the first list shows one day's registrations; the query
        ' reads its dates from these pickers.
        dtpkFrom.Value = Now.Date
        dtpkTo.Value = Now.Date

        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)

    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    Private Sub CmbAcCat_GotFocus(sender As Object, e As EventArgs)
        ' Sending F4 to the focused combo box opens its drop-down list.
        SendKeys.Send("{F4}")

    End Sub
    Private Sub ShowInvoiceList(ByVal pFromDate As Date, ByVal pToDate As Date, Optional pAcCatId As Long = 0, Optional pAcTypeId As Long = 0)
        Dim dt As DataTable = New DataTable
        ' Clearing columns first removes the button column added by the previous call; without it
        ' each refresh would append another Consult Patient column.
        DataGridView1.Columns.Clear()

        StrSql = "SELECT RegId,RegSrNo,DATE_FORMAT(regdate,'%d-%m-%Y') as RDate,P.PatientID as UHID,CONCAT(p.prefix ,' ',Patientname) AS PName,"
        StrSql = StrSql & " address1 as Address,mobileno,d.deptname as Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name "
        StrSql = StrSql & " FROM registration  r,patientmaster p,consultantmaster c,departmentmaster d,UserMaster U"
        StrSql = StrSql & " WHERE r.patientid = p.PatientID And r.branchid = p.branchid "
        StrSql = StrSql & " And r.deptid=d.deptid and r.drinchargeid=c.consultantid"
        StrSql = StrSql & " And C.EmpUserId=U.EmpID "

        ' Keeps only consultants whose EmpUserId matches the EmpID of the user whose UserID is
        ' lUserId.
        StrSql = StrSql & " And U.UserID=" & lUserId

        ' When neither option is checked no Consultationdone filter is added, so pending and
        ' closed registrations both appear.
        If optPending.Checked = True Then
            StrSql = StrSql & " AND r.Consultationdone=0 "
        ElseIf OptClosed.Checked = True Then
            StrSql = StrSql & " AND r.Consultationdone=1 "
        End If
        ' Both date bounds are inclusive and are compared as text in the DateFormatMySqlSave
        ' format.
        StrSql = StrSql & " AND RegDate>='" & Format(dtpkFrom.Value, DateFormatMySqlSave) & "' "
        StrSql = StrSql & " AND RegDate<='" & Format(dtpkTo.Value, DateFormatMySqlSave) & "'"
        StrSql = StrSql & "  ORDER BY RegNo"
        dt = objFun.GetDataTable(StrSql)
        ' Turning off the new-row line before binding keeps the blank entry row out of the count
        ' shown next.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count
        ' Column 0 holds RegId; it stays hidden but the click handler still reads it.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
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

        ' The nine selected fields bind to columns 0 to 8, so this column lands at index 9, the
        ' index the click handler tests.
        Dim buttonColumn As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(buttonColumn)
        buttonColumn.HeaderText = "Consult Patient"
        buttonColumn.Text = "Consult Patient"
        buttonColumn.Name = "Consult Patient"
        buttonColumn.UseColumnTextForButtonValue = True

        ' Widths are percentages of the grid width; for a 1000-pixel grid column 1 gets 70 pixels
        ' and column 5, the address, 200.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 12 / 100

        Call CalListTotal()

    End Sub

    ''' <summary>
    ''' Fills one unbound row by converting the five arguments to strings, with the same styling as
    ''' the bound list but an Arial Narrow font.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)

        DataGridView1.ColumnCount = 4
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        Dim row As String() = {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}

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
    ''' <summary>
    ''' Accumulates Val of each row's column 3 into a local total; Val turns text not starting with
    ''' a number into 0, and On Error Resume Next makes a failing row access continue rather than
    ''' stop the form.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        Dim i As Integer
        Dim nAmt As Double
        nAmt = 0
        For i = 1 To DataGridView1.Rows.Count
            nAmt = nAmt + Val(DataGridView1.Rows(i).Cells(3).Value)

        Next i

    End Sub


    ''' <summary>
    ''' Closes the form when cmdClose is clicked.
    ''' </summary>
    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        ' RowIndex is -1 for the header, so header clicks are ignored.
        If e.ColumnIndex = 9 And e.RowIndex >= 0 Then
            Dim frmpatcon As OPDPatientConsultation = New OPDPatientConsultation()
            frmpatcon.lRegId = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmpatcon.ShowDialog()
            ' A form shown with ShowDialog is hidden, not disposed, on close, so it is disposed
            ' here.
            frmpatcon.Dispose()
        ElseIf e.ColumnIndex = 10 Then

        End If
    End Sub

    Private Sub frmDrPatients_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' For an 800-pixel main window with a 60-pixel header and 40-pixel Panel9 the form becomes
        ' 700 pixels tall.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        ' The grid takes the height left after both panels, the header label and a 20-pixel
        ' margin.
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim frm As New frmRegistration
        ' Opens the registration form modally in add mode with REGTag "N"; cmdRevisit uses "O"
        ' instead.
        frm.REGTag = "N"
        frm.frmMode = frmMode.AddRecord
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cmdRevisit_Click(sender As Object, e As EventArgs)
        Dim frm As New frmRegistration
        frm.REGTag = "O"
        ' Set before ShowDialog so the re-visit title shows when the dialog opens.
        frm.lblHdr.Text = "Patient Re-Visit Entry"
        frm.frmMode = frmMode.AddRecord
        frm.ShowDialog()
        frm.Dispose()
    End Sub
End Class
