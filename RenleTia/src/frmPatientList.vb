''' <summary>
''' Searches patient records for the current branch by mobile number and name, and shows the results
''' in a grid with a "View Details" button column. Clicking that button opens frmPatientMaster for
''' the row's UHID. Other handlers open frmRegistration or frmPatientMaster modally, and the resize
''' handler sizes the form and grid from frmMain's height. StrSql is shared form state that each
''' search rebuilds from scratch. ShowInvoiceList needs its columns in query order, because the
''' widths, the total and the click handler all use fixed column indexes.
''' </summary>
Public Class frmPatientList
    Dim StrSql As String
    Public lAcCatId As Long, lAcTypeId As Long

    Private Sub frmPatientList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Val keeps only the leading numeric part of the text, so "98x" becomes 98 and "abc"
        ' becomes 0.
        Call ShowInvoiceList(Val(txtMobile.Text), txtName.Text)
    End Sub

    Private Sub ShowInvoiceList(ByVal pMobileNo As Long, ByVal pName As String)
        ' Any failure leaves the sub with an error message, with the grid only partly built.
        On Error GoTo L0
        Dim dt As New DataTable()
        Dim objBtnCol As DataGridViewButtonColumn
        ' The button column is added by hand on every search, so clearing first keeps one from
        ' piling up after each click.
        DataGridView1.Columns.Clear()

        StrSql = "SELECT  PatientID as UHID,CONCAT(prefix ,' ',Patientname) AS Name,"
        StrSql = StrSql & " CONCAT(  GPREGIX,'-', GARDIANNAME) AS GName,concat(cityname,'-', address1) as Address, SEX as Gender,mobileno as Contact_No, " & _
     " CONCAT_WS( '-', AGEYRS, PATIENTAGEMONTHS, PATIENTAGEDAYS) AS PAge  " & _
      ""
        StrSql = StrSql & " FROM patientmaster  " & _
        " WHERE  Branchid=" & Boid & ""
        ' The filters are read from the text boxes. A mobile entry of "0987" gives Val 987, so any
        ' number containing 987 matches, and a value of 0 adds no filter.
        If Val(txtMobile.Text) > 0 Then
            StrSql = StrSql & " AND mobileno like '%" & Val(txtMobile.Text) & "%'"
        End If
        ' Len is taken on the untrimmed text, so a name of only spaces still adds the filter,
        ' which becomes like '%%'.
        If Trim$(Len(txtName.Text)) > 0 Then
            ' Backslashes are doubled and single quotes are doubled, so a name like O'Neil stays
            ' inside the SQL string literal.
            StrSql = StrSql & " AND Patientname like '%" & Replace(Replace(Trim(txtName.Text), "\", "\\"), "'", "''") & "%'"
        End If

        StrSql = StrSql & " " & " ORDER BY Patientname"

        dt = objFun.GetDataTable(StrSql)
        ' This is turned off before binding so that Rows.Count on the next lines counts data rows
        ' only, without the blank new-row.
        DataGridView1.AllowUserToAddRows = False

        DataGridView1.DataSource = dt
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count


        objFun.SetGridFormatting(DataGridView1, 0, 0)
        objBtnCol = New DataGridViewButtonColumn()
        ' The query yields seven columns (indexes 0–6), so this button column lands at index 7,
        ' which the cell-click handler checks for.
        DataGridView1.Columns.Add(objBtnCol)
        objBtnCol.HeaderText = "View Details"
        objBtnCol.Text = "View Details"
        objBtnCol.Name = "View Details"
        objBtnCol.UseColumnTextForButtonValue = True
        ' Widths are percentages of the grid width. For a 1000-pixel grid, UHID gets 70 and Name
        ' gets 200, and the eight columns take 92% in total.
        DataGridView1.Columns(0).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100

        Call CalListTotal()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    'Add Item in View Item to User Control
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        ' Builds one row of five values from the arguments, each converted to a string, and then
        ' restyles the whole grid.
        DataGridView1.ColumnCount = 4

        ' Flag a Resize operation so that all rows adjust to changes in the width of the columns.
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        ' Turn on word wrapping for all row in the DataGridView.
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Increase cell padding - const AutoSizeRowsMode permits extra space at the 
        ' bottom of each row for resizing each row.
        Dim lCellPadding As Padding = New Padding(4, 4, 2, 4)
        ' Padding on RowTemplate applies only to rows created after this line.
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = lCellPadding
        objFun.SetGridRowHeight(DataGridView1)
        ' Add text and resize rows to accomodate.
        Dim row As String() = New String() {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}
        DataGridView1.Rows.Add(row)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Set the selection mode to full row selection. 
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
        ' With Resume Next, a failing cell read is passed over and the loop goes on.
        On Error Resume Next
        Dim pTotal As Double = 0

        For lRowCtr As Integer = 1 To DataGridView1.Rows.Count
            pTotal = pTotal + Val(DataGridView1.Rows(lRowCtr).Cells(3).Value)

        Next lRowCtr
    End Sub

    ''' <summary>
    ''' Bound to cmdClose.Click, so this closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header cells report RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 9 Then Exit Sub
        If e.ColumnIndex = 7 Then
            Dim frmO As New frmPatientMaster
            ' Cell 0 holds the UHID. This path sets ID and frmId 2, while Button1_Click_1 uses
            ' frmId 1 without an ID.
            frmO.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value())
            frmO.frmId = 2
            frmO.ShowDialog()
            ' Forms shown with ShowDialog are not disposed when closed, so they are disposed here.
            frmO.Dispose()
        End If
    End Sub

    Private Sub frmPatientList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' For example, with frmMain at 800, a header of 100 and Panel9 at 50, the form is 650
        ' high. Setting Height here raises Resize again, which stops once the value no longer
        ' changes.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        ' The grid gets whatever height is left after the two panels, the header label and a
        ' 20-pixel margin.
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmA As New frmRegistration
        frmA.REGTag = "N"
        frmA.frmMode = 1
        frmA.ShowDialog()
        frmA.Dispose()
    End Sub

    Private Sub cmdRevisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmA As New frmRegistration
        ' The revisit variant passes "O" instead of "N" and retitles the registration form before
        ' showing it.
        frmA.REGTag = "O"
        frmA.lblHdr.Text = "Patient Re-Visit Entry"
        frmA.frmMode = 1
        frmA.ShowDialog()
        frmA.Dispose()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmA As New frmPatientMaster
        frmA.frmId = 1
        frmA.ShowDialog()
        frmA.Dispose()
    End Sub
End Class
