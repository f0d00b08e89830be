<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditGlider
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditGlider))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFluFl = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtrefGF = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtmaxGF = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtminGF = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtIndex = New System.Windows.Forms.TextBox
        Me.coClass = New System.Windows.Forms.ComboBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvPolare = New System.Windows.Forms.DataGridView
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.V = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VS = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Avg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStripPolare = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZeileLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZeileEinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SaveFileDialogPolare = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialogPolare = New System.Windows.Forms.OpenFileDialog
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.optSpeedPolar = New System.Windows.Forms.RadioButton
        Me.optVopt = New System.Windows.Forms.RadioButton
        Me.optTabelle = New System.Windows.Forms.RadioButton
        Me.dgvTabelle = New System.Windows.Forms.DataGridView
        Me.St = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vopt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Vsink = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VR = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.picUnten = New System.Windows.Forms.PictureBox
        Me.picOben = New System.Windows.Forms.PictureBox
        Me.picRechts = New System.Windows.Forms.PictureBox
        Me.picLinks = New System.Windows.Forms.PictureBox
        Me.coSetStatus = New System.Windows.Forms.ComboBox
        Me.UserDia = New UserDiagramm.UserDiagramm
        Me.optmstr = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPolare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripPolare.SuspendLayout()
        CType(Me.dgvTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.picUnten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtFluFl)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtrefGF)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtmaxGF)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtminGF)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtIndex)
        Me.Panel1.Controls.Add(Me.coClass)
        Me.Panel1.Controls.Add(Me.txtName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(14, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(274, 200)
        Me.Panel1.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(178, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "kg/m2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(178, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "m2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(178, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "kg/m2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(178, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "kg/m2"
        '
        'txtFluFl
        '
        Me.txtFluFl.Location = New System.Drawing.Point(87, 168)
        Me.txtFluFl.Name = "txtFluFl"
        Me.txtFluFl.Size = New System.Drawing.Size(85, 20)
        Me.txtFluFl.TabIndex = 13
        Me.txtFluFl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "WingArea:"
        '
        'txtrefGF
        '
        Me.txtrefGF.Location = New System.Drawing.Point(87, 142)
        Me.txtrefGF.Name = "txtrefGF"
        Me.txtrefGF.Size = New System.Drawing.Size(85, 20)
        Me.txtrefGF.TabIndex = 11
        Me.txtrefGF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "refWingLoad:"
        '
        'txtmaxGF
        '
        Me.txtmaxGF.Location = New System.Drawing.Point(87, 114)
        Me.txtmaxGF.Name = "txtmaxGF"
        Me.txtmaxGF.Size = New System.Drawing.Size(85, 20)
        Me.txtmaxGF.TabIndex = 9
        Me.txtmaxGF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "maxWingLoad:"
        '
        'txtminGF
        '
        Me.txtminGF.Location = New System.Drawing.Point(87, 87)
        Me.txtminGF.Name = "txtminGF"
        Me.txtminGF.Size = New System.Drawing.Size(85, 20)
        Me.txtminGF.TabIndex = 7
        Me.txtminGF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "minWingLoad:"
        '
        'txtIndex
        '
        Me.txtIndex.Location = New System.Drawing.Point(87, 61)
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.Size = New System.Drawing.Size(85, 20)
        Me.txtIndex.TabIndex = 5
        Me.txtIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'coClass
        '
        Me.coClass.FormattingEnabled = True
        Me.coClass.Items.AddRange(New Object() {"Open", "18 m", "15 m", "Standard", "Club", "World", "School"})
        Me.coClass.Location = New System.Drawing.Point(87, 34)
        Me.coClass.Name = "coClass"
        Me.coClass.Size = New System.Drawing.Size(129, 21)
        Me.coClass.TabIndex = 4
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(87, 8)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(156, 20)
        Me.txtName.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Index:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Class:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'dgvPolare
        '
        Me.dgvPolare.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPolare.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPolare.ColumnHeadersHeight = 24
        Me.dgvPolare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPolare.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.V, Me.VS, Me.GN, Me.CR, Me.Avg})
        Me.dgvPolare.ContextMenuStrip = Me.ContextMenuStripPolare
        Me.dgvPolare.Location = New System.Drawing.Point(294, 25)
        Me.dgvPolare.Name = "dgvPolare"
        Me.dgvPolare.RowHeadersWidth = 30
        Me.dgvPolare.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPolare.Size = New System.Drawing.Size(383, 190)
        Me.dgvPolare.TabIndex = 1
        '
        'No
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "0"
        DataGridViewCellStyle2.NullValue = "1"
        Me.No.DefaultCellStyle = DataGridViewCellStyle2
        Me.No.Frozen = True
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.No.Width = 25
        '
        'V
        '
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.V.DefaultCellStyle = DataGridViewCellStyle3
        Me.V.HeaderText = "V [km/h]"
        Me.V.Name = "V"
        Me.V.Width = 55
        '
        'VS
        '
        DataGridViewCellStyle4.Format = "N3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.VS.DefaultCellStyle = DataGridViewCellStyle4
        Me.VS.HeaderText = "Vs [m/s]"
        Me.VS.Name = "VS"
        Me.VS.Width = 60
        '
        'GN
        '
        DataGridViewCellStyle5.Format = "N3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.GN.DefaultCellStyle = DataGridViewCellStyle5
        Me.GN.HeaderText = "GN [-]"
        Me.GN.Name = "GN"
        Me.GN.Width = 60
        '
        'CR
        '
        DataGridViewCellStyle6.Format = "N3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.CR.DefaultCellStyle = DataGridViewCellStyle6
        Me.CR.HeaderText = "CR [m/s]"
        Me.CR.Name = "CR"
        Me.CR.Width = 60
        '
        'Avg
        '
        DataGridViewCellStyle7.Format = "N3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Avg.DefaultCellStyle = DataGridViewCellStyle7
        Me.Avg.HeaderText = "Avg [km/h]"
        Me.Avg.Name = "Avg"
        Me.Avg.Width = 70
        '
        'ContextMenuStripPolare
        '
        Me.ContextMenuStripPolare.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeileLöschenToolStripMenuItem, Me.ZeileEinfügenToolStripMenuItem})
        Me.ContextMenuStripPolare.Name = "ContextMenuStripPolare"
        Me.ContextMenuStripPolare.Size = New System.Drawing.Size(150, 48)
        '
        'ZeileLöschenToolStripMenuItem
        '
        Me.ZeileLöschenToolStripMenuItem.Name = "ZeileLöschenToolStripMenuItem"
        Me.ZeileLöschenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ZeileLöschenToolStripMenuItem.Text = "Zeile löschen"
        '
        'ZeileEinfügenToolStripMenuItem
        '
        Me.ZeileEinfügenToolStripMenuItem.Name = "ZeileEinfügenToolStripMenuItem"
        Me.ZeileEinfügenToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ZeileEinfügenToolStripMenuItem.Text = "Zeile einfügen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(457, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Polar Datas"
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(20, 619)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(69, 29)
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(103, 619)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(76, 29)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(605, 619)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 29)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(197, 619)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(76, 29)
        Me.btnRefresh.TabIndex = 9
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'optSpeedPolar
        '
        Me.optSpeedPolar.AutoSize = True
        Me.optSpeedPolar.Checked = True
        Me.optSpeedPolar.Location = New System.Drawing.Point(279, 625)
        Me.optSpeedPolar.Name = "optSpeedPolar"
        Me.optSpeedPolar.Size = New System.Drawing.Size(83, 17)
        Me.optSpeedPolar.TabIndex = 11
        Me.optSpeedPolar.TabStop = True
        Me.optSpeedPolar.Text = "Speed Polar"
        Me.optSpeedPolar.UseVisualStyleBackColor = True
        '
        'optVopt
        '
        Me.optVopt.AutoSize = True
        Me.optVopt.Location = New System.Drawing.Point(377, 625)
        Me.optVopt.Name = "optVopt"
        Me.optVopt.Size = New System.Drawing.Size(47, 17)
        Me.optVopt.TabIndex = 12
        Me.optVopt.Text = "Vopt"
        Me.optVopt.UseVisualStyleBackColor = True
        '
        'optTabelle
        '
        Me.optTabelle.AutoSize = True
        Me.optTabelle.Location = New System.Drawing.Point(527, 625)
        Me.optTabelle.Name = "optTabelle"
        Me.optTabelle.Size = New System.Drawing.Size(52, 17)
        Me.optTabelle.TabIndex = 13
        Me.optTabelle.Text = "Table"
        Me.optTabelle.UseVisualStyleBackColor = True
        '
        'dgvTabelle
        '
        Me.dgvTabelle.AllowUserToAddRows = False
        Me.dgvTabelle.AllowUserToDeleteRows = False
        Me.dgvTabelle.AllowUserToResizeColumns = False
        Me.dgvTabelle.AllowUserToResizeRows = False
        Me.dgvTabelle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTabelle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.St, Me.Vopt, Me.Vsink, Me.GZ, Me.VR})
        Me.dgvTabelle.Location = New System.Drawing.Point(257, 271)
        Me.dgvTabelle.Name = "dgvTabelle"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTabelle.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTabelle.RowHeadersVisible = False
        Me.dgvTabelle.RowHeadersWidth = 20
        Me.dgvTabelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTabelle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTabelle.Size = New System.Drawing.Size(233, 328)
        Me.dgvTabelle.TabIndex = 14
        Me.dgvTabelle.Visible = False
        '
        'St
        '
        Me.St.HeaderText = "CR [m/s]"
        Me.St.Name = "St"
        Me.St.ReadOnly = True
        Me.St.Width = 40
        '
        'Vopt
        '
        Me.Vopt.HeaderText = "V [km/h]"
        Me.Vopt.Name = "Vopt"
        Me.Vopt.ReadOnly = True
        Me.Vopt.Width = 45
        '
        'Vsink
        '
        Me.Vsink.HeaderText = "Vs [m/s]"
        Me.Vsink.Name = "Vsink"
        Me.Vsink.ReadOnly = True
        Me.Vsink.Width = 40
        '
        'GZ
        '
        Me.GZ.HeaderText = "GN [-]"
        Me.GZ.Name = "GZ"
        Me.GZ.ReadOnly = True
        Me.GZ.Width = 45
        '
        'VR
        '
        Me.VR.HeaderText = "Avg [km/h]"
        Me.VR.Name = "VR"
        Me.VR.ReadOnly = True
        Me.VR.Width = 45
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.picUnten)
        Me.Panel2.Controls.Add(Me.picOben)
        Me.Panel2.Controls.Add(Me.picRechts)
        Me.Panel2.Controls.Add(Me.picLinks)
        Me.Panel2.Controls.Add(Me.coSetStatus)
        Me.Panel2.Location = New System.Drawing.Point(219, 221)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(245, 44)
        Me.Panel2.TabIndex = 18
        '
        'picUnten
        '
        Me.picUnten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picUnten.Image = CType(resources.GetObject("picUnten.Image"), System.Drawing.Image)
        Me.picUnten.Location = New System.Drawing.Point(200, 7)
        Me.picUnten.Name = "picUnten"
        Me.picUnten.Size = New System.Drawing.Size(28, 26)
        Me.picUnten.TabIndex = 22
        Me.picUnten.TabStop = False
        '
        'picOben
        '
        Me.picOben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picOben.Image = CType(resources.GetObject("picOben.Image"), System.Drawing.Image)
        Me.picOben.Location = New System.Drawing.Point(169, 7)
        Me.picOben.Name = "picOben"
        Me.picOben.Size = New System.Drawing.Size(25, 26)
        Me.picOben.TabIndex = 21
        Me.picOben.TabStop = False
        '
        'picRechts
        '
        Me.picRechts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picRechts.Image = CType(resources.GetObject("picRechts.Image"), System.Drawing.Image)
        Me.picRechts.Location = New System.Drawing.Point(138, 7)
        Me.picRechts.Name = "picRechts"
        Me.picRechts.Size = New System.Drawing.Size(25, 26)
        Me.picRechts.TabIndex = 20
        Me.picRechts.TabStop = False
        '
        'picLinks
        '
        Me.picLinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picLinks.Image = CType(resources.GetObject("picLinks.Image"), System.Drawing.Image)
        Me.picLinks.Location = New System.Drawing.Point(107, 7)
        Me.picLinks.Name = "picLinks"
        Me.picLinks.Size = New System.Drawing.Size(25, 26)
        Me.picLinks.TabIndex = 19
        Me.picLinks.TabStop = False
        '
        'coSetStatus
        '
        Me.coSetStatus.FormattingEnabled = True
        Me.coSetStatus.Items.AddRange(New Object() {"Move", "Zoom In", "Zoom Out", "", "", ""})
        Me.coSetStatus.Location = New System.Drawing.Point(3, 12)
        Me.coSetStatus.Name = "coSetStatus"
        Me.coSetStatus.Size = New System.Drawing.Size(85, 21)
        Me.coSetStatus.TabIndex = 18
        Me.coSetStatus.Text = "Move"
        '
        'UserDia
        '
        Me.UserDia.Location = New System.Drawing.Point(14, 271)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(663, 328)
        Me.UserDia.TabIndex = 3
        '
        'optmstr
        '
        Me.optmstr.AutoSize = True
        Me.optmstr.Location = New System.Drawing.Point(436, 625)
        Me.optmstr.Name = "optmstr"
        Me.optmstr.Size = New System.Drawing.Size(85, 17)
        Me.optmstr.TabIndex = 19
        Me.optmstr.TabStop = True
        Me.optmstr.Text = "2. Derivation"
        Me.optmstr.UseVisualStyleBackColor = True
        '
        'EditGlider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 656)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.optmstr)
        Me.Controls.Add(Me.dgvTabelle)
        Me.Controls.Add(Me.optVopt)
        Me.Controls.Add(Me.optTabelle)
        Me.Controls.Add(Me.optSpeedPolar)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.UserDia)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dgvPolare)
        Me.Name = "EditGlider"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditGlider"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvPolare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripPolare.ResumeLayout(False)
        CType(Me.dgvTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.picUnten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents coClass As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIndex As System.Windows.Forms.TextBox
    Friend WithEvents txtFluFl As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtrefGF As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtmaxGF As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtminGF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvPolare As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripPolare As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ZeileLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeileEinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Avg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialogPolare As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialogPolare As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents optSpeedPolar As System.Windows.Forms.RadioButton
    Friend WithEvents optVopt As System.Windows.Forms.RadioButton
    Friend WithEvents optTabelle As System.Windows.Forms.RadioButton
    Friend WithEvents dgvTabelle As System.Windows.Forms.DataGridView
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vopt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vsink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents coSetStatus As System.Windows.Forms.ComboBox
    Friend WithEvents picLinks As System.Windows.Forms.PictureBox
    Friend WithEvents picUnten As System.Windows.Forms.PictureBox
    Friend WithEvents picOben As System.Windows.Forms.PictureBox
    Friend WithEvents picRechts As System.Windows.Forms.PictureBox
    Friend WithEvents optmstr As System.Windows.Forms.RadioButton
End Class
