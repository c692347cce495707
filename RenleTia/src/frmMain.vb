Imports System.Runtime.InteropServices
Public Class frmMain
    <DllImport("user32.DLL", EntryPoint:="ReleaseCapture")> _
    Private Shared Sub ReleaseCapture()
    End Sub
    <DllImport("user32.DLL", EntryPoint:="SendMessage")> _
    Private Shared Sub SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    End Sub
    ''' <summary>
    ''' Buttons built for the current menu. ShowTableByLocations ReDims it to one slot more than the
    ''' row count, so its last slot stays empty.
    ''' </summary>
    Dim btnArrayGp(3) As Button
    ''' <summary>
    ''' Running total of button widths on the current row. When it passes the panel width, the next
    ''' button starts a new row.
    ''' </summary>
    Dim ltmpButtonWidth As Long
    Dim lNextPostion As Long
    ''' <summary>
    ''' Zero-based row index used to compute each button's Top. Reset on every menu rebuild.
    ''' </summary>
    Dim lRowCntr As Long = 0
    ''' <summary>
    ''' Position in the five-step cycle that bgr_DoWork advances on each run.
    ''' </summary>
    Dim lImgCtr As Short

    ''' <summary>
    ''' Releasing mouse capture and then sending WM_SYSCOMMAND with the move-by-caption value makes
    ''' Windows drag the window as if its title bar were held.
    ''' </summary>
    Private Sub PanelCabecera_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ReleaseCapture()
        SendMessage(Me.Handle, &H112&, &HF012&, 0)
    End Sub

    ''' <summary>
    ''' Enter sends whatever key string objFun.KeyPressed returns for the focused control. F2 to F6
    ''' are shortcuts that load fixed forms into PanelContenar.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        ElseIf e.KeyCode = Keys.F2 Then
            Call FormPanelNew("frmRegList")
        ElseIf e.KeyCode = Keys.F3 Then
            Call FormPanelNew("frmOPDBillList")
        ElseIf e.KeyCode = Keys.F4 Then
            Call FormPanelNew("frmIPDPatientList")
        ElseIf e.KeyCode = Keys.F5 Then
            Call FormPanelNew("frmIPDDetails")
        ElseIf e.KeyCode = Keys.F6 Then
            Call FormPanelNew("frmIPDDischargedPatients")
        End If
    End Sub
    ''' <summary>
    ''' Setting MaximumSize to the screen's working area keeps the maximized window off the taskbar
    ''' area. Timer2 then drives a background refresh every 10 seconds.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnMinimize.BackgroundImage = My.Resources.Icono_Minimizar
        btnMaximize.Image = My.Resources.Icono_Maximizar
        MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        WindowState = FormWindowState.Maximized
        Me.PanelContenar.BackgroundImage = My.Resources.hmis
        Me.lblUser.Text = "Branch : " & lCompanyName & Space(15) & "Welcome: " & lUserName
        Me.lblhour.Text = Date.Now.ToString("hh:mm:ss ")
        Me.lblDate.Text = Date.Now.ToLongDateString()
        Me.bgr.WorkerReportsProgress = True
        Me.bgr.WorkerSupportsCancellation = True
        Me.Timer2.Interval = 10000
        Me.Timer2.Enabled = True
        Me.Timer2.Start()
    End Sub
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Rebuilds pnlSubSales as a vertical list of buttons, one per UserActivitiesMaster row for the
    ''' department, ordered by TCODEorder. Each button carries its form name in Name and its
    ''' IsSubMenu flag in Tag. ClickButton reads both, so this method and ClickButton must agree on
    ''' that layout.
    ''' </summary>
    Private Sub ShowTableByLocations(ByVal pMainMenu As String, Optional ByVal pSubMenu As Short = 0)
        On Error GoTo L0
        Dim sSql As String
        Dim dt As DataTable
        Dim r As Integer
        Dim bisSubMenu As Integer
        Dim rangeStart As Integer
        Dim rangeMiddle As Integer
        Dim rangeMaxVar, rangeEndVar As Object
        Dim rangeWeight As Integer
        Dim btnCtr, lXAxis, lYAxis As Integer
        Dim tmpRwCount As Integer

        Me.pnlSubSales.Height = Panel1.Height

        ' Clearing first drops the previous menu's buttons, so repeated calls don't stack menus.
        Me.pnlSubSales.Controls.Clear()


        sSql = "Select ActivityId, Department, ActivityName, MenuName,IsSubMenu,frmName From UserActivitiesMaster "
        ' Backslashes and single quotes are doubled before the menu name is placed inside the
        ' quoted literal.
        sSql = sSql & " Where  Department ='" & Replace(Replace(pMainMenu, "\", "\\"), "'", "''") & "'   "
        ' When pSubMenu is positive, only rows flagged 2 are listed. Otherwise flags 0, 1 and null
        ' are listed, so the submenu rows stay hidden until a flag-1 button opens them.
        If Val(pSubMenu) > 0 Then
            sSql = sSql & " And IsSubMenu=2 "
        Else
            sSql = sSql & "   And (IsSubMenu=0 or IsSubMenu is null or IsSubMenu=1 )"
        End If
        sSql = sSql & " order by TCODEorder "
        dt = objFun.GetDataTable(sSql)
        lXAxis = 0
        lYAxis = 0
        bisSubMenu = 0
        tmpRwCount = dt.Rows.Count
        ' The row count is split into quarters that pick the colour bands. Assigning to Integer
        ' rounds half to even: 10 rows gives 2.5, which becomes 2. Rows 0 to 3 then take the first
        ' colour, rows 4 to 5 the second, rows 6 to 7 the third and rows 8 to 9 the last.
        rangeWeight = tmpRwCount / 4
        rangeStart = rangeWeight
        rangeMiddle = rangeWeight * 2
        rangeMaxVar = rangeWeight * 3
        rangeEndVar = Math.Round(tmpRwCount / tmpRwCount, 0)
        ' With zero rows neither loop runs and the panel stays empty.
        ReDim btnArrayGp(tmpRwCount)
        For r = 0 To dt.Rows.Count - 1
            ' Create the Button
            btnArrayGp(r) = New Button
            btnArrayGp(r).Text = dt.Rows(r)("ActivityName")
            btnArrayGp(r).Name = objFun.CheckNullSetValue(dt.Rows(r)("frmName"), "S")
            ' A null IsSubMenu is passed through CheckNullSetValue with "N" before it is stored in
            ' Tag, so ClickButton can compare Tag with 1.
            bisSubMenu = objFun.CheckNullSetValue(dt.Rows(r)("IsSubMenu"), "N")
            btnArrayGp(r).Tag = bisSubMenu
            If r <= rangeWeight + 1 Then
                btnArrayGp(r).BackColor = Color.FromArgb(227, 106, 75)
                btnArrayGp(r).ForeColor = Color.White
            ElseIf r <= rangeMiddle + 1 Then
                btnArrayGp(r).BackColor = Color.FromArgb(248, 198, 103)
                btnArrayGp(r).ForeColor = Color.White
            ElseIf r <= rangeMaxVar + 1 Then
                btnArrayGp(r).BackColor = Color.FromArgb(82, 173, 174)
                btnArrayGp(r).ForeColor = Color.White
            Else
                btnArrayGp(r).BackColor = Color.FromArgb(227, 106, 75)
                btnArrayGp(r).ForeColor = Color.White
            End If
        Next r

        ' Reset the x and y axis
        ltmpButtonWidth = 0
        lNextPostion = 0
        lRowCntr = 0
        ' UBound is tmpRwCount, so stopping one short visits exactly the buttons created above and
        ' skips the empty last slot.
        For btnCtr = 0 To UBound(btnArrayGp) - 1
            With btnArrayGp(btnCtr)
                ' Every button is as wide as the panel. Example: with a panel width of 200, the
                ' first button brings the running width to 200, which is not greater, so it stays
                ' on row 0. The second brings it to 400, which wraps to row 1 at Top = Height × 1.
                ' The result is one button per row.
                .Width = pnlSubSales.Width / 1
                ' The panel height is shared equally among the rows, so all buttons fill the panel
                ' without scrolling.
                .Height = pnlSubSales.Height / tmpRwCount
                .Font = New Font("Century Gothic", 10)
                .FlatStyle = FlatStyle.Flat
                ltmpButtonWidth += .Width
                If pnlSubSales.Width < ltmpButtonWidth Then
                    lNextPostion = lNextPostion + .Height + 10
                    lRowCntr += 1
                    lXAxis = 0
                    lYAxis = .Height * lRowCntr
                    ltmpButtonWidth = .Width
                End If
                .Left = lXAxis
                .Top = lYAxis
                'Add the Button to the Controls collection of the Form
                pnlSubSales.Controls.Add(btnArrayGp(btnCtr))
                'Increment the x axis with the width of the button that has been added
                lXAxis = lXAxis + .Width
                ' ClickButton is attached to every button, and it tells the buttons apart by their
                ' Tag and Name.
                AddHandler .Click, AddressOf ClickButton
            End With
        Next btnCtr
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' A Tag of 1 means the button opens a submenu, so the panel is rebuilt with the flag-2 rows of
    ''' the same department. Any other button hides the panel and opens the form named in the
    ''' button's Name.
    ''' </summary>
    Sub ClickButton(sender As Object, e As System.EventArgs)
        Dim VbDoublefrm As Button = sender

        If VbDoublefrm.Tag = 1 Then
            ShowTableByLocations(Me.txtMainMenu.Text, 2)
            Exit Sub
        End If
        Call Me.pnlSubSales.Hide()
        ' A form name of two characters or fewer is treated as unconfigured.
        If Len(VbDoublefrm.Name) > 2 Then
            Call FormPanelNew(VbDoublefrm.Name)
            Exit Sub
        Else
            MsgBox("Configuration not found" & vbCrLf & "Contact System Administrator", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub
    Private Sub txtTCode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Finds the form type by combining the product name, a dot and the given class name, ignoring
    ''' case, then creates it and hosts it inside PanelContenar. An unknown name makes GetType raise
    ''' an error, which jumps to L0 and shows the message.
    ''' </summary>
    Private Sub FormPanelNew(ByVal Form As String)
        On Error GoTo L0
        Dim frm As Type
        Dim frmname As String
        Dim objform As Form
        Dim frmApp As String
        frmApp = Form
        frmname = Application.ProductName & "." & frmApp
        frm = Type.GetType(frmname, True, True)

        objform = CType(Activator.CreateInstance(frm), Form)
        ' PanelContenar holds one hosted form at a time, so its first control is removed before
        ' the new form is added.
        If Me.PanelContenar.Controls.Count > 0 Then
            Me.PanelContenar.Controls.RemoveAt(0)
        End If
        With objform
            ' A form must stop being top-level before it can be added as a child control of a
            ' panel.
            .TopLevel = False
            .FormBorderStyle = FormBorderStyle.None
            .Dock = DockStyle.Top
        End With
        Me.PanelContenar.Controls.Add(objform)
        ' The panel's Tag keeps a reference to the form currently shown.
        Me.PanelContenar.Tag = objform
        Me.TopLevel = True
        objform.Show()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Hosts an already-created form the same way FormPanelNew does. It uses ShowDialog when
    ''' pModalForm is positive and Show otherwise.
    ''' </summary>
    Public Sub FormPanel(ByVal Form As Object, Optional ByVal pModalForm As Integer = 0)
        Dim objform As Form
        If Me.PanelContenar.Controls.Count > 0 Then
            Me.PanelContenar.Controls.RemoveAt(0)
        End If
        objform = TryCast(Form, Form)
        objform.TopLevel = False
        objform.FormBorderStyle = FormBorderStyle.None
        objform.Dock = DockStyle.Top
        Me.PanelContenar.Controls.Add(objform)
        Me.PanelContenar.Tag = objform
        If pModalForm > 0 Then
            objform.ShowDialog()
        Else : objform.Show()
        End If
    End Sub
    Private Sub txtTCode_LostFocus(sender As Object, e As System.EventArgs)
        Call ExecuteTCode(Me.txtTCode.Text)
    End Sub
    Private Sub Timer1_Tick_1(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Lays the caption buttons out from the right edge of Panel11. Maximize and restore share one
    ''' position, and their click handlers keep only one of them visible.
    ''' </summary>
    Private Sub frmMain_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.btnClose.Left = (Me.Panel11.Width - Me.btnClose.Width)
        Me.btnMaximize.Left = (Me.Panel11.Width - Me.btnClose.Width) - Me.btnMaximize.Width
        Me.btnRestore.Left = (Me.Panel11.Width - Me.btnClose.Width) - Me.btnRestore.Width
        Me.btnMinimize.Left = (Me.Panel11.Width - Me.btnClose.Width) - Me.btnRestore.Width - Me.btnMinimize.Width
        Me.btnClose.Top = Me.Panel11.Top
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. Answering Yes runs TakeBackup, and End then terminates the
    ''' whole process.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo L0

        If MsgBox("Are you Sure,You want to Close the Software", vbYesNo + vbDefaultButton2) = vbNo Then
            e.Cancel() = True
        Else
            TakeBackup()
            End
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' If the worker is still busy from the previous tick, RunWorkerAsync raises an error. The
    ''' handler discards it, so that tick is skipped.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error GoTo L0
        bgr.RunWorkerAsync()
        Exit Sub
L0:
    End Sub

    Private Sub txtTCode_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Refreshes the clock and date labels. lImgCtr then steps through 0, 1, 2, 3, 4 and back to 0,
    ''' and each step assigns the same resource image.
    ''' </summary>
    Private Sub bgr_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgr.DoWork
        On Error GoTo L0
        Me.lblhour.Text = Date.Now.ToString("hh:mm:ss ")
        Me.lblDate.Text = Date.Now.ToLongDateString()
        If lImgCtr = 0 Then
            lImgCtr = 1
            Me.PanelContenar.BackgroundImage = My.Resources.hmis
        ElseIf lImgCtr = 1 Then
            lImgCtr = 2
            Me.PanelContenar.BackgroundImage = My.Resources.hmis
        ElseIf lImgCtr = 2 Then
            lImgCtr = 3
            Me.PanelContenar.BackgroundImage = My.Resources.hmis
        ElseIf lImgCtr = 3 Then
            lImgCtr = 4
            Me.PanelContenar.BackgroundImage = My.Resources.hmis
        ElseIf lImgCtr = 4 Then
            lImgCtr = 0
            Me.PanelContenar.BackgroundImage = My.Resources.hmis
        End If
        Exit Sub
L0:
    End Sub

    Private Sub btnOPD_Click(sender As Object, e As EventArgs) Handles btnOPD.Click
        Me.txtMainMenu.Text = UCase("OPD")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub
    ''' <summary>
    ''' Panel1 toggles between 246 pixels wide and 60 pixels wide. A width strictly between these
    ''' values starts neither timer.
    ''' </summary>
    Private Sub btnMenu_Click(sender As System.Object, e As System.EventArgs) Handles btnMenu.Click
        If Panel1.Width = 246 Then
            tmHide.Enabled = True
        ElseIf Panel1.Width <= 60 Then
            tmExpand.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Widens the panel on the first tick and turns itself off on the next tick, once the width
    ''' reads 220 or more.
    ''' </summary>
    Private Sub tmExpand_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmExpand.Tick
        On Error Resume Next
        If Panel1.Width >= 220 Then
            tmExpand.Enabled = False
        Else
            Panel1.Width = 246
        End If
    End Sub

    ''' <summary>
    ''' Narrows the panel to 60 on the first tick and turns itself off on the next tick.
    ''' </summary>
    Private Sub tmHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmHide.Tick
        On Error Resume Next
        If Panel1.Width <= 60 Then
            tmHide.Enabled = False
        Else
            Panel1.Width = 60
        End If
    End Sub

    Private Sub btnAccounts_Click(sender As Object, e As EventArgs) Handles btnAccounts.Click
        Me.txtMainMenu.Text = UCase("ACCOUNTS")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub

    ''' <summary>
    ''' Keys are forwarded through objFun.KeyPressed only after more than two characters have been
    ''' typed.
    ''' </summary>
    Private Sub txtTCode_KeyDown1(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTCode.KeyDown
        If Len(Me.txtTCode.Text) > 2 Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub btnDashBoard_Click(sender As Object, e As EventArgs) Handles btnDashBoard.Click
        Dim frm As String
        frm = "frmDashBoardBilling"
        Call FormPanelNew(frm)
    End Sub

    Private Sub btnStore_Click(sender As Object, e As EventArgs) Handles btnStore.Click
        Me.txtMainMenu.Text = UCase("STORES")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub

    Private Sub btnIPD_Click(sender As Object, e As EventArgs) Handles btnIPD.Click
        Me.txtMainMenu.Text = UCase("IPD")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub

    Private Sub btnAdmin_Click(sender As Object, e As EventArgs) Handles btnAdmin.Click
        Me.txtMainMenu.Text = UCase("ADMIN")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnMaximize_Click(sender As Object, e As EventArgs) Handles btnMaximize.Click
        Me.btnMaximize.Visible = False
        Me.btnRestore.Visible = True
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        WindowState = FormWindowState.Normal
        btnRestore.Visible = False
        btnMaximize.Visible = True
    End Sub

    Private Sub txtTCode_LostFocus1(sender As Object, e As EventArgs) Handles txtTCode.LostFocus
        ' An empty box would look up TCode 0, which many menu rows carry, and open one of them.
        If Len(Me.txtTCode.Text) > 0 Then Call ExecuteTCode(Me.txtTCode.Text)
    End Sub

    Private Sub txtTCode_TextChanged_1(sender As Object, e As EventArgs) Handles txtTCode.TextChanged

    End Sub

    ''' <summary>
    ''' Dispatches on the numeric value of txtTCode's text. Val returns 0 for non-numeric text and
    ''' stops at the first non-digit, so "9999x" gives 9999. Codes 1002, 1003 and 9991 to 9994, plus
    ''' 9999, open fixed forms. Any other code is looked up in UserActivitiesMaster.
    ''' </summary>
    Private Sub ExecuteTCode(ByVal pTCode As String)
        Dim frm As String
        If Val(Me.txtTCode.Text) = 1002 Then
            frm = "frmGeneralSearch"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 1003 Then
            frm = "frmIndentReports"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 9999 Then
            frm = "frmAdmin"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 9991 Then
            frm = "frmPartyAgeing"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 9992 Then
            frm = "frmDbSetup"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 9993 Then
            frm = "frmAdminUtilities"
            Call FormPanelNew(frm)
        ElseIf Val(Me.txtTCode.Text) = 9994 Then
            frm = "frmPopulateMenus"
            Call FormPanelNew(frm)
        Else
            frm = Trim(objFun.FindField("Useractivitiesmaster", "frmName", "TCode", Val(Me.txtTCode.Text)))
            ' A looked-up form name needs more than three characters to be opened.
            If Len(objFun.CheckNullSetValue(frm, "S")) > 3 Then
                Call FormPanelNew(frm)
            Else
                MsgBox("Invalid Option or Option not configured")
            End If
        End If
        ' The box is cleared in every branch, so the next entry starts empty.
        Me.txtTCode.Text = ""
    End Sub

    Private Sub pnlSubSales_Paint(sender As Object, e As PaintEventArgs) Handles pnlSubSales.Paint
    End Sub

    Private Sub pnlSubSales_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles pnlSubSales.PreviewKeyDown
        ' Escape hides the submenu panel without rebuilding it.
        If e.KeyCode = Keys.Escape Then pnlSubSales.Hide()
    End Sub

    Private Sub btnLab_Click(sender As Object, e As EventArgs) Handles btnLab.Click
        Me.txtMainMenu.Text = UCase("LAB")
        Me.pnlSubSales.Visible = True
        ShowTableByLocations(Me.txtMainMenu.Text, 0)
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Clicking this picture hides the submenu panel.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Call Me.pnlSubSales.Hide()
    End Sub
End Class
