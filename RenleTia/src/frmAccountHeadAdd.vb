Imports MySql.Data.MySqlClient

''' <summary>
''' Adds (frmId 1) or edits (frmId 2, ID = AccountId) one account head of the branch: the name and
''' group that the ledger queries, the pickers and FA Settings read from AccountHeads.
''' </summary>
Public Class frmAccountHeadAdd
    Dim StrSql As String
    ''' <summary>
    ''' The AccountId to edit, set by the caller before the form is shown; in add mode cmdSave
    ''' overwrites it with the new id.
    ''' </summary>
    Public ID As Long
    ''' <summary>
    ''' 2 means edit the head in ID; the Load handler turns any other value into 1, meaning add.
    ''' </summary>
    Public frmId As Integer

    Private Sub frmAccountHeadAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim dt As DataTable
        StrSql = "Select GroupId,GroupName from AccountGroups Where Branchid=@BranchId Order by GroupName"
        ' Only this branch's groups are listed, and the list is filled before the edit lookup so
        ' that setting SelectedValue below can find the stored group.
        cmbGroup.DataSource = MySqlHelper.ExecuteDataset(objFun.conString, StrSql, New MySqlParameter("@BranchId", Boid)).Tables(0)
        cmbGroup.DisplayMember = "GroupName"
        cmbGroup.ValueMember = "GroupId"
        ' No group starts selected, so Validata refuses to save until the user picks one.
        cmbGroup.SelectedIndex = -1
        If frmId = 2 Then
            StrSql = "Select AccountHead,GroupId from AccountHeads Where AccountId=@AccountId And BranchId=@BranchId"
            dt = MySqlHelper.ExecuteDataset(objFun.conString, StrSql, New MySqlParameter("@AccountId", ID), New MySqlParameter("@BranchId", Boid)).Tables(0)
            ' If no head matches this id in this branch, the boxes stay empty.
            If dt.Rows.Count > 0 Then
                txtAccountHead.Text = objFun.CheckNullSetValue(dt.Rows(0)("AccountHead"), "S")
                cmbGroup.SelectedValue = dt.Rows(0)("GroupId")
            End If
        Else
            frmId = 1
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        On Error GoTo L0
        ' Validata has already shown its message when it returns False.
        If Validata() = False Then Exit Sub
        If frmId = 1 Then
            ' Suppliers are ledgers too (frmSupplierAdd), so the new id follows the highest of either table.
            ID = objFun.GetNextIdbyTable("AccountId", "(Select AccountID From AccountHeads Union All Select AccountID From Supplier) A", "")
            StrSql = "Insert into AccountHeads (AccountId,AccountHead,GroupId,BranchId) Values (@AccountId,@AccountHead,@GroupId,@BranchId)"
        Else
            StrSql = "Update AccountHeads Set AccountHead=@AccountHead,GroupId=@GroupId Where AccountId=@AccountId And BranchId=@BranchId"
        End If
        ' Both statements use the same four parameters; the BranchId condition keeps an edit from
        ' touching another branch's row with the same AccountId.
        MySqlHelper.ExecuteNonQuery(objFun.conString, StrSql, New MySqlParameter("@AccountId", ID), New MySqlParameter("@AccountHead", Trim(txtAccountHead.Text)),
                                    New MySqlParameter("@GroupId", cmbGroup.SelectedValue), New MySqlParameter("@BranchId", Boid))
        MsgBox("Record Saved ", MsgBoxStyle.Information)
        ' Any failure jumps to L0 before this point, so after an error the form stays open with
        ' the user's input.
        Me.Close()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Checks every rule before returning, so one message lists all problems: a blank name with no
    ''' group gives two lines and False.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim msg As String
        Validata = True
        msg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtAccountHead.Text)) = 0 Then
            Validata = False
            msg = msg & " Account Head Can't be blank" & vbCrLf
        End If
        If cmbGroup.SelectedIndex < 0 Then
            Validata = False
            msg = msg & " Account Group Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(msg)
        End If
    End Function

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
