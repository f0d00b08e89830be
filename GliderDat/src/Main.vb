Imports System.IO
Imports System.Reflection

Public Class Main

    Private Sub EditGliderDatasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditGliderDatasToolStripMenuItem.Click
        ' A new editor window opens on every click. The other menu items reuse the form's default
        ' instance.
        Dim EditGliderCharts As New EditGlider

        ' Set the Parent Form of the Child window.
        EditGliderCharts.MdiParent = Me

        ' Display the new form.
        EditGliderCharts.Show()

    End Sub

    Private Sub TrueAirSpeedTASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrueAirSpeedTASToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmTAS.MdiParent = Me

        ' Display the new form.
        frmTAS.Show()

    End Sub

    Private Sub CurvesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurvesToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmCurves.MdiParent = Me

        ' Display the new form.
        frmCurves.Show()

    End Sub

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iPath As Integer
        Dim FullName As String
        Dim cmdLine As String
        cmdLine = System.Environment.CommandLine
        ' The text after the last double quote holds the arguments. With a quoted program path,
        ' "...exe" Flightplanner gives " Flightplanner", so args(0) is empty and args(1) is the
        ' first argument. Anything before a quoted argument is lost.
        iPath = cmdLine.LastIndexOf(""""c)
        cmdLine = cmdLine.Substring(iPath + 1)
        args = cmdLine.Split(" "c)
        Dim GliderDat, Dateiversion, Ort As String
        GliderDat = ""
        Dateiversion = ""
        Ort = ""
        GetInfo(GliderDat, Dateiversion, Ort)
        Dim str1 As String
        str1 = GliderDat & Dateiversion & Ort
        'Sicherstellen, dass der richtige Rechner die Datei anzeigt
        Dim sum As Integer, i, len As Integer
        ' The program ends without a message unless the character codes of the three GetInfo
        ' strings add up to 4948. Changing any of those strings changes the sum.
        sum = 0
        For i = 0 To str1.Length - 1
            sum = sum + Asc(str1.Substring(i, 1))
        Next i
        If sum <> 4948 Then End
        FullName = Directory.GetCurrentDirectory
        ' Plane files are found relative to the executable, not the working directory.
        FullName = Path.GetDirectoryName([Assembly].GetExecutingAssembly.Location)
        ' If the executable itself sits in a folder ending in \Datas, that folder is used
        ' directly.
        If FullName.Substring(FullName.Length - 6) <> "\Datas" Then FullName = FullName & "\Datas"
        If Not Directory.Exists(FullName) Then
            MessageBox.Show("Before using this program you must create a subfolder 'Datas' which must contain the plane files (*.pol)!")
            End
        End If
        Dim files() As String = Directory.GetFiles(FullName, "*.pol")
        len = files.Length
        ' With no .pol files, Planes and curve 1 keep whatever an earlier load left.
        If len = 0 Then
            MessageBox.Show("No planefiles (*.pol) found in " & FullName)
            Exit Sub
        End If
        ' ReDim without Preserve rebuilds every plane object. Planes(0) is the first file GetFiles
        ' returns, and that order is not guaranteed.
        ReDim Planes(len - 1)
        For i = 0 To len - 1
            Planes(i) = New clsPlane(files(i))
        Next i
        ' Curve 1 is reset to these defaults on every load and reload. Keep Leg in step with
        ' Ballast and FL.
        With Allgemein.Curves(1)
            .Plane = Allgemein.Planes(0)
            .Ballast = 100
            .FL = 0
            .Style = Drawing2D.DashStyle.Solid
            .Width = 2
            .Farbe = Color.Red
            .Aktiv = True
            .Leg = Allgemein.Planes(0).Name & ", B=100 %, FL=0 m"
        End With

        ' Flightplanner is the only argument recognized. Since Reload reruns this method, it
        ' reopens the flight planner too.
        If args.Length > 1 Then
            If args(1) = "Flightplanner" Then
                frmFlightplan.MdiParent = Me
                frmFlightplan.Show()
            End If
        End If

    End Sub

    Private Sub SpeedPolarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedPolarToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmSpeedPolar.MdiParent = Me

        ' Display the new form.
        frmSpeedPolar.Show()
    End Sub

    Private Sub GlidingNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlidingNumberToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmGlidingNumber.MdiParent = Me

        ' Display the new form.
        frmGlidingNumber.Show()

    End Sub

    Private Sub VavgVoptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VavgVoptToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmVavgVopt.MdiParent = Me

        ' Display the new form.
        frmVavgVopt.Show()

    End Sub

    Private Sub VavgCRVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VavgCRVToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmVavg_CR_V.MdiParent = Me

        ' Display the new form.
        frmVavg_CR_V.Show()

    End Sub

    Private Sub BallastCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BallastCalculatorToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmBallastCalculator.MdiParent = Me

        ' Display the new form.
        frmBallastCalculator.Show()

    End Sub

    Private Sub CirclePolarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CirclePolarToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmCirclePolar.MdiParent = Me

        ' Display the new form.
        frmCirclePolar.Show()

    End Sub

    Private Sub ClimbRateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClimbRateToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmClimbRate.MdiParent = Me

        ' Display the new form.
        frmClimbRate.Show()

    End Sub

    Private Sub CRAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRAnalysisToolStripMenuItem.Click
        ' Set the Parent Form of the Child window.
        frmCRAnalysis.MdiParent = Me

        ' Display the new form.
        frmCRAnalysis.Show()

    End Sub

    Private Sub FlightPlanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlightPlanToolStripMenuItem.Click
        frmFlightplan.MdiParent = Me
        frmFlightplan.Show()
    End Sub


    Private Sub ReloadDatasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadDatasToolStripMenuItem.Click
        ' Reload repeats the full startup, including the sum check and the curve 1 reset.
        Main_Load(sender, e)
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        frmInfo.MdiParent = Me
        frmInfo.Show()
    End Sub

    Private Sub ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        Dim s As String
        ' The manual must lie next to the executable. A missing file or no PDF viewer only shows
        ' the exception message.
        s = Application.StartupPath & "\ShowGliderDatManual.pdf"
        Try
            System.Diagnostics.Process.Start(s)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub DetourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetourToolStripMenuItem.Click
        frmDetour.MdiParent = Me
        frmDetour.Show()
    End Sub

    Private Sub VavgVoptVmetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VavgVoptVmetToolStripMenuItem.Click
        frmVavgVoptVmet.MdiParent = Me
        frmVavgVoptVmet.Show()
    End Sub

    Private Sub BallastResearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BallastResearchToolStripMenuItem.Click
        frmBallastResearch.MdiParent = Me
        frmBallastResearch.Show()
    End Sub
End Class
