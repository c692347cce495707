''' <summary>
''' Form that lists one patient's outpatient registrations in a grid. The caller sets lPatientId
''' before showing it, and Load passes it to ShowPatientVisits. That method joins the registrations
''' with the patient, consultant and department tables and fills grdRegVisit through objFun. Resize
''' keeps the form at frmMain's height, aligned to its right edge.
''' </summary>
Public Class frmOPDVisitDetails
    ''' <summary>
    ''' Must be set before the form loads, because Load reads it once to choose whose visits appear.
    ''' </summary>
    Public lPatientId As Long

    Private Sub frmOPDVisitDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowPatientVisits(lPatientId)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub ShowPatientVisits(ByVal pPatientId As Long)

        ' Any error jumps to L0 and shows its message.
        On Error GoTo L0
        Dim S As String


        S = "SELECT RegId,RegSrNo as OPDNo,DATE_FORMAT(regdate,'%d-%m-%Y') as Date,CONCAT(p.prefix ,' ',Patientname) AS Patient_Name,"
        S = S & " CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name,RegAmount "
        S = S & " FROM registration  r,patientmaster p,consultantmaster c,departmentmaster d "
        S = S & " WHERE r.patientid = p.PatientID And r.branchid = p.branchid "
        S = S & " And r.deptid=d.deptid and r.drinchargeid=c.consultantid"
        S = S & " And R.PatientID=" & Val(pPatientId)

        ' The grid columns follow the SELECT order, so RegId lands in column 0, which is then
        ' hidden.
        objFun.FillGridView(S, grdRegVisit, 0)

        'Hide the RegId column
        grdRegVisit.Columns(0).Visible = False

        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub frmOPDVisitDetails_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Height = frmMain.Height
        Me.Left = frmMain.Width - Me.Width
        Me.Top = frmMain.Top
        ' Panel2 takes the height left under Panel1, less a 20-pixel margin, and the grid sits 20
        ' pixels shorter inside it.
        Panel2.Height = Me.Height - Panel1.Height - 20
        grdRegVisit.Height = Panel2.Height - 20

    End Sub
End Class
