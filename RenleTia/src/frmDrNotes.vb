''' <summary>
''' Records a free-text note for a patient as one row in the drnotes table. The caller sets the
''' public ID fields before showing the form, and those values go directly into the insert. Resizing
''' fits the form into frmMain beside Panel1, between the header and Panel9. Both buttons close the
''' form, but only the new-visit button saves first.
''' </summary>
Public Class frmDrNotes
    Public lNoteID As Long
    Public lDrId As Long
    Public lRefId As Long
    Public lPatientId As Long
    Public lOPIDTag As Integer

    Private Sub cmdRevisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRevisit.Click
        Me.Close()
    End Sub

    Private Sub frmDrNotes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = frmMain.Height - (frmMain.PanelHeader.Height) - (frmMain.Panel9.Height)
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = (frmMain.PanelHeader.Height)
        Panel1.Width = Me.Width
    End Sub

    Private Sub cmdNewVisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        ' A note of five characters or fewer is not saved, yet the form still closes. For example,
        ' "ok" has length 2, so nothing is inserted.
        If Len(txtNote1.Text) > 5 Then
            ' TrnID is taken from objFun before the row is inserted.
            lNoteID = objFun.GetNextIdbyTable("TrnID", "DrNotes", "")

            Dim strCmd As String
            strCmd = "INSERT INTO  drnotes (TrnID,"
            strCmd = strCmd & " RefID, OPIPTag,"
            strCmd = strCmd & " PatientId, NDate,"
            strCmd = strCmd & " NTime, Description,"
            strCmd = strCmd & " ConsultantId, Branchid,"
            strCmd = strCmd & " UserId, Edate"
            strCmd = strCmd & " ) "
            strCmd = strCmd & " VALUES "
            strCmd = strCmd & " ("
            strCmd = strCmd & " " & lNoteID & " , "
            strCmd = strCmd & " " & lRefId & " ,"
            strCmd = strCmd & " " & lOPIDTag & " ,"
            strCmd = strCmd & " " & lPatientId & " ,'" & Format(dtpkRegDate.Value, "yyyy/MM/dd") & "' ,"
            ' Backslashes and single quotes are doubled so the note stays inside its quoted SQL
            ' literal, e.g. O'Brien becomes O''Brien.
            strCmd = strCmd & " '" & Format(dtpkRegTime.Value, "HH:mm") & "' ,'" & Replace(Replace(Trim(txtNote1.Text), "\", "\\"), "'", "''") & "' ,"
            strCmd = strCmd & " " & lDrId & " ,"
            strCmd = strCmd & " " & Boid & " ,"
            ' Edate is today's date, independent of the NDate picked on the form.
            strCmd = strCmd & " " & lUserId & " ,'" & Format(Now.Date, "yyyy/MM/dd") & "'  "
            strCmd = strCmd & " )  "
            objFun.SaveStrSqlFun(strCmd)
            MsgBox("Notes saved to Patient record")
        End If
        Me.Close()
    End Sub

    Private Sub txtNote1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNote1.TextChanged
        ' Shows the untrimmed length, the same value the save check tests.
        lblCount.Text = Len(txtNote1.Text)
    End Sub
End Class
