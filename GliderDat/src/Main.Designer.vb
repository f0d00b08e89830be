<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.MenuStripGliderDat = New System.Windows.Forms.MenuStrip
        Me.FilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditGliderDatasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadDatasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DiagrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrueAirSpeedTASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedPolarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GlidingNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VavgVoptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VavgVoptVmetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VavgCRVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CirclePolarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClimbRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CRAnalysisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurvesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BallastCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlightPlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BallastResearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlaneDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuStripGliderDat.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripGliderDat
        '
        Me.MenuStripGliderDat.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilesToolStripMenuItem, Me.DiagrammToolStripMenuItem, Me.CurvesToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.ManualToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.MenuStripGliderDat.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripGliderDat.Name = "MenuStripGliderDat"
        Me.MenuStripGliderDat.Size = New System.Drawing.Size(768, 24)
        Me.MenuStripGliderDat.TabIndex = 1
        Me.MenuStripGliderDat.Text = "MenuStrip1"
        '
        'FilesToolStripMenuItem
        '
        Me.FilesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditGliderDatasToolStripMenuItem, Me.ReloadDatasToolStripMenuItem})
        Me.FilesToolStripMenuItem.Name = "FilesToolStripMenuItem"
        Me.FilesToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.FilesToolStripMenuItem.Text = "Files"
        '
        'EditGliderDatasToolStripMenuItem
        '
        Me.EditGliderDatasToolStripMenuItem.Name = "EditGliderDatasToolStripMenuItem"
        Me.EditGliderDatasToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.EditGliderDatasToolStripMenuItem.Text = "Edit Glider Datas"
        '
        'ReloadDatasToolStripMenuItem
        '
        Me.ReloadDatasToolStripMenuItem.Name = "ReloadDatasToolStripMenuItem"
        Me.ReloadDatasToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ReloadDatasToolStripMenuItem.Text = "Reload Datas"
        '
        'DiagrammToolStripMenuItem
        '
        Me.DiagrammToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrueAirSpeedTASToolStripMenuItem, Me.SpeedPolarToolStripMenuItem, Me.GlidingNumberToolStripMenuItem, Me.VavgVoptToolStripMenuItem, Me.VavgVoptVmetToolStripMenuItem, Me.VavgCRVToolStripMenuItem, Me.DetourToolStripMenuItem, Me.CirclePolarToolStripMenuItem, Me.ClimbRateToolStripMenuItem, Me.CRAnalysisToolStripMenuItem})
        Me.DiagrammToolStripMenuItem.Name = "DiagrammToolStripMenuItem"
        Me.DiagrammToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.DiagrammToolStripMenuItem.Text = "Diagramm"
        '
        'TrueAirSpeedTASToolStripMenuItem
        '
        Me.TrueAirSpeedTASToolStripMenuItem.Name = "TrueAirSpeedTASToolStripMenuItem"
        Me.TrueAirSpeedTASToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TrueAirSpeedTASToolStripMenuItem.Text = "True Air Speed (TAS)"
        '
        'SpeedPolarToolStripMenuItem
        '
        Me.SpeedPolarToolStripMenuItem.Name = "SpeedPolarToolStripMenuItem"
        Me.SpeedPolarToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SpeedPolarToolStripMenuItem.Text = "Speed Polar"
        '
        'GlidingNumberToolStripMenuItem
        '
        Me.GlidingNumberToolStripMenuItem.Name = "GlidingNumberToolStripMenuItem"
        Me.GlidingNumberToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.GlidingNumberToolStripMenuItem.Text = "Glide Ratio"
        '
        'VavgVoptToolStripMenuItem
        '
        Me.VavgVoptToolStripMenuItem.Name = "VavgVoptToolStripMenuItem"
        Me.VavgVoptToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.VavgVoptToolStripMenuItem.Text = "Vavg - Vopt"
        '
        'VavgVoptVmetToolStripMenuItem
        '
        Me.VavgVoptVmetToolStripMenuItem.Name = "VavgVoptVmetToolStripMenuItem"
        Me.VavgVoptVmetToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.VavgVoptVmetToolStripMenuItem.Text = "Vavg - Vopt - Vmet"
        '
        'VavgCRVToolStripMenuItem
        '
        Me.VavgCRVToolStripMenuItem.Name = "VavgCRVToolStripMenuItem"
        Me.VavgCRVToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.VavgCRVToolStripMenuItem.Text = "Vavg(CR,V)"
        '
        'DetourToolStripMenuItem
        '
        Me.DetourToolStripMenuItem.Name = "DetourToolStripMenuItem"
        Me.DetourToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.DetourToolStripMenuItem.Text = "Detour"
        '
        'CirclePolarToolStripMenuItem
        '
        Me.CirclePolarToolStripMenuItem.Name = "CirclePolarToolStripMenuItem"
        Me.CirclePolarToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CirclePolarToolStripMenuItem.Text = "Circle Polar"
        '
        'ClimbRateToolStripMenuItem
        '
        Me.ClimbRateToolStripMenuItem.Name = "ClimbRateToolStripMenuItem"
        Me.ClimbRateToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ClimbRateToolStripMenuItem.Text = "Climb Rate"
        '
        'CRAnalysisToolStripMenuItem
        '
        Me.CRAnalysisToolStripMenuItem.Name = "CRAnalysisToolStripMenuItem"
        Me.CRAnalysisToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CRAnalysisToolStripMenuItem.Text = "CR Analysis"
        '
        'CurvesToolStripMenuItem
        '
        Me.CurvesToolStripMenuItem.Name = "CurvesToolStripMenuItem"
        Me.CurvesToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.CurvesToolStripMenuItem.Text = "Curves"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BallastCalculatorToolStripMenuItem, Me.FlightPlanToolStripMenuItem, Me.BallastResearchToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'BallastCalculatorToolStripMenuItem
        '
        Me.BallastCalculatorToolStripMenuItem.Name = "BallastCalculatorToolStripMenuItem"
        Me.BallastCalculatorToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BallastCalculatorToolStripMenuItem.Text = "Ballast Calculator"
        '
        'FlightPlanToolStripMenuItem
        '
        Me.FlightPlanToolStripMenuItem.Name = "FlightPlanToolStripMenuItem"
        Me.FlightPlanToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.FlightPlanToolStripMenuItem.Text = "Flightplanner"
        '
        'BallastResearchToolStripMenuItem
        '
        Me.BallastResearchToolStripMenuItem.Name = "BallastResearchToolStripMenuItem"
        Me.BallastResearchToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BallastResearchToolStripMenuItem.Text = "Ballast Research"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ManualToolStripMenuItem.Text = "Manual"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 616)
        Me.Controls.Add(Me.MenuStripGliderDat)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStripGliderDat
        Me.Name = "Main"
        Me.Text = "ShowGliderDat 1.5"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStripGliderDat.ResumeLayout(False)
        Me.MenuStripGliderDat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripGliderDat As System.Windows.Forms.MenuStrip
    Friend WithEvents FilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditGliderDatasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiagrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrueAirSpeedTASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurvesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaneDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SpeedPolarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlidingNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VavgVoptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VavgCRVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BallastCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CirclePolarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClimbRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CRAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FlightPlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadDatasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VavgVoptVmetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BallastResearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
