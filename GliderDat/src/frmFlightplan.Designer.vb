<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFlightplan
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.coPlane = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.coBallast = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.coFL = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtWind = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWW = New System.Windows.Forms.TextBox()
        Me.dgvFPL = New System.Windows.Forms.DataGridView()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ballast = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoehe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dir = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Vm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.V = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tgl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tges = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VRG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.metCR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.R0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.a = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStripFPL = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZeileLoeschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeileHinzufuegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseGapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectedCellsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.picWind = New System.Windows.Forms.PictureBox()
        Me.picFPL = New System.Windows.Forms.PictureBox()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.OpenFileDia = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDia = New System.Windows.Forms.SaveFileDialog()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnClipboard = New System.Windows.Forms.Button()
        Me.liVariants = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAddVariants = New System.Windows.Forms.Button()
        Me.btnDeleteVariant = New System.Windows.Forms.Button()
        Me.btnLoadFile = New System.Windows.Forms.Button()
        Me.OpenFileFPL = New System.Windows.Forms.OpenFileDialog()
        Me.btnSpecial = New System.Windows.Forms.Button()
        Me.chkCRfromLift = New System.Windows.Forms.CheckBox()
        Me.btnOptBallast = New System.Windows.Forms.Button()
        Me.UserDia = New UserDiagramm.UserDiagramm()
        Me.chkVR = New System.Windows.Forms.CheckBox()
        Me.btnTaskData = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dgvFPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripFPL.SuspendLayout()
        CType(Me.picWind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Plane:"
        '
        'coPlane
        '
        Me.coPlane.FormattingEnabled = True
        Me.coPlane.Location = New System.Drawing.Point(77, 10)
        Me.coPlane.Name = "coPlane"
        Me.coPlane.Size = New System.Drawing.Size(103, 23)
        Me.coPlane.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ballast:"
        '
        'coBallast
        '
        Me.coBallast.FormattingEnabled = True
        Me.coBallast.Items.AddRange(New Object() {"100", "75", "50", "25", "0"})
        Me.coBallast.Location = New System.Drawing.Point(95, 39)
        Me.coBallast.Name = "coBallast"
        Me.coBallast.Size = New System.Drawing.Size(48, 23)
        Me.coBallast.TabIndex = 3
        Me.coBallast.Text = "100"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(162, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "%"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Flight Level:"
        '
        'coFL
        '
        Me.coFL.FormattingEnabled = True
        Me.coFL.Items.AddRange(New Object() {"0", "500", "1000", "1500", "2000", "2500", "3000"})
        Me.coFL.Location = New System.Drawing.Point(87, 68)
        Me.coFL.Name = "coFL"
        Me.coFL.Size = New System.Drawing.Size(56, 23)
        Me.coFL.TabIndex = 6
        Me.coFL.Text = "1000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(162, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "m"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Wind:"
        '
        'txtWind
        '
        Me.txtWind.Location = New System.Drawing.Point(77, 110)
        Me.txtWind.Name = "txtWind"
        Me.txtWind.Size = New System.Drawing.Size(66, 21)
        Me.txtWind.TabIndex = 9
        Me.txtWind.Text = "0"
        Me.txtWind.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(149, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "km/h"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "From:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(149, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "°"
        '
        'txtWW
        '
        Me.txtWW.Location = New System.Drawing.Point(77, 139)
        Me.txtWW.Name = "txtWW"
        Me.txtWW.Size = New System.Drawing.Size(66, 21)
        Me.txtWW.TabIndex = 12
        Me.txtWW.Text = "0"
        Me.txtWW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dgvFPL
        '
        Me.dgvFPL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFPL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Typ, Me.Ballast, Me.FL, Me.Dist, Me.Hoehe, Me.Dir, Me.CR, Me.Vm, Me.MC, Me.V, Me.Column1, Me.tst, Me.tgl, Me.tges, Me.VRG, Me.FG, Me.metCR, Me.R0, Me.a})
        Me.dgvFPL.ContextMenuStrip = Me.ContextMenuStripFPL
        Me.dgvFPL.Location = New System.Drawing.Point(2, 356)
        Me.dgvFPL.Name = "dgvFPL"
        Me.dgvFPL.AllowUserToAddRows = False
        Me.dgvFPL.Size = New System.Drawing.Size(864, 287)
        Me.dgvFPL.TabIndex = 14
        '
        'Typ
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Typ.DefaultCellStyle = DataGridViewCellStyle1
        Me.Typ.HeaderText = "Type"
        Me.Typ.Name = "Typ"
        Me.Typ.Width = 40
        '
        'Ballast
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Ballast.DefaultCellStyle = DataGridViewCellStyle2
        Me.Ballast.HeaderText = "Ballast"
        Me.Ballast.Name = "Ballast"
        Me.Ballast.Width = 50
        '
        'FL
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.FL.DefaultCellStyle = DataGridViewCellStyle3
        Me.FL.HeaderText = "FL"
        Me.FL.Name = "FL"
        Me.FL.Width = 50
        '
        'Dist
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Dist.DefaultCellStyle = DataGridViewCellStyle4
        Me.Dist.HeaderText = "Distance"
        Me.Dist.Name = "Dist"
        Me.Dist.Width = 80
        '
        'Hoehe
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Hoehe.DefaultCellStyle = DataGridViewCellStyle5
        Me.Hoehe.HeaderText = "Height"
        Me.Hoehe.Name = "Hoehe"
        Me.Hoehe.Width = 50
        '
        'Dir
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Dir.DefaultCellStyle = DataGridViewCellStyle6
        Me.Dir.HeaderText = "Direction"
        Me.Dir.Name = "Dir"
        Me.Dir.Width = 58
        '
        'CR
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "0.00"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.CR.DefaultCellStyle = DataGridViewCellStyle7
        Me.CR.HeaderText = "CR"
        Me.CR.Name = "CR"
        Me.CR.Width = 45
        '
        'Vm
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Vm.DefaultCellStyle = DataGridViewCellStyle8
        Me.Vm.HeaderText = "Vmet"
        Me.Vm.Name = "Vm"
        Me.Vm.Width = 50
        '
        'MC
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.MC.DefaultCellStyle = DataGridViewCellStyle9
        Me.MC.HeaderText = "MC"
        Me.MC.Name = "MC"
        Me.MC.Width = 45
        '
        'V
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.V.DefaultCellStyle = DataGridViewCellStyle10
        Me.V.HeaderText = "V"
        Me.V.Name = "V"
        Me.V.Width = 50
        '
        'Column1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column1.HeaderText = "GN"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'tst
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.tst.DefaultCellStyle = DataGridViewCellStyle12
        Me.tst.HeaderText = "Tc"
        Me.tst.Name = "tst"
        Me.tst.Width = 60
        '
        'tgl
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.tgl.DefaultCellStyle = DataGridViewCellStyle13
        Me.tgl.HeaderText = "TG"
        Me.tgl.Name = "tgl"
        Me.tgl.Width = 60
        '
        'tges
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.tges.DefaultCellStyle = DataGridViewCellStyle14
        Me.tges.HeaderText = "Tt"
        Me.tges.Name = "tges"
        Me.tges.Width = 60
        '
        'VRG
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.VRG.DefaultCellStyle = DataGridViewCellStyle15
        Me.VRG.HeaderText = "Vavg"
        Me.VRG.Name = "VRG"
        Me.VRG.Width = 50
        '
        'FG
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FG.DefaultCellStyle = DataGridViewCellStyle16
        Me.FG.HeaderText = "FG"
        Me.FG.Name = "FG"
        Me.FG.Visible = False
        Me.FG.Width = 45
        '
        'metCR
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.metCR.DefaultCellStyle = DataGridViewCellStyle17
        Me.metCR.HeaderText = "Met.CR"
        Me.metCR.Name = "metCR"
        Me.metCR.Visible = False
        Me.metCR.Width = 60
        '
        'R0
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.R0.DefaultCellStyle = DataGridViewCellStyle18
        Me.R0.HeaderText = "R0"
        Me.R0.Name = "R0"
        Me.R0.Visible = False
        Me.R0.Width = 45
        '
        'a
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.a.DefaultCellStyle = DataGridViewCellStyle19
        Me.a.HeaderText = "a"
        Me.a.Name = "a"
        Me.a.Visible = False
        Me.a.Width = 45
        '
        'ContextMenuStripFPL
        '
        Me.ContextMenuStripFPL.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZeileLoeschenToolStripMenuItem, Me.ZeileHinzufuegenToolStripMenuItem, Me.CloseGapToolStripMenuItem, Me.ClearSelectedCellsToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolTSMenuItem})
        Me.ContextMenuStripFPL.Name = "ContextMenuStripFPL"
        Me.ContextMenuStripFPL.Size = New System.Drawing.Size(174, 142)
        '
        'ZeileLoeschenToolStripMenuItem
        '
        Me.ZeileLoeschenToolStripMenuItem.Name = "ZeileLoeschenToolStripMenuItem"
        Me.ZeileLoeschenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZeileLoeschenToolStripMenuItem.Text = "Delete Row"
        '
        'ZeileHinzufuegenToolStripMenuItem
        '
        Me.ZeileHinzufuegenToolStripMenuItem.Name = "ZeileHinzufuegenToolStripMenuItem"
        Me.ZeileHinzufuegenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ZeileHinzufuegenToolStripMenuItem.Text = "Add Row"
        '
        'CloseGapToolStripMenuItem
        '
        Me.CloseGapToolStripMenuItem.Name = "CloseGapToolStripMenuItem"
        Me.CloseGapToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CloseGapToolStripMenuItem.Text = "Close Gap"
        '
        'ClearSelectedCellsToolStripMenuItem
        '
        Me.ClearSelectedCellsToolStripMenuItem.Name = "ClearSelectedCellsToolStripMenuItem"
        Me.ClearSelectedCellsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ClearSelectedCellsToolStripMenuItem.Text = "Clear selected cells"
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(621, 649)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(79, 29)
        Me.btnCalculate.TabIndex = 15
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'picWind
        '
        Me.picWind.BackColor = System.Drawing.Color.White
        Me.picWind.Location = New System.Drawing.Point(14, 187)
        Me.picWind.Name = "picWind"
        Me.picWind.Size = New System.Drawing.Size(163, 163)
        Me.picWind.TabIndex = 16
        Me.picWind.TabStop = False
        '
        'picFPL
        '
        Me.picFPL.BackColor = System.Drawing.Color.White
        Me.picFPL.Location = New System.Drawing.Point(205, 10)
        Me.picFPL.Name = "picFPL"
        Me.picFPL.Size = New System.Drawing.Size(417, 340)
        Me.picFPL.TabIndex = 17
        Me.picFPL.TabStop = False
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Location = New System.Drawing.Point(115, 649)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(79, 29)
        Me.btnSpeichern.TabIndex = 18
        Me.btnSpeichern.Text = "Save"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(208, 649)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(79, 29)
        Me.btnLoad.TabIndex = 19
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'OpenFileDia
        '
        Me.OpenFileDia.FileName = "OpenFileDialog1"
        Me.OpenFileDia.Filter = "Planner|*.pln"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(18, 649)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(79, 29)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnClipboard
        '
        Me.btnClipboard.Location = New System.Drawing.Point(307, 649)
        Me.btnClipboard.Name = "btnClipboard"
        Me.btnClipboard.Size = New System.Drawing.Size(79, 29)
        Me.btnClipboard.TabIndex = 21
        Me.btnClipboard.Text = "Clipboard"
        Me.btnClipboard.UseVisualStyleBackColor = True
        '
        'liVariants
        '
        Me.liVariants.FormattingEnabled = True
        Me.liVariants.ItemHeight = 15
        Me.liVariants.Location = New System.Drawing.Point(628, 28)
        Me.liVariants.Name = "liVariants"
        Me.liVariants.Size = New System.Drawing.Size(227, 124)
        Me.liVariants.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(646, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 15)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Variants"
        '
        'btnAddVariants
        '
        Me.btnAddVariants.Location = New System.Drawing.Point(670, 214)
        Me.btnAddVariants.Name = "btnAddVariants"
        Me.btnAddVariants.Size = New System.Drawing.Size(138, 32)
        Me.btnAddVariants.TabIndex = 24
        Me.btnAddVariants.Text = "Add to Variants"
        Me.btnAddVariants.UseVisualStyleBackColor = True
        '
        'btnDeleteVariant
        '
        Me.btnDeleteVariant.Location = New System.Drawing.Point(670, 252)
        Me.btnDeleteVariant.Name = "btnDeleteVariant"
        Me.btnDeleteVariant.Size = New System.Drawing.Size(138, 32)
        Me.btnDeleteVariant.TabIndex = 25
        Me.btnDeleteVariant.Text = "Delete from Variants"
        Me.btnDeleteVariant.UseVisualStyleBackColor = True
        '
        'btnLoadFile
        '
        Me.btnLoadFile.Location = New System.Drawing.Point(404, 649)
        Me.btnLoadFile.Name = "btnLoadFile"
        Me.btnLoadFile.Size = New System.Drawing.Size(79, 29)
        Me.btnLoadFile.TabIndex = 26
        Me.btnLoadFile.Text = "Load File"
        Me.btnLoadFile.UseVisualStyleBackColor = True
        '
        'OpenFileFPL
        '
        Me.OpenFileFPL.FileName = "OpenFileDialog1"
        '
        'btnSpecial
        '
        Me.btnSpecial.Location = New System.Drawing.Point(630, 322)
        Me.btnSpecial.Name = "btnSpecial"
        Me.btnSpecial.Size = New System.Drawing.Size(97, 27)
        Me.btnSpecial.TabIndex = 27
        Me.btnSpecial.Text = "Show Special"
        Me.btnSpecial.UseVisualStyleBackColor = True
        '
        'chkCRfromLift
        '
        Me.chkCRfromLift.AutoSize = True
        Me.chkCRfromLift.Location = New System.Drawing.Point(752, 327)
        Me.chkCRfromLift.Name = "chkCRfromLift"
        Me.chkCRfromLift.Size = New System.Drawing.Size(91, 19)
        Me.chkCRfromLift.TabIndex = 28
        Me.chkCRfromLift.Text = "CR from Lift"
        Me.chkCRfromLift.UseVisualStyleBackColor = True
        '
        'btnOptBallast
        '
        Me.btnOptBallast.Enabled = False
        Me.btnOptBallast.Location = New System.Drawing.Point(513, 649)
        Me.btnOptBallast.Name = "btnOptBallast"
        Me.btnOptBallast.Size = New System.Drawing.Size(79, 29)
        Me.btnOptBallast.TabIndex = 29
        Me.btnOptBallast.Text = "Opt. Ballast"
        Me.btnOptBallast.UseVisualStyleBackColor = True
        '
        'UserDia
        '
        Me.UserDia.Location = New System.Drawing.Point(205, 10)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(417, 339)
        Me.UserDia.TabIndex = 30
        Me.UserDia.Visible = False
        '
        'chkVR
        '
        Me.chkVR.AutoSize = True
        Me.chkVR.Enabled = False
        Me.chkVR.Location = New System.Drawing.Point(752, 302)
        Me.chkVR.Name = "chkVR"
        Me.chkVR.Size = New System.Drawing.Size(88, 19)
        Me.chkVR.TabIndex = 31
        Me.chkVR.Text = "VR(Ballast)"
        Me.chkVR.UseVisualStyleBackColor = True
        '
        'btnTaskData
        '
        Me.btnTaskData.Location = New System.Drawing.Point(729, 649)
        Me.btnTaskData.Name = "btnTaskData"
        Me.btnTaskData.Size = New System.Drawing.Size(79, 29)
        Me.btnTaskData.TabIndex = 32
        Me.btnTaskData.Text = "Task Data"
        Me.btnTaskData.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(648, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 15)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(628, 173)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(222, 21)
        Me.txtDescription.TabIndex = 34
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 6)
        '
        'ToolTSMenuItem
        '
        Me.ToolTSMenuItem.Name = "ToolTSMenuItem"
        Me.ToolTSMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ToolTSMenuItem.Text = "Tools"
        '
        'frmFlightplan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 680)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnTaskData)
        Me.Controls.Add(Me.chkVR)
        Me.Controls.Add(Me.UserDia)
        Me.Controls.Add(Me.btnOptBallast)
        Me.Controls.Add(Me.chkCRfromLift)
        Me.Controls.Add(Me.btnSpecial)
        Me.Controls.Add(Me.btnLoadFile)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.liVariants)
        Me.Controls.Add(Me.btnClipboard)
        Me.Controls.Add(Me.picFPL)
        Me.Controls.Add(Me.btnDeleteVariant)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.btnAddVariants)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.picWind)
        Me.Controls.Add(Me.coPlane)
        Me.Controls.Add(Me.dgvFPL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtWW)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtWind)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.coFL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.coBallast)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFlightplan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flightplanner"
        CType(Me.dgvFPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripFPL.ResumeLayout(False)
        CType(Me.picWind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents coPlane As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents coBallast As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents coFL As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWind As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWW As System.Windows.Forms.TextBox
    Friend WithEvents dgvFPL As System.Windows.Forms.DataGridView
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents picWind As System.Windows.Forms.PictureBox
    Friend WithEvents picFPL As System.Windows.Forms.PictureBox
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents OpenFileDia As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDia As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripFPL As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ZeileLoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeileHinzufuegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClipboard As System.Windows.Forms.Button
    Friend WithEvents CloseGapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents liVariants As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnAddVariants As System.Windows.Forms.Button
    Friend WithEvents btnDeleteVariant As System.Windows.Forms.Button
    Friend WithEvents ClearSelectedCellsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLoadFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileFPL As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSpecial As System.Windows.Forms.Button
    Friend WithEvents chkCRfromLift As System.Windows.Forms.CheckBox
    Friend WithEvents btnOptBallast As System.Windows.Forms.Button
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents chkVR As System.Windows.Forms.CheckBox
    Friend WithEvents Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ballast As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dist As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoehe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dir As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents V As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tgl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tges As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VRG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents metCR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents R0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents a As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnTaskData As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTSMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
