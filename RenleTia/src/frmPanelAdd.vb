Imports MySql.Data.MySqlClient

''' <summary>
''' Adds (frmId 1) or edits (frmId 2, ID = PanelId) one panel of the branch in PanelMaster; a
''' panel marked Not In Use drops out of the admission and registration panel lists.
''' </summary>
Public Class frmPanelAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer

    ''' <summary>
    ''' Any error in the lookup below is shown in a message box, and the form stays open with
    ''' whatever fields were already filled.
    ''' </summary>
    Private Sub frmPanelAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim dt As DataTable
        ' Both the lookup here and the later update filter on Boid, so a PanelId from another
        ' branch loads nothing and leaves the fields blank.
        If frmId = 2 Then
            StrSql = "Select PanelName,NotInUse from PanelMaster Where PanelId=@PanelId And BranchId=@BranchId"
            dt = MySqlHelper.ExecuteDataset(objFun.conString, StrSql, New MySqlParameter("@PanelId", ID), New MySqlParameter("@BranchId", Boid)).Tables(0)
            If dt.Rows.Count > 0 Then
                txtPanelName.Text = objFun.CheckNullSetValue(dt.Rows(0)("PanelName"), "S")
                ' A null NotInUse is read as a number through CheckNullSetValue, and any value
                ' above zero ticks the box.
                chkNotInuse.Checked = objFun.CheckNullSetValue(dt.Rows(0)("NotInUse"), "N") > 0
            End If
        Else
            ' Any frmId other than 2 is forced to 1, so the save inserts a new row.
            frmId = 1
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        On Error GoTo L0
        ' Trimming first means a name made only of spaces is rejected too, and the form stays open
        ' for correction.
        If Len(Trim(txtPanelName.Text)) = 0 Then
            MsgBox("Please resolve following errors" & vbCrLf & " Panel Name Can't be blank" & vbCrLf)
            Exit Sub
        End If
        If frmId = 1 Then
            ' The empty filter draws the next PanelId over the whole PanelMaster table, across all
            ' branches.
            ID = objFun.GetNextIdbyTable("PanelId", "PanelMaster", "")
            StrSql = "Insert into PanelMaster (PanelId,PanelName,NotInUse,BranchId) Values (@PanelId,@PanelName,@NotInUse,@BranchId)"
        Else
            StrSql = "Update PanelMaster Set PanelName=@PanelName,NotInUse=@NotInUse Where PanelId=@PanelId And BranchId=@BranchId"
        End If
        ' One parameter set serves both statements, and the checkbox is stored as 1 or 0.
        MySqlHelper.ExecuteNonQuery(objFun.conString, StrSql, New MySqlParameter("@PanelId", ID), New MySqlParameter("@PanelName", Trim(txtPanelName.Text)),
                                    New MySqlParameter("@NotInUse", If(chkNotInuse.Checked, 1, 0)), New MySqlParameter("@BranchId", Boid))
        MsgBox("Record Saved ", MsgBoxStyle.Information)
        ' Closing returns to frmPanelList, which reloads its grid.
        Me.Close()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
