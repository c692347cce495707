''' <summary>
''' Lets the user pick an account report type and date range, plus a bank account for bank books,
''' then opens either a two-page or a standard day-book form set up with a book code, dates and a
''' numeric book id. Clicking a report option shows or hides the bank combo through CheckBankOption.
''' Load fills that combo with the bank group's account heads and leaves none selected.
''' </summary>
Public Class frmAcReports

    ''' <summary>
    ''' Each branch maps the chosen option to a book code and id: cash is C/0, bank is B/1, journal
    ''' is J/2. Dates are passed as dd-MM-yyyy strings, and when chk2Page is ticked both bounds are
    ''' taken from the From picker.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Me.OptDayBook.Checked = True Then
            If chk2Page.Checked Then
                Dim fDayBook As New frm2PageDaybook
                fDayBook.lCB = "C"
                fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lToDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lDayBookId = 0
                fDayBook.Show()
            Else
                Dim fDayBook As New frmDayBooks
                fDayBook.lCB = "C"
                fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lToDate = Format(Me.dtpkTo.Value, "dd-MM-yyyy")
                fDayBook.lDayBookId = 0
                fDayBook.Show()
            End If
        ElseIf optBank.Checked = True Then
            ' Val turns an empty or missing selection into 0, the same value set at load, so the
            ' bank book cannot open until an account is picked.
            If Val(cmbBank.SelectedValue) = 0 Then
                MsgBox("Please select Bank A/c", MsgBoxStyle.Information)
                Exit Sub
            Else
                If chk2Page.Checked Then
                    Dim fDayBook As New frm2PageDaybook
                    fDayBook.lCB = "B"
                    fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                    fDayBook.lToDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                    ' The chosen bank's AccountId tells the day-book form which bank account to
                    ' report on.
                    fDayBook.lAccountId = Val(cmbBank.SelectedValue)
                    fDayBook.lDayBookId = 1
                    fDayBook.Show()
                Else
                    Dim fDayBook As New frmDayBooks
                    fDayBook.lCB = "B"
                    fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                    fDayBook.lToDate = Format(Me.dtpkTo.Value, "dd-MM-yyyy")
                    fDayBook.lAccountId = Val(cmbBank.SelectedValue)
                    fDayBook.lDayBookId = 1
                    fDayBook.Show()
                End If
            End If

        ElseIf optJV.Checked = True Then
            If chk2Page.Checked Then
                Dim fDayBook As New frm2PageDaybook
                fDayBook.lCB = "J"
                fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lToDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lAccountId = Val(cmbBank.SelectedValue)
                fDayBook.lDayBookId = 2
                fDayBook.Show()
            Else
                Dim fDayBook As New frmDayBooks
                fDayBook.lCB = "J"
                fDayBook.lFromDate = Format(Me.dtpkFrom.Value, "dd-MM-yyyy")
                fDayBook.lToDate = Format(Me.dtpkTo.Value, "dd-MM-yyyy")
                fDayBook.lDayBookId = 2
                fDayBook.Show()
            End If
        ElseIf OPTFD.Checked = True Then

        End If
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub optBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBank.CheckedChanged

    End Sub

    Private Sub optBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBank.Click
        CheckBankOption()

    End Sub

    Private Sub OptDayBook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDayBook.CheckedChanged

    End Sub

    Private Sub OptDayBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptDayBook.Click
        CheckBankOption()
    End Sub
    ''' <summary>
    ''' Called from the option Click handlers, not CheckedChanged, so the bank combo is visible only
    ''' while the bank book option is chosen.
    ''' </summary>
    Private Sub CheckBankOption()
        If optBank.Checked = True Then
            cmbBank.Visible = True
        Else
            cmbBank.Visible = False
        End If
    End Sub
    Private Sub optJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJV.Click
        CheckBankOption()
    End Sub

    Private Sub frmAcReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strSql As String
        ' Bank accounts are the account heads whose GroupId equals lBankGroupId, so that value
        ' must already be set when the form loads.
        strSql = "Select AccountId,AccountHead From AccountHeads Where GroupId=" & lBankGroupId
        objFun.FillCombo(strSql, cmbBank, "AccountHead", "AccountId")
        ' Setting SelectedValue to 0 starts the form with no bank chosen, which the check in
        ' cmdOK_Click then rejects.
        cmbBank.SelectedValue = 0
    End Sub

End Class
