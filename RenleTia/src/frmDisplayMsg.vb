''' <summary>
''' Both click handlers, for Button1 and cmdCancelOrder, only close this form, so either button
''' dismisses it with no other effect.
''' </summary>
Public Class frmDisplayMsg
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdCancelOrder_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelOrder.Click
        Me.Close()
    End Sub
End Class
