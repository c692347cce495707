''' <summary>
''' Form whose only member, a background-work handler, has an empty body.
''' </summary>
Public Class frmProgressBar

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub
End Class
