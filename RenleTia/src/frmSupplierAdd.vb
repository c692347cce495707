''' <summary>
''' Adds a supplier for the current branch. Its only caller, F1 in frmMRN's party box, opens it
''' with frmId 1 (add).
''' </summary>
Public Class frmSupplierAdd
    Dim StrSql As String
    Public frmId As Integer

    Private Sub frmSupplierAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim lPartyId As Long
        Dim lAccountId As Long
        If Len(Trim(txtName.Text)) = 0 Then
            MsgBox("Please resolve following errors" & vbCrLf & " Supplier Name Can't be blank")
            Exit Sub
        End If
        lPartyId = objFun.GetNextIdbyTable("PartyID", "Supplier", "")
        ' The supplier is also a ledger: the account pickers list Supplier rows with AccountID > 0
        ' next to AccountHeads, so its AccountID follows the highest id used by either table.
        lAccountId = objFun.GetNextIdbyTable("AccountID", "(Select AccountID From AccountHeads Union All Select AccountID From Supplier) A", "")
        StrSql = "Insert into Supplier (PartyID,Name,Address1,MobileNo,AccountID,GroupID,BranchID)"
        StrSql += " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6)"
        StrSql = SaveSqlP(StrSql, lPartyId, Trim(txtName.Text), Trim(txtAdd.Text), Trim(txtMobile.Text), lAccountId, SundryCreditor, Boid)
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record" & vbCrLf & StrSql, MsgBoxStyle.Information)
        Else
            MsgBox("Supplier Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
