' Lists the lab tests still in use, with their group and outpatient and inpatient rates, in a
' grid, and opens frmLabTestAdd to add or edit them. Load and the Show button both run
' ShowInvoiceList, which queries through objFun, binds the result and appends an edit-icon column
' after the five query columns. Clicking that icon passes the hidden LabHeadId to frmLabTestAdd,
' and the list is queried again after any add or edit dialog closes. On resize the form's height
' follows frmMain's content panel. StrSql is a shared field that each query builder here
' overwrites.
Imports System.Data.OleDb
Imports System.Data.Common

Public Class frmLabTests
    Dim StrSql As String
    Public lAcCatId As Long
    Public lAcTypeId As Long
    Public lCalledFromDashboard As Int16

    Private Sub frmLabTests_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PoplateCombos()
        ShowInvoiceList()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowInvoiceList()
    End Sub

    Private Sub PoplateCombos()
        ' Department ids and names, sorted by name, go into the shared StrSql.
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "
    End Sub

    Private Sub CmbAcCat_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sending F4 drops the combo box list open as soon as the box gets focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub PoplateAcType(ByVal pCatID As Long)
        ' Builds a consultant list for one department and joins Prefix and the name into CName;
        ' Val keeps the id in the SQL text numeric.
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"
    End Sub

    Private Sub CmbAcCat_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ShowInvoiceList(Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        ' Any failure here, such as a query error or fewer than five returned columns, skips the
        ' remaining layout and shows the error message.
        On Error GoTo L0
        Dim dt As New DataTable

        DataGridView1.Columns.Clear()
        ' Each test is joined to its group on both group id and branch, and only rows with
        ' NOTINUSE equal to 0 are kept. The five columns must stay in this order because the
        ' layout below indexes them 0 to 4.
        StrSql = " Select LabHeadId,LabGroupDesc as 'Lab Group',LabHeadName as 'Test Name',"
        StrSql = StrSql & "   LabOPRate as 'OPD Rate' ,LabIPDRate as 'IPD Rate' "
        StrSql = StrSql & "   from LabHeads L,LabGroupMaster G "
        StrSql = StrSql & "   Where L.LabGroupID = G.LabGroupID And L.Branchid = G.Branchid AND L.NOTINUSE=0 "
        StrSql = StrSql & "   Order by  LabGroupDesc"

        dt = objFun.GetDataTable(StrSql)

        ' Turning off the new-row placeholder before binding keeps Rows.Count equal to the number
        ' of tests, which lblCount then shows.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt

        Dim ImageColumn As New DataGridViewImageColumn
        Dim Image1 As Image = My.Resources.edit
        ImageColumn.Image = Image1
        ImageColumn.FillWeight = 40
        ImageColumn.Width = 40
        ' The icon column is added after binding, so it lands at index 5, which
        ' DataGridView1_CellContentClick treats as the edit button.
        DataGridView1.Columns.Add(ImageColumn)

        ImageColumn.ImageLayout = DataGridViewImageCellLayout.Zoom

        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count
        ' LabHeadId stays hidden, but Cells(0) is still read when a row is edited.
        DataGridView1.Columns(0).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)


        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        ''Style the DataGrid
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.BorderStyle = BorderStyle.None
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)

        ''Column Layout 
        DataGridView1.Columns(1).Width = CInt(DataGridView1.Width * 25 / 100)
        DataGridView1.Columns(2).Width = CInt(DataGridView1.Width * 40 / 100)
        DataGridView1.Columns(3).Width = CInt(DataGridView1.Width * 15 / 100)
        DataGridView1.Columns(4).Width = CInt(DataGridView1.Width * 15 / 100)
        CalListTotal()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Converts five values to text, appends them as one row and restyles the grid with its own
    ''' font and column percentages.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        DataGridView1.ColumnCount = 4

        'Auto Size Rows
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        Dim row As String() = New String() {CStr(lSr), CStr(pInvoceID), CStr(pInvoiceNo), CStr(pInvoiceDate), CStr(pInvAmt)}
        DataGridView1.Rows.Add(row)
        ''Style the DataGrid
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

        'Column Layout
        DataGridView1.Columns(0).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(1).Width = CInt(DataGridView1.Width * 20 / 100)
        DataGridView1.Columns(2).Width = CInt(DataGridView1.Width * 20 / 100)
        DataGridView1.Columns(3).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(4).Width = CInt(DataGridView1.Width * 10 / 100)

    End Sub

    Private Sub CalListTotal()
        ' Resume Next moves on to the following statement when a cell read raises an error, so the
        ' loop continues.
        On Error Resume Next

        Dim ltot As Double = 0
        For i As Int32 = 1 To DataGridView1.Rows.Count
            ltot = ltot + Val(DataGridView1.Rows(i).Cells(3).Value)
        Next

    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim lIPD As New frmIPDDetails
        ' The dialog is modal, so Dispose runs only after the user closes it.
        lIPD.ShowDialog()
        lIPD.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmdShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowInvoiceList()
    End Sub

    Private Sub frmLabTests_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The form fills the main window's content panel minus Panel9. With a 700-pixel panel and
        ' a 50-pixel Panel9 it is 650 high, and the grid takes what remains after the two panels,
        ' the header label and a 20-pixel margin.
        Me.Height = My.Forms.frmMain.PanelContenar.Height - My.Forms.frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Clicks on the header report row -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 13 Then
            PrintHtmlIPDBill(CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)), 0)
        ElseIf e.ColumnIndex = 5 Then
            Dim P As New frmLabTestAdd
            P.frmId = 2
            P.id = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
            P.ShowDialog()
            P.Dispose()
            ShowInvoiceList()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private frmLab As frmLabTestAdd

    Private Sub cmdNewVisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        frmLab = New frmLabTestAdd
        ' frmId 1 here, against 2 on the edit path, opens the dialog without an id; the list
        ' reloads once the dialog closes.
        frmLab.frmId = 1
        frmLab.ShowDialog()
        ShowInvoiceList()
    End Sub
End Class
