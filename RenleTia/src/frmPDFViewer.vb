''' <summary>
''' Shows the PDF file set in lPdFFilePath: hands it to the system's PDF viewer and shows its path.
''' </summary>
Public Class frmPDFViewer
    Public lPdFFilePath As String

    Private Sub frmPDFViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no PDF viewer on the machine the path shown is all there is.
        On Error Resume Next
        txtFilePath.Text = lPdFFilePath
        Process.Start(lPdFFilePath)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
