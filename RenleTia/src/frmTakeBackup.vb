''' <summary>
''' ADMIN › Backup: takes, on demand, the mysqldump backup that closing frmMain takes.
''' </summary>
Public Class frmTakeBackup

    Private Sub cmdBackup_Click(sender As Object, e As EventArgs) Handles cmdBackup.Click
        On Error GoTo L0
        MsgBox("Backup taken in " & TakeBackup(), MsgBoxStyle.Information)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
End Class
