' Lists advance inpatient registrations that do not yet have an IPD id, and lets the user open IPD
' details or start a new advance registration. Load, the Show button and every grid click call
' ShowInvoiceList, which rebuilds the grid from one SQL query each time. The query's column order
' fixes the grid indexes that the click handler and the width settings rely on: 0 is the hidden
' ADVREGID, 1 to 8 are display fields, and 9 is the added "IPD Details" button column. Resizing
' keeps the grid sized to the host window in frmMain.
Imports MySql.Data.MySqlClient
Public Class frmIPDAdvRegList

    ''' <summary>
    ''' Holds the query text that ShowInvoiceList builds; it is rebuilt in full on each call.
    ''' </summary>
    Dim StrSql As String

    Public lAcCatId As Long
    Public lAcTypeId As Long

    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs)
        ShowInvoiceList()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to a fresh query result and restyles it. Calling it repeatedly is expected,
    ''' so every step starts from a cleared column set.
    ''' </summary>
    Private Sub ShowInvoiceList(Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        Dim dtDetail As New DataTable
        Dim Btn As DataGridViewButtonColumn

        ' Clearing first removes the button column added by the previous call; without it, each
        ' refresh would append another "IPD Details" column and shift index 9.
        DataGridView1.Columns.Clear()


        ' Dates are formatted as dd-mm-yyyy text in SQL, so the grid shows them as strings rather
        ' than DateTime values.
        StrSql = " SELECT IH.ADVREGID,IH.ADVREGNO, DATE_FORMAT(IH.ADVREGDATE,'%d-%m-%Y') as Reg_Date, CONCAT_WS( ' ',P.`AGEYRS`,   p.prefix  ,Patientname) AS PName,DATE_FORMAT(IH.BOOKDATE,'%d-%m-%Y') as Delivery_Date, "
        StrSql += " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS Guardian, mobileno as ContactNo,D.deptname AS Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name"
        StrSql += " FROM  ipdadvreg IH,PatientMaster P,departmentmaster D,"
        StrSql += " consultantmaster C "
        ' Every join matches on branchid as well as the key, so a patient, department or
        ' consultant row from another branch never pairs with a registration.
        StrSql += " WHERE IH.Patientid=P.`PatientID` AND IH.branchid=P.Branchid"
        StrSql += " AND IH.deptid=D.deptid AND IH.branchid=D.branchid"
        StrSql += " AND IH.`CONSULTANTID`=C.`CONSULTANTID` AND IH.Branchid=C.Branchid"
        ' Keeps only registrations whose IPDID is null or 0, so a row drops off the list once it
        ' carries an IPD id.
        StrSql += " and (IPDID is null or IPDID=0)"
        StrSql += "  ORDER BY IH.ADVREGNO"

        dtDetail = objFun.GetDataTable(StrSql)

        ' Turned off before binding so Rows.Count below counts only data rows and not the blank
        ' new-row placeholder.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dtDetail


        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count

        ' Column 0 is ADVREGID, kept hidden because the click handler reads it from cell 0.
        DataGridView1.Columns.Item(0).Visible = False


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

        ' Added after binding, so it lands at index 9, after the nine query columns.
        Btn = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(Btn)
        Btn.HeaderText = "IPD Details"
        Btn.Text = "IPD Details"
        Btn.Name = "IPD Details"
        Btn.UseColumnTextForButtonValue = True

        ' Widths are percentages of the grid's current width. For example, a 1000 px grid gives
        ' column 1 70 px and column 4 150 px. Columns 8 and 9 keep their default widths.
        DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns.Item(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns.Item(6).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns.Item(7).Width = DataGridView1.Width * 8 / 100

        CalListTotal()

    End Sub

    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, _
                        ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        Dim MyArr(4) As String

        DataGridView1.ColumnCount = 4

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        MyArr(0) = CStr(lSr)
        MyArr(1) = pInvoceID
        MyArr(2) = pInvoiceNo
        MyArr(3) = pInvoiceDate
        MyArr(4) = pInvAmt
        DataGridView1.Rows.Add(MyArr)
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


        DataGridView1.Columns.Item(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 10 / 100

    End Sub

    Private Sub CalListTotal()
        On Error Resume Next
        Dim I As Integer
        Dim Amt As Double = 0

        For I = 1 To DataGridView1.Rows.Count
            Amt = Amt + Val(DataGridView1.Rows(I).Cells(3).Value)
        Next
    End Sub

    Private Sub cmdSendAlert_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Dim iForm As New frmIPDDetails
        iForm.ShowDialog()
        iForm.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub cmdShow_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        ShowInvoiceList()
    End Sub

    ''' <summary>
    ''' The form's height is tied to frmMain minus its header and Panel9, and the grid fills what is
    ''' left after the panels and header label, with a 20 px margin.
    ''' </summary>
    Private Sub frmIPDAdvRegList_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20
    End Sub

    ''' <summary>
    ''' Any error in the handler is skipped by On Error Resume Next, so the refresh at the end still
    ''' runs.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        On Error Resume Next

        ' Index 9 is the "IPD Details" button column added in ShowInvoiceList. A click on index 8
        ' (Dr_Name) falls through to the refresh only.
        If e.ColumnIndex = 8 Then
        ElseIf e.ColumnIndex = 9 Then
            Dim iForm As New frmIPDDetails
            ' Passes the hidden ADVREGID from cell 0 as the form's lIPDID.
            iForm.lIPDID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            iForm.ShowDialog()
            iForm.Dispose()
        End If

        ' Runs after any cell click, so changes made in the dialog show up, and rows that now have
        ' an IPDID disappear.
        ShowInvoiceList()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNewVisit_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewVisit.Click
        ' Opens the registration form modally in add mode and disposes of it once it closes.
        Dim iFrm As New frmIPDAdvanceReg
        iFrm.frmMode = frmMode.AddRecord
        iFrm.ShowDialog()
        iFrm.Dispose()
    End Sub

    Private Sub frmIPDAdvRegList_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Fills the grid when the form first opens, using the same query as the Show button.
        ShowInvoiceList()
    End Sub
End Class
