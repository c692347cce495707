''' <summary>
''' Windows Forms screen where the user picks one report option from several tabs, an OPD, IPD or
''' all scope, a date range and a filter, then opens the chosen report. PicFilter_Click fills
''' lFilter from the search dialog through shared fields, and the scope handlers set lOPIPFlag.
''' PicPrint_Click then copies these values, with a report ID and header text, into a new
''' frmReportView. It writes the dates to the shared lFromDate and lToDate and hosts the viewer
''' through frmMain.FormPanel. ReportOption_CheckedChanged keeps a single option checked across all
''' tabs, so only one branch of PicPrint_Click matches.
''' </summary>
Public Class frmHMISReports
    ''' <summary>
    ''' Holds the most recently opened viewer, and each print replaces it with a new instance.
    ''' </summary>
    Dim frmR As frmReportView
    Private Sub cmdShow_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub frmHMISReports_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Fits the form to the main form's space left between its header panel and Panel9, for
        ' example 800 - 60 - 40 = 700.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel2.Width = Panel3.Width - 50
        ' Panel2 fills the height below Panel1, and TabControl1 then fills Panel2 with a 10-pixel
        ' margin at the bottom.
        Panel2.Height = Me.Height - Panel1.Height
        TabControl1.Width = Panel2.Width
        TabControl1.Left = 10
        TabControl1.Height = Panel2.Height - TabControl1.Top - 10
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Filter text returned by the search dialog, passed unchanged to every report viewer.
    ''' </summary>
    Dim lFilter As String
    ''' <summary>
    ''' Scope code "O", "I" or "A", which only some reports receive.
    ''' </summary>
    Dim lOPIPFlag As String
    Private Sub PicFilter_Click(sender As Object, e As EventArgs) Handles PicFilter.Click
        ' Clears the shared display string so the label is blank while the dialog is open.
        lQryFilterStr = ""
        lblFilter.Text = lQryFilterStr
        frmSearchFilters.ShowDialog()
        ' ShowDialog blocks, so the shared lQryFilter and lQryFilterStr are read only after the
        ' dialog closes.
        lFilter = lQryFilter
        lblFilter.Text = lQryFilterStr
    End Sub

    Private Sub optOPD_CheckedChanged(sender As Object, e As EventArgs) Handles optOPD.CheckedChanged
        lOPIPFlag = "O"
    End Sub

    Private Sub OPDIPD_CheckedChanged(sender As Object, e As EventArgs) Handles OPDIPD.CheckedChanged
        lOPIPFlag = "I"
    End Sub

    Private Sub optAll_CheckedChanged(sender As Object, e As EventArgs) Handles optAll.CheckedChanged
        lOPIPFlag = "A"
    End Sub

    ''' <summary>
    ''' The first checked option in this chain wins; ReportOption_CheckedChanged keeps only the
    ''' last-checked option checked across the tabs. If none is checked, nothing happens.
    ''' </summary>
    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        If OptDrServicesSummary.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 1
            ' Report IDs 1, 2 and 10 and the daily collection report take the scope flag, and the
            ' other reports do not set it on the viewer.
            frmR.lOPIPFlag = lOPIPFlag
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "Consultant Wise Procedure Summary"
            ' The dates go through shared fields rather than the viewer, and are set before
            ' FormPanel so they are in place when the viewer is hosted.
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf OptDrServicesDetails.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 2
            frmR.lFilter = lFilter
            frmR.lOPIPFlag = lOPIPFlag
            frmR.lblHdr.Text = "Consultant Wise Procedure Details"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optIPDBal.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 3
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "IPD Balance Patient Wise Details"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optDrWiseRegSumm.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 4
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "Consultant Wise Registration Summary"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optDrWiseRegdtl.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 5
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "Consultant Wise Registration Details"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optAgeWiseReg.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 6
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "Age Wise Registration"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optPanelWiseRegSumm.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 7
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "Panel Wise Registration Summary"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optPanelWiseRegdtl.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 9
            frmR.lFilter = lFilter
            frmR.lblHdr.Text = "OPD Register"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf optServiceSum.Checked = True Then
            frmR = New frmReportView()
            frmR.lReportID = 10
            frmR.lFilter = lFilter
            frmR.lOPIPFlag = lOPIPFlag
            frmR.lblHdr.Text = "Service Billed Summary"
            lFromDate = dtpkFrom.Value
            lToDate = dtpkTo.Value
            frmMain.FormPanel(frmR, 0)
        ElseIf RadioButton1.Checked = True Then
            ' Opens a modal dialog instead of a viewer, and passes it neither the dates nor the
            ' filter.
            frmIPDRegister.ShowDialog()
        ElseIf OptDailyCollection.Checked = True Then
            ' Takes the dates, filter and scope as arguments instead of through shared fields or a
            ' viewer.
            Call PrintDailyCollection(dtpkFrom.Value, dtpkTo.Value, lFilter, 0, lOPIPFlag)
        End If
    End Sub

    ''' <summary>
    ''' Each tab page is its own radio group, so checking an option clears those on the other tabs.
    ''' </summary>
    Private Sub ReportOption_CheckedChanged(sender As Object, e As EventArgs) Handles OptDrServicesSummary.CheckedChanged, OptDrServicesDetails.CheckedChanged, optServiceSum.CheckedChanged, optIPDBal.CheckedChanged, RadioButton1.CheckedChanged, optDischargedPatient.CheckedChanged, optAdmittedIPDs.CheckedChanged, OptDailyCollection.CheckedChanged, optDrWiseRegSumm.CheckedChanged, optDrWiseRegdtl.CheckedChanged, optAgeWiseReg.CheckedChanged, optPanelWiseRegSumm.CheckedChanged, optPanelWiseRegdtl.CheckedChanged
        ' CheckedChanged also fires when an option is unchecked, including by the loop below, so
        ' those calls return here at once and do not recurse.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        For Each page As TabPage In TabControl1.TabPages
            ' Only radio buttons placed directly on a tab page are searched, so an option inside a
            ' nested container would not be cleared.
            For Each opt In page.Controls.OfType(Of RadioButton)()
                If opt IsNot sender Then opt.Checked = False
            Next
        Next
    End Sub

    Private Sub PicClose_Click(sender As Object, e As EventArgs) Handles PicClose.Click
        Me.Close()
    End Sub
End Class
