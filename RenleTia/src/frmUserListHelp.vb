''' <summary>
''' A popup list form. On load it fills a global array with report master IDs. When Id names a
''' report master, it runs that report's stored query limited to the current branch (Boid) and lists
''' the results in LV. Typing in the search box highlights the first matching item and stores its
''' index in lSelectedIndex, which the Return handlers use to check that item. Apply hands LV's
''' selection to GetListofSelectionFromListView and closes; Resize places the form beside frmMain's
''' panels.
''' </summary>
Public Class frmUserListHelp
    ''' <summary>
    ''' Set by the caller before the form loads; a value whose Val is 0 loads no query, so LV stays
    ''' empty.
    ''' </summary>
    Public Id As String
    Public lArrayIndex As Long
    ''' <summary>
    ''' Index of the item the search box highlighted, or -1 when the typed text matches no item;
    ''' both Return handlers read it.
    ''' </summary>
    Private lSelectedIndex As Integer
    Private i As Integer
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmUserListHelp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        PopulateList()
    End Sub

    Private Sub PopulateList()
        On Error GoTo L0
        Dim msql As String
        Dim dt As DataTable
        msql = "Select MasterID From ReportMaster  Order by MasterID"
        dt = objFun.GetDataTable(msql)
        If dt.Rows.Count > 0 Then
            ' The array is sized to exactly the row count; with no rows it is not resized.
            ReDim lMultiUserStr(dt.Rows.Count - 1)
            For i = 0 To dt.Rows.Count - 1
                lMultiUserStr(i) = dt.Rows(i)("MasterID")
            Next
        End If
        dt = Nothing
        If Val(Id) = 0 Then
            Exit Sub
        End If
        msql = "Select SqlQuery From ReportMaster Where MasterID=" & Val(Id) & "  Order by MasterID"
        dt = objFun.GetDataTable(msql)
        If dt.Rows.Count > 0 Then
            ' The test ignores case and matches "where" anywhere in the stored text. For example,
            ' "Select Name From Users" with Boid 5 becomes "Select Name From Users Where Branchid
            ' =5".
            If Val(InStrRev(dt.Rows(0)("SQLQuery"), "where", -1, CompareMethod.Text)) > 0 Then
                msql = dt.Rows(0)("SQLQuery") & " And Branchid =" & Boid
            Else
                msql = dt.Rows(0)("SQLQuery") & " Where Branchid =" & Boid
            End If

            FillListRecord(msql, LV)
        End If

        Exit Sub
L0:
        ' An error in either query ends the load with a message box, and LV keeps whatever was
        ' filled so far.
        MsgBox(Err.Description)
    End Sub

    Private Sub txtSearch_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        ' The bounds check skips the -1 left by a failed search.
        If e.KeyCode = Keys.Return AndAlso lSelectedIndex >= 0 AndAlso lSelectedIndex < LV.Items.Count Then
            LV.Items(lSelectedIndex).Checked = True
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        ' The arrow keys move focus to the list so the user can step through items with the
        ' keyboard.
        If e.KeyData = Keys.Down Then
            LV.Focus()
        End If
        If e.KeyData = Keys.Up Then
            LV.Focus()
        End If
    End Sub

    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        Dim str As String = txtSearch.Text.Trim
        Dim lastLength As Integer
        ' Clearing the box exits before the loop, so the last highlight stays on screen.
        If str = "" Or str = Nothing Then Exit Sub
        Dim index As Integer
        Dim found As Boolean
        lastLength = str.Length
        Dim itm As ListViewItem
        For index = 0 To LV.Items.Count - 1
            itm = LV.Items.Item(index)
            Try
                ' Only the first item starting with the typed text is highlighted. Shorter item
                ' texts make Substring throw, and the catch deselects them and clears their
                ' colours.
                If found = False And itm.Text.Substring(0, lastLength) = str Then
                    LV.Items.Item(index).Selected = True
                    LV.Items.Item(index).BackColor = Color.Black
                    LV.Items.Item(index).ForeColor = Color.White
                    lSelectedIndex = index
                    LV.Items.Item(index).EnsureVisible()
                    found = True
                Else
                    LV.Items.Item(index).Selected = False
                    LV.Items.Item(index).BackColor = Color.White
                    LV.Items.Item(index).ForeColor = Color.Black
                End If
            Catch ex As Exception
                LV.Items.Item(index).Selected = False
                LV.Items.Item(index).BackColor = Color.White
                LV.Items.Item(index).ForeColor = Color.Black
            End Try
        Next
        If Not found Then lSelectedIndex = -1
    End Sub

    Private Sub LV_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles LV.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Only an index above zero is used here, so 0 and -1 fall through to the list's own
            ' selection. After checking, the index is reset to 0, so a second Return uses the
            ' selection.
            If Val(lSelectedIndex) > 0 Then
                LV.Items(lSelectedIndex).Checked = True
                lSelectedIndex = 0
            ElseIf LV.SelectedItems.Count > 0 Then
                LV.SelectedItems(0).Checked = True
            End If
        End If
    End Sub

    Private Sub frmUserListHelp_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' For example, frmMain 1000 wide with Panel1 100 wide gives a form 300 wide whose left
        ' edge is at 100.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = (frmMain.Width - frmMain.Panel1.Width) / 3
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' LV leaves room for the button plus 10 pixels, and the button sits 5 pixels below LV.
        LV.Height = Me.Height - LV.Top - cmdApplyFilter.Height - 10
        cmdApplyFilter.Top = LV.Top + LV.Height + 5
        LV.Width = Me.Width - 20
        LV.Columns(0).Width = LV.Width * 95 / 100
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdApplyFilter_Click(sender As System.Object, e As System.EventArgs) Handles cmdApplyFilter.Click
        ' The selection is read before Close, while LV still holds its items.
        GetListofSelectionFromListView(LV)
        Me.Close()
    End Sub
End Class
