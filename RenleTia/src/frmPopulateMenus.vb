' Lets a user view, edit, add and save menu activity rows of the Useractivitiesmaster table for
' one department in the tgIssue grid. The department combo is filled on load, and cmdSave reloads
' the grid for the chosen department. FillGridItems both builds the grid's seven columns and
' appends one row per call, so every row, loaded or added, goes through it. Clicking PictureBox1
' writes each grid row back with UpdateMenuData, then reloads the combo and grid only if
' blnSaveFailed stayed False. SQL text is built by concatenation, with string values passed
' through SqlText first.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports ZenleRio
Public Class frmPopulateMenus

    Dim StrSql As String
    ''' <summary>
    ''' Set by UpdateMenuData when any statement fails, and read by PictureBox1_Click to skip the
    ''' reload.
    ''' </summary>
    Dim blnSaveFailed As Boolean
    ''' <summary>
    ''' Grid column indexes in the order FillGridItems adds values; UpdateMenuData reads the same
    ''' positions by literal index 0 to 6.
    ''' </summary>
    Private Const Col_ActivityID = 0
    Private Const Col_Department = 1
    Private Const Col_ActivityName = 2
    Private Const Col_FormName = 3
    Private Const Col_IsSubMenu = 4
    Private Const Col_TCode = 5
    Private Const Col_TCodeSrNo = 6
    Private Sub frmPopulateMenus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Image = My.Resources.save
        btnClose.BackgroundImage = My.Resources.ICON_CERRARF
        PopulateCombo()
    End Sub
    Private Sub PopulateCombo()
        ' The constant 0 as UserID gives every item the same value member, so only the department
        ' text is used later.
        StrSql = "Select distinct 0 as  UserID  ,Department from Useractivitiesmaster  Order by Department"
        objFun.FillCombo(StrSql, cmbMainDept, "Department", "UserID")
    End Sub
    Private Function SqlText(ByVal pValue As Object) As String
        ' Doubles backslashes before quotes, so the added quote characters are not doubled again;
        ' for example O'Ne\x becomes O''Ne\\x.
        Return Replace(Replace(Convert.ToString(pValue), "\", "\\"), "'", "''")
    End Function
    ''' <summary>
    ''' Loads the rows for the department typed or picked in cmbMainDept. Any error jumps to L0,
    ''' which reports it. With zero rows, FillGridItems never runs, so the grid has no
    ''' columns and the sub exits early with an empty grid.
    ''' </summary>
    Private Sub POpulateMenusGrid()
        On Error GoTo L0
        ' Under Mono, clearing the columns while a cell is current raises an index error.
        tgIssue.CurrentCell = Nothing
        tgIssue.Columns.Clear()
        StrSql = "Select ActivityId,Department,ActivityName,ifnull(frmName,'-') as FName,ifnull(IsSubMenu,0) as SubMenu,TCode,ifnull(TCODEorder,0) as MOrder"
        StrSql = StrSql & "  From Useractivitiesmaster Where Department='" & SqlText(Trim(cmbMainDept.Text)) & "' "
        ' Checked shows only rows with IsSubMenu=2; unchecked shows rows with 0, 1 or null, since
        ' ifnull maps null to 0.
        If chkSubMenu.Checked Then
            StrSql = StrSql & "  And IsSubMenu=2 "
        Else
            StrSql = StrSql & "  And (IsSubMenu=0 or IsSubMenu=1 or ifnull(IsSubMenu,0)=0) "
        End If
        StrSql = StrSql & "  Order by TCODEorder "

        Dim dt As DataTable = objFun.GetDataTable(StrSql)
        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                FillGridItems(objFun.CheckNullSetValue(dt.Rows(I)("ActivityID"), "N"), objFun.CheckNullSetValue(dt.Rows(I)("Department"), "S"), objFun.CheckNullSetValue(dt.Rows(I)("ActivityName"), "S"), objFun.CheckNullSetValue(dt.Rows(I)("FName"), "S"), objFun.CheckNullSetValue(dt.Rows(I)("SubMenu"), "N"), objFun.CheckNullSetValue(dt.Rows(I)("TCode"), "N"), objFun.CheckNullSetValue(dt.Rows(I)("MOrder"), "N"))
            Next
        End If
        If tgIssue.Columns.Count = 0 Then Exit Sub
        tgIssue.Columns(0).Visible = False
        ' For a grid 1000 wide this gives 220 for each of the three text columns and 100 for each
        ' of the three numeric ones, 960 in all.
        tgIssue.Columns(1).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(2).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(3).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(4).Width = tgIssue.Width * 10 / 100
        tgIssue.Columns(5).Width = tgIssue.Width * 10 / 100
        tgIssue.Columns(6).Width = tgIssue.Width * 10 / 100
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub
    Private Sub frmPopulateMenus_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fits the form between frmMain's header and Panel9, then sizes Panel3 and the grid to
        ' fill it with fixed margins of 50, 20 and 10.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel3.Height = Me.Height - Panel1.Height - 50
        Panel3.Width = Me.Width - Panel3.Left
        tgIssue.Width = Panel3.Width - tgIssue.Left - 20
        tgIssue.Height = Panel3.Height - tgIssue.Top - 10
    End Sub
    Private Sub UpdateMenuData()
        On Error GoTo L0
        blnSaveFailed = False
        ' Each row is either updated by its hidden ActivityID or, when that is 0 or blank (Val
        ' gives 0), inserted under a new ID.
        If tgIssue.Rows.Count > 0 Then
            Dim ActivityId As Long
            For x As Integer = 0 To tgIssue.Rows.Count - 1
                If Val(tgIssue.Rows(x).Cells(Col_ActivityID).Value) > 0 Then
                    'Update
                    StrSql = "Update Useractivitiesmaster set ActivityName='" & SqlText(tgIssue.Rows(x).Cells(2).Value) & "', Department='" & SqlText(tgIssue.Rows(x).Cells(1).Value) & "', frmName='" & SqlText(tgIssue.Rows(x).Cells(3).Value) & "',IsSubMenu=" & Convert.ToInt32(tgIssue.Rows(x).Cells(4).Value) & ",tcode='" & SqlText(tgIssue.Rows(x).Cells(5).Value) & "' ,TCODEorder=" & Val(tgIssue.Rows(x).Cells(6).Value) & "   Where ActivityId=" & Val(tgIssue.Rows(x).Cells(0).Value)
                    objFun.SaveStrSqlFun(StrSql)
                Else
                    ' The new ID is fetched for every inserted row just before its insert, so rows
                    ' added in one pass get separate IDs.
                    ActivityId = objFun.GetNextIdbyTable("ActivityId", "Useractivitiesmaster", "")
                    StrSql = "Insert into Useractivitiesmaster (ActivityId,ActivityName,"
                    StrSql = StrSql & " Department,frmName,"
                    StrSql = StrSql & " IsSubMenu,tcode,TCODEorder) "
                    StrSql = StrSql & " Values(" & ActivityId & ",'" & SqlText(tgIssue.Rows(x).Cells(2).Value) & "', '" & SqlText(tgIssue.Rows(x).Cells(1).Value) & "', "
                    StrSql = StrSql & " '" & SqlText(tgIssue.Rows(x).Cells(3).Value) & "'," & Convert.ToInt32(tgIssue.Rows(x).Cells(4).Value) & ","
                    StrSql = StrSql & " '" & SqlText(tgIssue.Rows(x).Cells(5).Value) & "' ," & Val(tgIssue.Rows(x).Cells(6).Value) & " "
                    StrSql = StrSql & " )"
                    objFun.SaveStrSqlFun(StrSql)
                    ' Writing the new ID back into the hidden cell makes a later save of this row
                    ' an update instead of a second insert.
                    tgIssue.Rows(x).Cells(Col_ActivityID).Value = CStr(ActivityId)
                End If
            Next
        End If
        Exit Sub
' An error stops the loop here, so rows before the failing one stay saved and later rows are not
' sent.
L0:
        blnSaveFailed = True
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub tgIssue_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgIssue.CellEnter
        ' EditMode is EditProgrammatically, so cells only become editable because entering one
        ' starts editing with its text selected.
        tgIssue.BeginEdit(True)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Saving comes first; on failure the grid is left as is, so the user's unsaved edits are
        ' not replaced by a reload.
        UpdateMenuData()
        If blnSaveFailed Then Exit Sub
        ' The combo is refilled so a department created by a saved row appears in it.
        PopulateCombo()
        POpulateMenusGrid()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Reloads the grid from the database; any unsaved grid edits are lost, because
        ' POpulateMenusGrid clears the columns and with them the rows.
        POpulateMenusGrid()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub tgIssue_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgIssue.CellContentClick

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        ' Len is taken before Trim, so text of only spaces passes this check and is added as an
        ' empty value.
        If Len(txtDept.Text) > 0 And Len(txtActivityName.Text) > 0 Then
            ' A new row gets ActivityID 0 so the next save inserts it; TCode and order start at 0,
            ' and nothing reaches the database until PictureBox1 is clicked.
            FillGridItems(0, Trim(txtDept.Text), Trim(txtActivityName.Text), Trim(txtFormName.Text), IIf(chkIsSubMenu.Checked = True, 1, 0), 0, 0)
        End If
    End Sub
    Private Sub FillGridItems(ByVal pActityId As Integer, ByVal pDeptName As String, ByVal pActivity As String, ByVal pFormName As String, ByVal pSubMenu As Integer, ByVal pTCode As Long, ByVal pTCodeSr As Integer)
        ' Setting the count to 7 creates the columns on the first call and changes nothing on
        ' later ones; all the styling below is also reapplied on every call.
        tgIssue.ColumnCount = 7

        tgIssue.Columns(Col_ActivityID).HeaderText = "ActivityID"
        tgIssue.Columns(Col_Department).HeaderText = "Department"
        tgIssue.Columns(Col_ActivityName).HeaderText = "Activity"
        tgIssue.Columns(Col_FormName).HeaderText = "Form Name"
        tgIssue.Columns(Col_IsSubMenu).HeaderText = "Is Submenu"
        tgIssue.Columns(Col_TCode).HeaderText = "TCode"
        tgIssue.Columns(Col_TCodeSrNo).HeaderText = "T Order"

        ' The numeric arguments are turned into strings here, which is why UpdateMenuData reads
        ' them back with Val and Convert.ToInt32.
        Dim str() As String = New String() {pActityId, pDeptName, pActivity, pFormName, pSubMenu, pTCode, pTCodeSr}
        tgIssue.Rows.Add(str)
        tgIssue.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        tgIssue.RowTemplate.DefaultCellStyle.Padding = New Padding(2, 2, 2, 2)
        tgIssue.CellBorderStyle = DataGridViewCellBorderStyle.None
        tgIssue.BackgroundColor = Color.WhiteSmoke
        tgIssue.DefaultCellStyle.SelectionBackColor = Color.Orange
        tgIssue.DefaultCellStyle.SelectionForeColor = Color.White
        tgIssue.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        tgIssue.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        tgIssue.AllowUserToResizeColumns = False
        tgIssue.RowsDefaultCellStyle.BackColor = Color.White
        tgIssue.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        tgIssue.RowTemplate.Height = 45
        tgIssue.EditMode = DataGridViewEditMode.EditProgrammatically
        tgIssue.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        tgIssue.AllowUserToAddRows = False

        tgIssue.EnableHeadersVisualStyles = False
        tgIssue.RowHeadersVisible = False
        tgIssue.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        tgIssue.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        tgIssue.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgIssue.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgIssue.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        tgIssue.Columns(Col_ActivityID).Visible = False
        tgIssue.Columns(Col_Department).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(Col_ActivityName).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(Col_FormName).Width = tgIssue.Width * 22 / 100
        tgIssue.Columns(Col_IsSubMenu).Width = tgIssue.Width * 10 / 100
        tgIssue.Columns(Col_TCode).Width = tgIssue.Width * 10 / 100
        tgIssue.Columns(Col_TCodeSrNo).Width = tgIssue.Width * 10 / 100
    End Sub

End Class
