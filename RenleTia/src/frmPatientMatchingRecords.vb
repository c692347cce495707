''' <summary>
''' Lists the patients that the caller's lStrSql returns (a PatientMaster query by mobile number,
''' with the patient id as its first column) and hands back the chosen one in lRegId, or 0.
''' </summary>
Public Class frmPatientMatchingRecords
    Public lStrSql As String
    ''' <summary>
    ''' Holds the PatientId (UHID) of the picked row, not a registration id, despite its name.
    ''' </summary>
    Public lRegId As Long

    Private Sub frmPatientMatchingRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim dt As DataTable
        lRegId = 0
        dt = objFun.GetDataTable(lStrSql)
        ' A mobile number nobody has yet needs no choice, so the dialog closes at once.
        If dt.Rows.Count = 0 Then
            Me.Close()
            Exit Sub
        End If
        DataGridView1.DataSource = dt
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub PickRow()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        lRegId = Val(DataGridView1.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        PickRow()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then PickRow()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter picks the highlighted patient instead of moving down a row.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            PickRow()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
