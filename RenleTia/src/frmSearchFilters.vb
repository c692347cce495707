' Builds a SQL filter from the rows of ReportMaster and hands it back through the shared fields
' lQryFilter and lQryFilterStr. Load clears both fields and fills the grid with one row per
' ReportMaster record. Double-clicking a row's DisplayName opens frmUserListHelp for that row's
' MasterID and writes the pick into the Search and SValues cells. Apply turns each picked row into
' an IN clause and closes the form. Closing any other way leaves both fields empty.
Imports MySql.Data.MySqlClient

Public Class frmSearchFilters
    Dim StrSql As String
    Public lPartyId As Long
    ''' <summary>
    ''' F7 closes without applying, so both filters keep the empty values Load gave them.
    ''' </summary>
    Private Sub frmSearchFilters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F7 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F10 Then
            MsgBox("Press F10")
        End If
    End Sub
    Private Sub frmSearchFilters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        ' Apply only appends to these fields, so they must be reset on each open.
        lQryFilter = ""
        lQryFilterStr = ""

        ' Cell indexes elsewhere depend on this column order: 0 MasterID, 1 DisplayName, 2 Search,
        ' 3 SValues, 4 IDFIELDNAME, 5 AliasName.
        StrSql = "Select MasterID,DisplayName,'' Search,'' as SValues,IDFIELDNAME,AliasName "
        StrSql = StrSql & "  From ReportMaster Order by MasterID   "
        tgIssue.Rows.Clear()
        objFun.FillGridView(StrSql, tgIssue, 0)
        SetColWidth()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub SetColWidth()
        ' Only DisplayName and Search show. At 353 wide they get about 212 and 124.
        ' A column narrower than its MinimumWidth throws, so the unseen columns are hidden instead.
        tgIssue.Columns(0).Visible = False
        tgIssue.Columns(1).Width = tgIssue.Width * 60 / 100
        tgIssue.Columns(2).Width = tgIssue.Width * 35 / 100

        tgIssue.Columns(3).Visible = False
        tgIssue.Columns(4).Visible = False
        tgIssue.Columns(5).Visible = False
        For i As Integer = 0 To tgIssue.Columns.Count - 1
            tgIssue.Columns(i).ReadOnly = True
        Next

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub frmSearchFilters_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With frmMain 1200 wide and Panel1 140, the form gets (1200 - 140) / 3 = 353 and sits
        ' just right of Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = (frmMain.Width - frmMain.Panel1.Width) / 3
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height

        ' The grid takes the height left above the button plus a 10 px margin, and the button goes
        ' 5 px below it.
        tgIssue.Height = Me.Height - tgIssue.Top - cmdApplyFilter.Height - 10
        tgIssue.Width = Me.Width - tgIssue.Left - 20
        cmdApplyFilter.Top = tgIssue.Top + tgIssue.Height + 5
    End Sub


    Private Sub cmdApplyFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyFilter.Click
        For i As Integer = 0 To tgIssue.Rows.Count - 1
            ' Len of an empty cell value is 0, so rows without a pick add nothing.
            If Len(tgIssue.Rows(i).Cells(2).Value) > 0 Then
                ' A row with alias p, id field PartyID and values 3,7 adds " And p.PartyID IN
                ' (3,7)"; the leading And lets it follow an existing condition.
                lQryFilter = lQryFilter & " And " & tgIssue.Rows(i).Cells(5).Value & "." & tgIssue.Rows(i).Cells(4).Value & " IN (" & tgIssue.Rows(i).Cells(3).Value & ")"
                lQryFilterStr = lQryFilterStr & "   " & tgIssue.Rows(i).Cells(2).Value
            End If
        Next i
        Me.Close()
    End Sub

    Private Sub tgIssue_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgIssue.CellContentClick

    End Sub

    Private Sub tgIssue_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgIssue.CellContentDoubleClick
        ' Header cells report row index -1.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 1 Then
            On Error GoTo L0
            ' Any text counts as a pick, so a double-click clears it. Apply
            ' then skips the row.
            If Len(tgIssue.Rows(e.RowIndex).Cells(2).Value) > 0 Then
                tgIssue.Rows(e.RowIndex).Cells(2).Value = ""
                tgIssue.Rows(e.RowIndex).Cells(3).Value = 0
            Else
                Dim obj As New frmUserListHelp
                obj.Id = Val(tgIssue.Rows(e.RowIndex).Cells(0).Value)
                obj.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here.
                obj.Dispose()
                ' The pick comes back through shared fields, and a trimmed text of one character
                ' or less is ignored.
                If Len(Trim(lUserSelectionText)) > 1 Then
                    tgIssue.Rows(e.RowIndex).Cells(2).Value = lUserSelectionText
                    tgIssue.Rows(e.RowIndex).Cells(3).Value = lUserSelectionID
                End If
            End If
            Exit Sub
L0:
            MsgBox(Err.Description)
        End If
    End Sub

    Private Sub tgIssue_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgIssue.CellEnter

    End Sub


    Private Sub tgIssue_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles tgIssue.CellMouseDoubleClick
    End Sub
End Class
