<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdmin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.cmdDefaultUserMenu = New System.Windows.Forms.Button()
        Me.cmdDefaultReportMaster = New System.Windows.Forms.Button()
        Me.cmdCreateTable = New System.Windows.Forms.Button()
        Me.cmdAlterStatement = New System.Windows.Forms.Button()
        Me.cmdUpdateRegPaymentID = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(600, 56)
        Me.lblHdr.TabIndex = 0
        Me.lblHdr.Text = "Admin"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDefaultUserMenu
        '
        Me.cmdDefaultUserMenu.BackColor = System.Drawing.Color.White
        Me.cmdDefaultUserMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDefaultUserMenu.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdDefaultUserMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdDefaultUserMenu.Location = New System.Drawing.Point(150, 80)
        Me.cmdDefaultUserMenu.Name = "cmdDefaultUserMenu"
        Me.cmdDefaultUserMenu.Size = New System.Drawing.Size(300, 36)
        Me.cmdDefaultUserMenu.TabIndex = 1
        Me.cmdDefaultUserMenu.Text = "Default User Menu"
        Me.cmdDefaultUserMenu.UseVisualStyleBackColor = False
        '
        'cmdDefaultReportMaster
        '
        Me.cmdDefaultReportMaster.BackColor = System.Drawing.Color.White
        Me.cmdDefaultReportMaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDefaultReportMaster.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdDefaultReportMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdDefaultReportMaster.Location = New System.Drawing.Point(150, 130)
        Me.cmdDefaultReportMaster.Name = "cmdDefaultReportMaster"
        Me.cmdDefaultReportMaster.Size = New System.Drawing.Size(300, 36)
        Me.cmdDefaultReportMaster.TabIndex = 2
        Me.cmdDefaultReportMaster.Text = "Default Report Master"
        Me.cmdDefaultReportMaster.UseVisualStyleBackColor = False
        '
        'cmdCreateTable
        '
        Me.cmdCreateTable.BackColor = System.Drawing.Color.White
        Me.cmdCreateTable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCreateTable.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdCreateTable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdCreateTable.Location = New System.Drawing.Point(150, 180)
        Me.cmdCreateTable.Name = "cmdCreateTable"
        Me.cmdCreateTable.Size = New System.Drawing.Size(300, 36)
        Me.cmdCreateTable.TabIndex = 3
        Me.cmdCreateTable.Text = "Create Tables"
        Me.cmdCreateTable.UseVisualStyleBackColor = False
        '
        'cmdAlterStatement
        '
        Me.cmdAlterStatement.BackColor = System.Drawing.Color.White
        Me.cmdAlterStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlterStatement.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdAlterStatement.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdAlterStatement.Location = New System.Drawing.Point(150, 230)
        Me.cmdAlterStatement.Name = "cmdAlterStatement"
        Me.cmdAlterStatement.Size = New System.Drawing.Size(300, 36)
        Me.cmdAlterStatement.TabIndex = 4
        Me.cmdAlterStatement.Text = "Alter Tables (ends the program)"
        Me.cmdAlterStatement.UseVisualStyleBackColor = False
        '
        'cmdUpdateRegPaymentID
        '
        Me.cmdUpdateRegPaymentID.BackColor = System.Drawing.Color.White
        Me.cmdUpdateRegPaymentID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUpdateRegPaymentID.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdUpdateRegPaymentID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdUpdateRegPaymentID.Location = New System.Drawing.Point(150, 280)
        Me.cmdUpdateRegPaymentID.Name = "cmdUpdateRegPaymentID"
        Me.cmdUpdateRegPaymentID.Size = New System.Drawing.Size(300, 36)
        Me.cmdUpdateRegPaymentID.TabIndex = 5
        Me.cmdUpdateRegPaymentID.Text = "Update Registration Payment ID"
        Me.cmdUpdateRegPaymentID.UseVisualStyleBackColor = False
        '
        'frmAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(600, 340)
        Me.Controls.Add(Me.cmdUpdateRegPaymentID)
        Me.Controls.Add(Me.cmdAlterStatement)
        Me.Controls.Add(Me.cmdCreateTable)
        Me.Controls.Add(Me.cmdDefaultReportMaster)
        Me.Controls.Add(Me.cmdDefaultUserMenu)
        Me.Controls.Add(Me.lblHdr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAdmin"
        Me.Text = "frmAdmin"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents cmdDefaultUserMenu As System.Windows.Forms.Button
    Friend WithEvents cmdDefaultReportMaster As System.Windows.Forms.Button
    Friend WithEvents cmdCreateTable As System.Windows.Forms.Button
    Friend WithEvents cmdAlterStatement As System.Windows.Forms.Button
    Friend WithEvents cmdUpdateRegPaymentID As System.Windows.Forms.Button
End Class
