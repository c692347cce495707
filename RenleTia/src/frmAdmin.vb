''' <summary>
''' ADMIN › Admin (T-code 9999): runs PosReports' set-up routines, one button each. On a new
''' database Default User Menu fills the menus that frmMain's buttons show.
''' </summary>
Public Class frmAdmin

    Private Sub cmdDefaultUserMenu_Click(sender As Object, e As EventArgs) Handles cmdDefaultUserMenu.Click
        DefaultUserMenu()
    End Sub

    Private Sub cmdDefaultReportMaster_Click(sender As Object, e As EventArgs) Handles cmdDefaultReportMaster.Click
        DefaultReportMaster()
    End Sub

    Private Sub cmdCreateTable_Click(sender As Object, e As EventArgs) Handles cmdCreateTable.Click
        CreateTableStatement()
    End Sub

    ' AlterStatement ends the program once its message is closed.
    Private Sub cmdAlterStatement_Click(sender As Object, e As EventArgs) Handles cmdAlterStatement.Click
        AlterStatement()
    End Sub

    Private Sub cmdUpdateRegPaymentID_Click(sender As Object, e As EventArgs) Handles cmdUpdateRegPaymentID.Click
        UpdateRegistrationPaymentID()
    End Sub
End Class
