Public Class frmIPDMiscPayment
    Dim StrSql As String
    ''' <summary>
    ''' Identifies the payment being posted; a caller sets it before opening in Mode 2, and in new
    ''' mode cmdPaid_Click assigns a fresh value.
    ''' </summary>
    Public lPaymentID As Long
    Dim lPaymentNo As Long
    ''' <summary>
    ''' Mode 2 edits an existing payment and any other value is reset to 1 (new) on load; lTransID
    ''' and lPaymentTrans are copied into every inserted row.
    ''' </summary>
    Public lTransID As Long, Mode As Short, lPaymentTrans As String
    ''' <summary>
    ''' Receipt label written to the oldReceiptNo column of each row of this payment.
    ''' </summary>
    Dim lIPDSrNO As String
    Private Sub frmIPDMiscPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim StrSql As String
        StrSql = "SELECT      PYTMODEID,  PYTTYPE FROM    paymentmode "
        ' The combo shows PYTTYPE and its SelectedValue is PYTMODEID, which later lands in hidden
        ' grid cell 1 and is saved as PaymentModeID.
        objFun.FillCombo(StrSql, ComboBox1, "PYTTYPE", "PYTMODEID")
        If Mode = 2 Then
            Mode = 2
        Else
            Mode = 1
        End If
    End Sub

    ''' <summary>
    ''' Validates the entry, fixes the PaymentID and receipt numbers, then inserts one PAYMENTDETAIL
    ''' row per grid line, all sharing the same PaymentID and ReceiptNo.
    ''' </summary>
    Private Sub cmdPaid_Click(sender As Object, e As EventArgs) Handles cmdPaid.Click
        Dim i As Integer
        ' The total is filled only by CalTotalPyt, so zero here means no positive amount was added
        ' to the grid.
        If Val(txtGrdPytTotal.Text) = 0 Then
            MsgBox("Please enter Payment details")
            Exit Sub
        End If
        If Len(Trim(txtPaymentRemarks.Text)) = 0 Then
            MsgBox("Payment Remarks not given")
            Exit Sub
        End If

        Dim mCommand As New MySql.Data.MySqlClient.MySqlCommand
        mCommand.Connection = adocn
        If Mode = 1 Then
            ' PaymentID is numbered across the whole table, while ReceiptNo restarts per branch
            ' and financial year.
            lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
            lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lIPDSrNO = "R" & Trim(objFun.Pad(lPaymentNo, 6, "L", "0"))
        Else
            ' Edit mode reads the stored receipt numbers before deleting, so re-inserted rows keep
            ' them; with no matching row, ExecuteScalar gives Nothing, Nothing & "" is "", and
            ' Val("") yields 0.
            mCommand.CommandText = "Select ReceiptNo from paymentdetail where paymentid=@PaymentID And Branchid=@Branchid Limit 1"
            mCommand.Parameters.AddWithValue("@PaymentID", lPaymentID)
            mCommand.Parameters.AddWithValue("@Branchid", Boid)
            lPaymentNo = Val(mCommand.ExecuteScalar() & "")
            mCommand.CommandText = "Select oldReceiptNo from paymentdetail where paymentid=@PaymentID And Branchid=@Branchid Limit 1"
            lIPDSrNO = mCommand.ExecuteScalar() & ""
            ' Every existing row of this payment in the branch is removed, so the grid fully
            ' replaces the earlier lines.
            StrSql = "Delete from paymentdetail where paymentid=" & lPaymentID & " And Branchid=" & Boid
            mCommand.CommandText = StrSql
            mCommand.ExecuteNonQuery()
        End If

        If DataGridView3.Rows.Count > 0 Then
            For i = 0 To DataGridView3.RowCount - 1
                ' Lines whose amount in cell 3 is zero or negative are not saved.
                If Val(DataGridView3.Rows(i).Cells(3).Value) > 0 Then

                    StrSql = "INSERT INTO  PAYMENTDETAIL ( TRANSID,PaymentID,  PaymentTypeID,PaymentModeID,"
                    StrSql &= "   PAIDAMOUNT, CHQNO,  "
                    StrSql &= "   BANKNAME,  "
                    StrSql &= "   RECEIPTNO, PYTTIME,"
                    StrSql &= "   CCHOLDERNAME, CCEXPIRY,BRANCHID,EDATE,"
                    StrSql &= "  oldReceiptNo,RPREFIX,ReceiptDate,PytRemarks,UserId,TRANSNAME,cFyId) "
                    StrSql &= "  VALUES "
                    ' PaymentTypeID is the same for every line; the mode id comes from hidden cell
                    ' 1, while cheque, bank and card columns get the constants 0 and '-'.
                    StrSql &= "  (" & Val(lTransID) & "," & Val(lPaymentID) & "," & lDefaultPaymentTypteID & ", " & Val(DataGridView3.Rows(i).Cells(1).Value) & ", "
                    StrSql &= "  " & Val(DataGridView3.Rows(i).Cells(3).Value) & ",0,"
                    StrSql &= " '-', "
                    StrSql &= "  " & lPaymentNo & ", '" & Trim(Format(Now, "HH:mm")) & "',"
                    StrSql &= "   '-','-'," & Boid & ", '" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "','" & lIPDSrNO & "',"
                    ' ReceiptDate is taken from dtpkChqDate and RPREFIX is always 'IPD'.
                    StrSql &= "   'IPD','" & Format(dtpkChqDate.Value, DateFormatMySqlSave) & "',@PytRemarks," & lUserId & ",@TransName," & lFyId & " )  "
                    mCommand.CommandText = StrSql
                    ' The command object is reused, so parameters are cleared on each pass, which
                    ' also drops the @PaymentID and @Branchid values added in edit mode.
                    mCommand.Parameters.Clear()
                    mCommand.Parameters.AddWithValue("@PytRemarks", Trim(txtPaymentRemarks.Text))
                    mCommand.Parameters.AddWithValue("@TransName", Trim(lPaymentTrans))
                    mCommand.ExecuteNonQuery()
                End If
            Next i
        End If
        MsgBox("Payment Posted ", MsgBoxStyle.Information)
        Me.Close()

    End Sub

    Private Sub frmIPDMiscPayment_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, objFun.KeyPressed is given the active control and its result is sent as
            ' keystrokes.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    ''' <summary>
    ''' pPaidAmt is a Double, so an amount is kept as typed: 150.75 is stored as 150.75.
    ''' </summary>
    Private Sub FillPytGrid(ByVal lSr As Integer, pPayModeID As Integer, pPayMode As String, pPaidAmt As Double, pChqNo As Long, pChDt As Date, pCardNo As String, pCardHolderName As String, pCardExpiry As String)
        ' Any statement that fails is skipped and execution continues with the next one.
        On Error Resume Next
        ' Four text columns hold serial, mode id, mode name and amount; the image column added
        ' below becomes index 4.
        DataGridView3.ColumnCount = 4
        DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView3.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim clmImage As DataGridViewImageColumn
        Dim imgDel As Image
        Dim Padding As System.Windows.Forms.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        DataGridView3.RowTemplate.DefaultCellStyle.Padding = Padding
        objFun.SetGridRowHeight(DataGridView3)
        ' Cell order is relied on elsewhere: cell 1 is saved as PaymentModeID, and cell 3 is
        ' summed into the total and saved as PAIDAMOUNT. One value per column: under Mono extra
        ' values become extra cells, which the image column added below then cannot paint.
        Dim row As String() = New String() {lSr, pPayModeID, pPayMode, pPaidAmt}
        DataGridView3.Rows.Add(row)
        clmImage = New DataGridViewImageColumn()
        Using lTmpImage As Image = Image.FromFile(lImgFolderPath + "delete.png")
            imgDel = New Bitmap(lTmpImage)
        End Using
        clmImage.Image = imgDel
        Me.DataGridView3.Columns.Add(clmImage)
        clmImage.HeaderText = "Image"
        clmImage.Name = "img"

        ' Serial and mode id stay hidden; the rest are percentages of grid width, e.g. a 500-pixel
        ' grid gives 200, 100 and 75.
        DataGridView3.Columns(0).Width = 0
        DataGridView3.Columns(1).Width = 0
        DataGridView3.Columns(2).Width = DataGridView3.Width * 40 / 100
        DataGridView3.Columns(3).Width = DataGridView3.Width * 20 / 100
        DataGridView3.Columns(4).Width = DataGridView3.Width * 15 / 100

        DataGridView3.Columns(0).Visible = False
        DataGridView3.Columns(1).Visible = False

        DataGridView3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridView3.BackgroundColor = Color.WhiteSmoke
        DataGridView3.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView3.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView3.AllowUserToResizeColumns = False
        DataGridView3.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView3.DefaultCellStyle.Font = New Font("Arial Narrow", 10)
    End Sub

    ''' <summary>
    ''' Rebuilds the total from scratch by summing cell 3 of every row, e.g. rows of 100 and 50.5
    ''' give 150.5.
    ''' </summary>
    Private Sub CalTotalPyt()
        Dim i As Integer, lTotalPaid As Double
        lTotalPaid = 0
        For i = 0 To DataGridView3.Rows.Count - 1
            lTotalPaid += Val(DataGridView3.Rows(i).Cells(3).Value)
        Next i
        txtGrdPytTotal.Text = lTotalPaid
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub cmdAddtoGrid_Click(sender As Object, e As EventArgs) Handles cmdAddtoGrid.Click
        If Val(txtPytPaidAmt.Text) > 0 Then
            ' The serial is the current row count plus one; only serial, mode id, mode name and
            ' amount reach the grid, the cheque and card arguments are not stored in it.
            FillPytGrid(DataGridView3.RowCount + 1, ComboBox1.SelectedValue, ComboBox1.Text, Val(txtPytPaidAmt.Text), Val(txtChqNo.Text), dtpkChqDate.Value, Val(txtCardNo.Text), txtCardHolderName.Text, dtpkCardExpiry.Value)
            CalTotalPyt()
            ' The amount box is cleared after each add so the same amount is not entered twice by
            ' accident.
            txtPytPaidAmt.Text = ""
        End If

    End Sub
End Class
