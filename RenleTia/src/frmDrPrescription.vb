' A Windows Forms screen that builds a list of prescribed items for a patient and saves each list
' line as a row in patientprescription. Typing in txtName queries ItemsMaster for the current
' branch and shows the matches in DataGridView2. Picking a match stores its item id in lAcHeadId
' and copies its text back to txtName. cmdAddToGrid then appends the pick, with days, period and
' remarks, to DataGridView1. cmdOK inserts every DataGridView1 row using the public patient,
' transaction, OPD/IPD and doctor fields, which are read here but never assigned, so they must
' hold values before OK is pressed.
Imports MySql.Data.MySqlClient
Public Class frmDrPrescription
    ''' <summary>
    ''' These values are copied unchanged into every inserted prescription row.
    ''' </summary>
    Public lPatientID As Long, lTrnID As Long
    Public lDrID As Long
    Public lOPDIPDTag As Integer
    ''' <summary>
    ''' Load turns any value other than 2 into 1, and nothing else in this form reads it.
    ''' </summary>
    Public MODE As Integer
    ''' <summary>
    ''' Line number for the row being added, one more than the rows already in DataGridView1.
    ''' </summary>
    Dim lSrNo As Integer
    ''' <summary>
    ''' Item id of the current pick from DataGridView2. 0 means nothing is picked, and cmdAddToGrid
    ''' refuses to add.
    ''' </summary>
    Dim lAcHeadId As Long


    Private Sub frmDrPrescription_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If MODE = 2 Then

            Exit Sub
        Else

            MODE = 1
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub



    Private Sub frmDrPrescription_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The form fills the area right of the menu panel and between the top and bottom panels of
        ' frmMain.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        Panel1.Width = Me.Width
        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width - 20
        ' Leaves room for the header label, Panel3 and a fixed 70-pixel margin.
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - 70
        Panel3.Width = Panel3.Width
        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 70


    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown

        ' Enter acts like Tab, so it moves to the next cell instead of the next row.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Reopens the shared connection adocn if it is closed, then returns a table of ItemID and a
    ''' display text for the branch's items whose text contains txtName.
    ''' </summary>
    Private Function PopulateDataGridView() As DataTable
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        Dim strSql As String
        strSql = " Select ItemID,Item From ("
        ' A null salt name becomes an empty string so the CONCAT does not yield null. For example,
        ' item "ABC" with no salt shows as "ABC-".
        strSql = strSql & " SELECT itemid, CONCAT(ItemName,'-', IF(ISNULL(ITEMSALTNAME),'',ITEMSALTNAME)) AS Item"
        strSql = strSql & " FROM ItemsMaster    "
        strSql = strSql & " WHERE   BRANCHID = " & Boid & " ) as  I Where I.Item LIKE @pItem  OR ''"

        Using myCommand As New MySqlCommand(strSql, adocn)
            ' Wildcards on both sides match the typed text anywhere in the combined name-salt
            ' text.
            myCommand.Parameters.AddWithValue("@pItem", "%" & txtName.Text.Trim & "%")
            Using da As New MySqlDataAdapter(myCommand)
                Dim Tb As New DataTable
                da.Fill(Tb)
                Return Tb
            End Using
        End Using
    End Function
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next
        ' Up and Down hand focus to the suggestion grid so the arrows move through the matches.
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
            DataGridView2.Focus()

        ElseIf e.KeyCode = Keys.Enter Then

        End If
    End Sub
    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        On Error Resume Next
        ' A typed character means the name no longer matches the item picked from the list.
        lAcHeadId = 0
    End Sub
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        ' Below two characters no query runs, and the grid keeps whatever it last showed.
        If Len(txtName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True

        DataGridView2.RowTemplate.Height = 45


        DataGridView2.AllowUserToAddRows = False
        ' The query runs again on every key release, so the list follows each change to the text.
        DataGridView2.DataSource = PopulateDataGridView()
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
        ' Column 0 is ItemID and column 1 the item text, split 30/70 of the grid width.
        DataGridView2.Columns(0).Width = DataGridView2.Width * 30 / 100
        DataGridView2.Columns(1).Width = DataGridView2.Width * 70 / 100

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' Cell 0 of the selected row is ItemID. Val yields 0 for a non-numeric value, which
            ' leaves the pick unset.
            lAcHeadId = Val(DataGridView2.SelectedCells.Item(0).Value)
            DataGridView2.Visible = False
            txtName.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)


            txtDays.Focus()
        End If

    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        ' The list closes on any content click, even a click that fails the check below.
        DataGridView2.Visible = False
        If (e.ColumnIndex = 0 Or e.ColumnIndex = 1) AndAlso e.RowIndex >= 0 Then
            lAcHeadId = Val(DataGridView2.Rows(e.RowIndex).Cells.Item(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)


            txtDays.Focus()
        End If

    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 6 is the delete-image column appended by FillGridItems. After a Yes, the first
        ' selected row is removed.
        If e.ColumnIndex = 6 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets up the columns and styles again on every call, then appends one row, so the grid layout
    ''' does not depend on earlier calls.
    ''' </summary>
    Private Sub FillGridItems(ByVal pMedicineName As String, ByVal pNoofDays As String, ByVal pPriodicity As String, ByVal pNarration As String, ByVal pItemId As String)
        On Error Resume Next
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).Name = "Prescription"
        DataGridView1.Columns(1).Name = "Days"
        DataGridView1.Columns(2).Name = "Priodicity"
        DataGridView1.Columns(3).Name = "Remarks"
        DataGridView1.Columns(4).Name = "ItemID"
        DataGridView1.Columns(5).Name = "LineNo"
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowTemplate.Height = 45

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' With 2 rows already present, this gives 3.
        lSrNo = DataGridView1.Rows.Count + 1
        ' The narration appears twice, which puts pItemId in cell 5 and lSrNo after it. cmdOK
        ' reads the item id from cell 5, days from cell 1, period from cell 2 and remarks from
        ' cell 3, so this order decides what gets saved.
        DataGridView1.Rows.Add(New String() {pMedicineName, pNoofDays, pPriodicity, pNarration, pNarration, pItemId, lSrNo})
        Dim myi As New DataGridViewImageColumn
        Dim im As Image
        ' The image is copied into a new Bitmap so the Using block can release the file that
        ' Image.FromFile holds open.
        Using lTmpImage As Image = Image.FromFile(lImgFolderPath & "del.png")
            im = New Bitmap(lTmpImage)
        End Using
        myi.Image = im
        ' Appended after the six text columns, at the index the delete click handler checks.
        DataGridView1.Columns.Add(myi)
        myi.HeaderText = "Image"
        myi.Name = "img"

        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False

        ' Visible text columns take 40, 10, 10 and 30 percent of the grid width.
        DataGridView1.Columns(0).Width = DataGridView1.Width * 40 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 30 / 100
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowTemplate.Height = 45

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True


        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Dim lPadding As Padding
        lPadding.Bottom = 4
        lPadding.Right = 2
        lPadding.Top = 4
        lPadding.Left = 4


        DataGridView1.RowTemplate.DefaultCellStyle.Padding = lPadding




        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False

        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.RowTemplate.Height = 45
        ' Cells can be changed only by code, so list lines cannot be edited in place and must be
        ' deleted and added again.
        DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub


    Private Sub cmbDrCr_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriod.GotFocus
        ' F4 opens the period drop-down as soon as the combo gets focus.
        SendKeys.Send("{F4}")
    End Sub


    Private Sub cmdAddToGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToGrid.Click
        ' A row needs more than 0 days, a name longer than two characters and a picked item. For
        ' example, "ab" is rejected before the pick is checked.
        If Val(txtDays.Text) <= 0 Then
            Exit Sub
        End If
        If Len(txtName.Text) <= 2 Then
            Exit Sub
        End If
        ' lAcHeadId holds the item picked from the suggestion grid. A name typed without a pick
        ' is not added.
        If lAcHeadId = 0 Then
            Exit Sub
        End If
        FillGridItems(txtName.Text, Val(txtDays.Text), cmbPeriod.Text, Trim(txtNarration.Text), lAcHeadId)
        ' Everything is cleared after adding, so the next line needs a fresh pick.
        lAcHeadId = 0
        txtName.Text = ""
        txtDays.Text = ""
        txtNarration.Text = ""

        txtName.Focus()
    End Sub
    ''' <summary>
    ''' Runs one INSERT per DataGridView1 row through objFun.SaveStrSqlFun, then closes the form.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ValidData() = False Then Exit Sub


        Dim lLineNo, cnt As Integer
        Dim strSql As String

        For cnt = 0 To DataGridView1.RowCount - 1
            strSql = " INSERT INTO  patientprescription ( TransID,  PatientId,  OPIPTag,"
            strSql = strSql & " ItemID, NoofDays, Pridiocity,"
            strSql = strSql & " DrRemarks, Branchid, userid,"
            strSql = strSql & " edate,PDate,PTime,ConsultantID "
            strSql = strSql & " ) "
            strSql = strSql & " VALUES "
            strSql = strSql & " ("
            strSql = strSql & " " & lTrnID & "," & lPatientID & "," & lOPDIPDTag & ","
            ' Numeric cells go through Val, so blank or non-numeric values are saved as 0. Text
            ' cells are escaped with MySqlHelper.EscapeString.
            strSql = strSql & " " & Val(DataGridView1.Rows(cnt).Cells(5).Value) & "," & Val(DataGridView1.Rows(cnt).Cells(1).Value) & ",'" & MySqlHelper.EscapeString(Trim(DataGridView1.Rows(cnt).Cells(2).Value)) & "',"
            strSql = strSql & " '" & MySqlHelper.EscapeString(Trim(DataGridView1.Rows(cnt).Cells(3).Value)) & "'," & Boid & ", " & lUserId & ","
            ' edate is today's date, PDate comes from dtpkStartDate and PTime is the hour and
            ' minute of dtpkRegTime.
            strSql = strSql & " '" & Format(Now.Date, DateFormatMySqlSave) & "', '" & Format(dtpkStartDate.Value, DateFormatMySqlSave) & "','" & Format(dtpkRegTime.Value, "HH:mm") & "'," & lDrID & " ) "


            objFun.SaveStrSqlFun(strSql)
        Next

        Me.Close()

    End Sub


    ''' <summary>
    ''' Only checks that the list has at least one row. If it is empty, shows the message and
    ''' returns False so cmdOK saves nothing.
    ''' </summary>
    Private Function ValidData() As Boolean

        Dim bData As Boolean
        Dim sMsg As String
        bData = True
        sMsg = "Following Actions are required " & vbCrLf


        If DataGridView1.RowCount = 0 Then
            bData = False
            sMsg = sMsg & "Voucher Entry not found" & vbCrLf
            MsgBox(sMsg)


        End If

        Return bData

    End Function

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub
End Class
