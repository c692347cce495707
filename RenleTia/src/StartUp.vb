''' <summary>
''' The program's start, in the order Module1 gives: OpenConn, SetCompanyDefValues, SetAccountGroupID,
''' then the user's login, then the default instance of frmMain, which the other forms size
''' themselves from.
''' </summary>
Module StartUp
    Public Sub Main()
        Application.EnableVisualStyles()
        If StartSession() Then Application.Run(frmMain)
    End Sub

    ''' <summary>Connects, loads the branch settings and asks who the user is; False if nobody logged in.</summary>
    Public Function StartSession() As Boolean
        OpenConn()
        SetCompanyDefValues()
        ' OpenConn set the report colours before SetDefValues loaded ReportHeaderBlack.
        SetCssColor()
        SetAccountGroupID()
        Return frmLogin.ShowDialog() = DialogResult.OK
    End Function
End Module
