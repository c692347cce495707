<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashBoardBilling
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashBoardBilling))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlItems = New System.Windows.Forms.Panel()
        Me.label1 = New System.Windows.Forms.Label()
        Me.cmdRegd = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdIPDDsrgM = New System.Windows.Forms.Button()
        Me.cmdOPDM = New System.Windows.Forms.Button()
        Me.cmdOPDD = New System.Windows.Forms.Button()
        Me.cmdIPDDsrgD = New System.Windows.Forms.Button()
        Me.cmdregM = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ChrtIPD = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChrtReg = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlItems.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.ChrtIPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ChrtReg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblHdr)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1137, 47)
        Me.Panel1.TabIndex = 126
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1094, 47)
        Me.lblHdr.TabIndex = 128
        Me.lblHdr.Text = "Dashboard"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox1.Image = Global.RenleTia.My.Resources.Resources.ICON_CERRARF
        Me.PictureBox1.Location = New System.Drawing.Point(1094, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 47)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pnlItems
        '
        Me.pnlItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlItems.Controls.Add(Me.Panel5)
        Me.pnlItems.Controls.Add(Me.label1)
        Me.pnlItems.Controls.Add(Me.cmdRegd)
        Me.pnlItems.Controls.Add(Me.Label8)
        Me.pnlItems.Controls.Add(Me.Label7)
        Me.pnlItems.Controls.Add(Me.Label4)
        Me.pnlItems.Controls.Add(Me.Label3)
        Me.pnlItems.Controls.Add(Me.Label2)
        Me.pnlItems.Controls.Add(Me.cmdIPDDsrgM)
        Me.pnlItems.Controls.Add(Me.cmdOPDM)
        Me.pnlItems.Controls.Add(Me.cmdOPDD)
        Me.pnlItems.Controls.Add(Me.cmdIPDDsrgD)
        Me.pnlItems.Controls.Add(Me.cmdregM)
        Me.pnlItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlItems.Location = New System.Drawing.Point(0, 47)
        Me.pnlItems.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlItems.Name = "pnlItems"
        Me.pnlItems.Size = New System.Drawing.Size(1137, 234)
        Me.pnlItems.TabIndex = 127
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Orange
        Me.label1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.label1.ForeColor = System.Drawing.Color.White
        Me.label1.Location = New System.Drawing.Point(22, 26)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(210, 18)
        Me.label1.TabIndex = 18
        Me.label1.Text = "Registration- Day View"
        '
        'cmdRegd
        '
        Me.cmdRegd.BackColor = System.Drawing.Color.Orange
        Me.cmdRegd.FlatAppearance.BorderSize = 0
        Me.cmdRegd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdRegd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdRegd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRegd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegd.ForeColor = System.Drawing.Color.White
        Me.cmdRegd.Image = CType(resources.GetObject("cmdRegd.Image"), System.Drawing.Image)
        Me.cmdRegd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRegd.Location = New System.Drawing.Point(12, 15)
        Me.cmdRegd.Name = "cmdRegd"
        Me.cmdRegd.Size = New System.Drawing.Size(220, 95)
        Me.cmdRegd.TabIndex = 27
        Me.cmdRegd.Text = "18-100"
        Me.cmdRegd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRegd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdRegd.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SlateGray
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(488, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(198, 18)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Pending Discharge "
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.DeepPink
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(488, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(198, 18)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Patients -Discharged"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Green
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(255, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(210, 18)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "OPD Billing -Month View"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gold
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(22, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(210, 18)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "OPD Billing -Day View"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Teal
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(255, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 18)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Registration-Month View"
        '
        'cmdIPDDsrgM
        '
        Me.cmdIPDDsrgM.BackColor = System.Drawing.Color.SlateGray
        Me.cmdIPDDsrgM.FlatAppearance.BorderSize = 0
        Me.cmdIPDDsrgM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdIPDDsrgM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdIPDDsrgM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdIPDDsrgM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIPDDsrgM.ForeColor = System.Drawing.Color.White
        Me.cmdIPDDsrgM.Image = CType(resources.GetObject("cmdIPDDsrgM.Image"), System.Drawing.Image)
        Me.cmdIPDDsrgM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIPDDsrgM.Location = New System.Drawing.Point(476, 15)
        Me.cmdIPDDsrgM.Name = "cmdIPDDsrgM"
        Me.cmdIPDDsrgM.Size = New System.Drawing.Size(220, 95)
        Me.cmdIPDDsrgM.TabIndex = 16
        Me.cmdIPDDsrgM.Text = " "
        Me.cmdIPDDsrgM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIPDDsrgM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIPDDsrgM.UseVisualStyleBackColor = False
        '
        'cmdOPDM
        '
        Me.cmdOPDM.BackColor = System.Drawing.Color.Green
        Me.cmdOPDM.FlatAppearance.BorderSize = 0
        Me.cmdOPDM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdOPDM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdOPDM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOPDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPDM.ForeColor = System.Drawing.Color.White
        Me.cmdOPDM.Image = CType(resources.GetObject("cmdOPDM.Image"), System.Drawing.Image)
        Me.cmdOPDM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOPDM.Location = New System.Drawing.Point(245, 126)
        Me.cmdOPDM.Name = "cmdOPDM"
        Me.cmdOPDM.Size = New System.Drawing.Size(220, 95)
        Me.cmdOPDM.TabIndex = 15
        Me.cmdOPDM.Text = " "
        Me.cmdOPDM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOPDM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOPDM.UseVisualStyleBackColor = False
        '
        'cmdOPDD
        '
        Me.cmdOPDD.BackColor = System.Drawing.Color.Gold
        Me.cmdOPDD.FlatAppearance.BorderSize = 0
        Me.cmdOPDD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdOPDD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdOPDD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOPDD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPDD.ForeColor = System.Drawing.Color.White
        Me.cmdOPDD.Image = CType(resources.GetObject("cmdOPDD.Image"), System.Drawing.Image)
        Me.cmdOPDD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOPDD.Location = New System.Drawing.Point(12, 126)
        Me.cmdOPDD.Name = "cmdOPDD"
        Me.cmdOPDD.Size = New System.Drawing.Size(220, 95)
        Me.cmdOPDD.TabIndex = 14
        Me.cmdOPDD.Text = " "
        Me.cmdOPDD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOPDD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOPDD.UseVisualStyleBackColor = False
        '
        'cmdIPDDsrgD
        '
        Me.cmdIPDDsrgD.BackColor = System.Drawing.Color.DeepPink
        Me.cmdIPDDsrgD.FlatAppearance.BorderSize = 0
        Me.cmdIPDDsrgD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdIPDDsrgD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdIPDDsrgD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIPDDsrgD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIPDDsrgD.ForeColor = System.Drawing.Color.White
        Me.cmdIPDDsrgD.Image = CType(resources.GetObject("cmdIPDDsrgD.Image"), System.Drawing.Image)
        Me.cmdIPDDsrgD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIPDDsrgD.Location = New System.Drawing.Point(478, 126)
        Me.cmdIPDDsrgD.Name = "cmdIPDDsrgD"
        Me.cmdIPDDsrgD.Size = New System.Drawing.Size(220, 95)
        Me.cmdIPDDsrgD.TabIndex = 11
        Me.cmdIPDDsrgD.Text = " "
        Me.cmdIPDDsrgD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdIPDDsrgD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdIPDDsrgD.UseVisualStyleBackColor = False
        '
        'cmdregM
        '
        Me.cmdregM.BackColor = System.Drawing.Color.Teal
        Me.cmdregM.FlatAppearance.BorderSize = 0
        Me.cmdregM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.cmdregM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.cmdregM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdregM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdregM.ForeColor = System.Drawing.Color.White
        Me.cmdregM.Image = CType(resources.GetObject("cmdregM.Image"), System.Drawing.Image)
        Me.cmdregM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdregM.Location = New System.Drawing.Point(245, 15)
        Me.cmdregM.Name = "cmdregM"
        Me.cmdregM.Size = New System.Drawing.Size(220, 95)
        Me.cmdregM.TabIndex = 7
        Me.cmdregM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdregM.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdregM.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 281)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1137, 254)
        Me.Panel2.TabIndex = 128
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ChrtIPD)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(634, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(503, 254)
        Me.Panel4.TabIndex = 1
        '
        'ChrtIPD
        '
        Me.ChrtIPD.BackColor = System.Drawing.SystemColors.Control
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.MajorGrid.Interval = 0.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisX.MinorGrid.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.AxisX.MinorTickMark.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.MajorGrid.Interval = 0.0R
        ChartArea1.AxisY.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisY.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.LightGray
        ChartArea1.AxisY.MinorGrid.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.AxisY.MinorTickMark.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea1.Name = "ChartArea1"
        ChartArea1.ShadowOffset = 2
        Me.ChrtIPD.ChartAreas.Add(ChartArea1)
        Me.ChrtIPD.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.BackColor = System.Drawing.SystemColors.Control
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Legend1.IsTextAutoFit = False
        Legend1.Name = "Legend1"
        Legend1.ShadowOffset = 5
        Me.ChrtIPD.Legends.Add(Legend1)
        Me.ChrtIPD.Location = New System.Drawing.Point(0, 0)
        Me.ChrtIPD.Margin = New System.Windows.Forms.Padding(2)
        Me.ChrtIPD.Name = "ChrtIPD"
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.RoyalBlue
        Series1.CustomProperties = "IsXAxisQuantitative=True"
        Series1.Font = New System.Drawing.Font("Century Gothic", 10.0!)
        Series1.IsValueShownAsLabel = True
        Series1.IsXValueIndexed = True
        Series1.Legend = "Legend1"
        Series1.MarkerColor = System.Drawing.Color.MidnightBlue
        Series1.MarkerImageTransparentColor = System.Drawing.Color.MidnightBlue
        Series1.MarkerSize = 10
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "IPD"
        Series1.ToolTip = "IPD : #VAL "
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Series2.BorderWidth = 3
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.Red
        Series2.CustomProperties = "IsXAxisQuantitative=True"
        Series2.Font = New System.Drawing.Font("Century Gothic", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series2.IsXValueIndexed = True
        Series2.Legend = "Legend1"
        Series2.MarkerColor = System.Drawing.Color.Red
        Series2.MarkerImageTransparentColor = System.Drawing.Color.Red
        Series2.MarkerSize = 10
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series2.Name = "Expenses"
        Series2.ToolTip = "Expenses : #VAL "
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.ChrtIPD.Series.Add(Series1)
        Me.ChrtIPD.Series.Add(Series2)
        Me.ChrtIPD.Size = New System.Drawing.Size(503, 254)
        Me.ChrtIPD.TabIndex = 12
        Me.ChrtIPD.Text = "Chart2"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ChrtReg)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(461, 254)
        Me.Panel3.TabIndex = 0
        '
        'ChrtReg
        '
        Me.ChrtReg.BackColor = System.Drawing.SystemColors.Control
        ChartArea2.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisX.IsMarginVisible = False
        ChartArea2.AxisX.MajorGrid.Interval = 0.0R
        ChartArea2.AxisX.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisX.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.LightGray
        ChartArea2.AxisX.MajorTickMark.LineColor = System.Drawing.Color.LightGray
        ChartArea2.AxisX.MinorGrid.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.AxisX.MinorTickMark.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea2.AxisY.IsMarginVisible = False
        ChartArea2.AxisY.MajorGrid.Interval = 0.0R
        ChartArea2.AxisY.MajorGrid.IntervalOffset = 0.0R
        ChartArea2.AxisY.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.DarkGray
        ChartArea2.AxisY.MajorTickMark.LineColor = System.Drawing.Color.LightGray
        ChartArea2.AxisY.MinorGrid.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.AxisY.MinorTickMark.LineColor = System.Drawing.Color.WhiteSmoke
        ChartArea2.Name = "ChartArea1"
        ChartArea2.ShadowOffset = 2
        Me.ChrtReg.ChartAreas.Add(ChartArea2)
        Me.ChrtReg.Dock = System.Windows.Forms.DockStyle.Fill
        Legend2.BackColor = System.Drawing.SystemColors.Control
        Legend2.DockedToChartArea = "ChartArea1"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend2.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Legend2.ShadowOffset = 5
        Me.ChrtReg.Legends.Add(Legend2)
        Me.ChrtReg.Location = New System.Drawing.Point(0, 0)
        Me.ChrtReg.Margin = New System.Windows.Forms.Padding(2)
        Me.ChrtReg.Name = "ChrtReg"
        Series3.BorderWidth = 3
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.RoyalBlue
        Series3.CustomProperties = "IsXAxisQuantitative=True"
        Series3.Font = New System.Drawing.Font("Century Gothic", 10.0!)
        Series3.IsValueShownAsLabel = True
        Series3.IsXValueIndexed = True
        Series3.Legend = "Legend1"
        Series3.MarkerColor = System.Drawing.Color.MidnightBlue
        Series3.MarkerImageTransparentColor = System.Drawing.Color.MidnightBlue
        Series3.MarkerSize = 10
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series3.Name = "IPD"
        Series3.ToolTip = "IPD : #VAL "
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Series4.BorderWidth = 3
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Color = System.Drawing.Color.Red
        Series4.CustomProperties = "IsXAxisQuantitative=True"
        Series4.Font = New System.Drawing.Font("Century Gothic", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series4.IsXValueIndexed = True
        Series4.Legend = "Legend1"
        Series4.MarkerColor = System.Drawing.Color.Red
        Series4.MarkerImageTransparentColor = System.Drawing.Color.Red
        Series4.MarkerSize = 10
        Series4.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series4.Name = "Expenses"
        Series4.ToolTip = "Expenses : #VAL "
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Double
        Me.ChrtReg.Series.Add(Series3)
        Me.ChrtReg.Series.Add(Series4)
        Me.ChrtReg.Size = New System.Drawing.Size(461, 254)
        Me.ChrtReg.TabIndex = 13
        Me.ChrtReg.Text = "Chart1"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DataGridView1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(704, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(433, 234)
        Me.Panel5.TabIndex = 28
        '
        'DataGridView1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeight = 31
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(12, 15)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Size = New System.Drawing.Size(409, 206)
        Me.DataGridView1.TabIndex = 72
        '
        'frmDashBoardBilling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1137, 564)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlItems)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDashBoardBilling"
        Me.Text = "DashBoardBilling"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlItems.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.ChrtIPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.ChrtReg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents pnlItems As System.Windows.Forms.Panel
    Friend WithEvents cmdregM As System.Windows.Forms.Button
    Friend WithEvents cmdOPDD As System.Windows.Forms.Button
    Friend WithEvents cmdIPDDsrgD As System.Windows.Forms.Button
    Friend WithEvents cmdIPDDsrgM As System.Windows.Forms.Button
    Friend WithEvents cmdOPDM As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChrtIPD As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChrtReg As System.Windows.Forms.DataVisualization.Charting.Chart
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdRegd As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
End Class
