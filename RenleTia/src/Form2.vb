''' <summary>
''' Declares a form class whose Button1 click event is routed to a handler method.
''' </summary>
Public Class Form2


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

    End Sub
End Class
