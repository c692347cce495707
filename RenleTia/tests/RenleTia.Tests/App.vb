Imports RenleTia.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>All test classes form one collection, at whose end the UI thread stops.</summary>
<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of UiShutdown)
End Class

Public Class UiShutdown
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Shutdown()
    End Sub
End Class

''' <summary>
''' Starts the program once per test run as StartUp.Main does, on a database made fresh from
''' db/schema.sql by scripts/db.sh: the connection settings, StartSession with the first user, the default menu and
''' report rows, and frmMain's default instance on screen. The working folder is RenleTia, which
''' holds the Imgs folder the seeded settings name.
''' </summary>
Public Module App
    Public ReadOnly DbName As String = If(Environment.GetEnvironmentVariable("RENLETIA_TEST_DB"), "renletia_test")
    ''' <summary>What the message boxes said while the program started.</summary>
    Public StartMessages As List(Of String)

    ''' <summary>Starts the program on the first call; each test class calls it first.</summary>
    Public Sub Start()
        If StartMessages Is Nothing Then StartProgram()
        Ui.Reset()
    End Sub

    Private Sub StartProgram()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(root, "db", "schema.sql"))
            root = IO.Path.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        IO.Directory.SetCurrentDirectory(root)
        Process.Start("bash", "../scripts/db.sh " & DbName).WaitForExit()
        SaveSettings("hmis")
        Ui.OnDialog(Of frmLogin)(Sub(f)
                                     f.cmbUser.Text = "admin"
                                     f.cmdSave.PerformClick()
                                 End Sub)
        Assert.True(Ui.Run(Function() StartSession()))
        StartMessages = New List(Of String)(Ui.Messages)
        Ui.Run(Sub()
                   PosReports.DefaultUserMenu()
                   PosReports.DefaultReportMaster()
                   MainForm.Show()
               End Sub)
    End Sub

    ''' <summary>The four settings OpenConn reads, for the test database.</summary>
    Public Sub SaveSettings(ByVal password As String)
        SaveSetting("MSP", "hmisdb", "lServerName", "127.0.0.1")
        SaveSetting("MSP", "hmisdb", "dbName", DbName)
        SaveSetting("MSP", "hmisdb", "UserName", "hmis")
        SaveSetting("MSP", "hmisdb", "UserPwd", password)
    End Sub

    ''' <summary>frmMain's default instance, the window on screen; default instances belong to their thread, so use it inside Ui.Run.</summary>
    Public ReadOnly Property MainForm As frmMain
        Get
            Return MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>Clicks frmMain's department button (e.g. "btnOPD"), then each menu row named, and returns the form shown in frmMain's content panel.</summary>
    Public Function OpenMenu(ByVal department As String, ParamArray rows() As String) As Form
        Return Ui.Run(Function()
                          CType(MainForm.Controls.Find(department, True)(0), Button).PerformClick()
                          For Each row In rows
                              MainForm.pnlSubSales.Controls.OfType(Of Button).First(Function(b) b.Text = row).PerformClick()
                          Next
                          Return CType(MainForm.PanelContenar.Tag, Form)
                      End Function)
    End Function

    ''' <summary>Answers the next patient picker (frmPatientMatchingRecords) and returns the UHIDs it offers: it selects the highlighted patient, or is cancelled when pick is False.</summary>
    Public Function PatientsOffered(Optional ByVal pick As Boolean = True) As List(Of String)
        Dim offered As New List(Of String)
        Ui.OnDialog(Of frmPatientMatchingRecords)(Sub(m)
                                                      offered.AddRange(m.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                                                      If pick Then m.cmdSelect.PerformClick() Else m.DialogResult = DialogResult.Cancel
                                                  End Sub)
        Return offered
    End Function

    ''' <summary>The rows a query returns from the test database.</summary>
    Public Function Rows(ByVal sql As String) As DataTable
        Return Ui.Run(Function() objFun.GetDataTable(sql))
    End Function
End Module
