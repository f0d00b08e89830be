' Drives the flight planner form the way a user would and checks the grid, totals, dialogs and
' charts it produces. Each test builds a task file in the temp folder, starts Main with it as a
' command line argument, opens the planner from the menu and then clicks buttons and edits grid
' cells. The results are compared with values worked out from the task's numbers or from a
' clsPlane set to the same ballast and level. Cell addresses (row, column) are positional, so
' these tests depend on the grid's column order.
Imports System.Reflection

''' <summary>Tools > Flightplanner, started with a task file as from the command line.</summary>
Public Class FlightplanTests

    ''' <summary>
    ''' Lets a test call the protected OnKeyDown of a control through reflection, which sends the
    ''' key as if it had been typed.
    ''' </summary>
    Private Shared ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' A task of the simulator's format: take-off, start, one turnpoint 50 km north, the finish 30
    ''' km west of it. Start height 5000 stands for "base above the start".
    ''' </summary>
    Private Shared Function TaskFile(Optional ByVal startHeight As Integer = 5000) As String
        ' The "N" format gives 32 hex digits without hyphens, so every call writes a new file and
        ' tests never share or overwrite one.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "task " & Guid.NewGuid().ToString("N") & ".fpl")
        IO.File.WriteAllLines(file, {
            "[Version]", "Version=3000", "[Task]", "Landscape=Valley", "Count=4",
            "TPName0=Airfield", "TPPosX0=1000", "TPPosY0=-2000", "TPPosZ0=250",
            "TPName1=Start", "TPPosX1=0", "TPPosY1=0", "TPPosZ1=300", "TPHeight1=" & startHeight,
            "TPName2=North", "TPPosX2=0", "TPPosY2=50000", "TPPosZ2=350",
            "TPName3=Finish", "TPPosX3=-30000", "TPPosY3=50000", "TPPosZ3=1100",
            "[Weather]", "WindDir=270", "WindSpeed=5", "ThermalsTemp=24", "ThermalsDew=10",
            "ThermalsStrength=2", "ThermalsStrengthVariation=1", "ThermalsWidth=3",
            "ThermalsWidthVariation=0", "ThermalsActivity=4",
            "[Plane]", "Class=15 m", "Name=Racer 15", "Water=100"})
        Return file
    End Function

    ''' <summary>Starts as "GliderDat.exe Flightplanner task" does under Mono.</summary>
    Private Shared Function Planner(ByRef m As Main, Optional ByVal startHeight As Integer = 5000) As frmFlightplan
        m = Start({"GliderDat.exe", "Flightplanner", TaskFile(startHeight)})
        m.FlightPlanToolStripMenuItem.PerformClick()
        Return Child(Of frmFlightplan)(m)
    End Function

    ''' <summary>
    ''' Returns Nothing for an empty cell instead of failing on ToString, so asserts can test for
    ''' blank cells.
    ''' </summary>
    Private Shared Function Cell(ByVal f As frmFlightplan, ByVal row As Integer, ByVal col As Integer) As String
        Dim v As Object = f.dgvFPL.Rows(row).Cells(col).Value
        Return If(v Is Nothing, Nothing, v.ToString())
    End Function

    ''' <summary>
    ''' Returns the list from Answering. The tests expect it to be empty after a clean calculation,
    ''' or to hold the exact message text.
    ''' </summary>
    Private Shared Function Calculated(ByVal f As frmFlightplan) As List(Of String)
        Return Answering(Sub() f.btnCalculate.PerformClick())
    End Function

    ''' <summary>Racer 15 at the ballast and level the task gives.</summary>
    Private Shared Function TaskPlane() As clsPlane
        ' Ballast 38 and level 1900 match the values that TaskFileFillsTheForm expects the form to
        ' take from the task. The speeds computed here therefore match the form's.
        Dim p As New clsPlane(IO.Path.Combine(DataDir, "Racer_15.pol"))
        p.Ballast_FL(38, 1900)
        Return p
    End Function

    <Fact>
    Public Sub TaskFileFillsTheForm()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Assert.Equal("Racer 15", f.coPlane.Text)
               ' 100 l of water over (58 - 33) kg/m² × 10.5 m² is 38 %.
               Assert.Equal("38", f.coBallast.Text)
               ' Base (24 - 10) × 125 = 1750 m; level (300 + 1100 + 4/3 × 1750) / 2 rounded to 1900.
               Assert.Equal("1900", f.coFL.Text)
               ' WindSpeed=5 in m/s is shown in km/h: 5 × 3.6 = 18. It is formatted with the
               ' current culture's decimal separator.
               Assert.Equal((18).ToString("0.00"), f.txtWind.Text)
               Assert.Equal("270", f.txtWW.Text)
               Assert.Equal(4, f.dgvFPL.RowCount)
               ' The start row's height is the cloud base of 1750 m above the start's 300 m, which
               ' gives 2050.
               Assert.Equal("2050", Cell(f, 0, 4))
               Assert.Equal("Leg1", Cell(f, 1, 0))
               ' The leg from (0, 0) to (0, 50000) is 50 km, heading due north.
               Assert.Equal("50", Cell(f, 1, 3))
               Assert.Equal("360", Cell(f, 1, 5))
               Assert.Equal("2050", Cell(f, 1, 4))
               Assert.Equal("Leg2", Cell(f, 2, 0))
               Assert.Equal("30", Cell(f, 2, 3))
               Assert.Equal("90", Cell(f, 2, 5))
               ' Leg2 ends at the finish, so its height is the finish's TPPosZ of 1100.
               Assert.Equal("1100", Cell(f, 2, 4))
               ' Moderate thermals suggest CR and MC 2.
               Assert.Equal("2", Cell(f, 1, 6))
               Assert.Equal("2", Cell(f, 2, 8))
               ' Section rows carry the yellow back colour, and the total row is checked for cyan
               ' later.
               Assert.Equal(Color.Yellow, f.dgvFPL.Rows(1).DefaultCellStyle.BackColor)
           End Sub)
    End Sub

    <Fact>
    Public Sub TurnpointOneKeepsItsPlaceInTwelvePointTasks()
        Ui(Sub()
               ' Start 20 km east, 30 km north; every turnpoint after it 10 km further north.
               Dim file As String = TaskFile()
               ' Every TP line and the old Count are dropped. The twelve new points go in at index
               ' 4, after "Landscape=Valley", so they stay inside [Task] and come before
               ' [Weather].
               Dim lines As List(Of String) = IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("TP") AndAlso Not l.StartsWith("Count=")).ToList()
               Dim tps As New List(Of String) From {"Count=12", "TPPosX0=0", "TPPosY0=0", "TPPosZ0=250", "TPHeight1=5000"}
               For i As Integer = 1 To 11
                   ' The keys TPPosX10 and TPPosX11 begin with "TPPosX1". Leg 1 is 10 km at 360
                   ' only if turnpoint 1's own values are read. If TP11's Y of 130000 were taken
                   ' instead, the leg to TP2 at 40000 would be 90 km heading south.
                   tps.AddRange({"TPPosX" & i & "=20000", "TPPosY" & i & "=" & (20000 + 10000 * i), "TPPosZ" & i & "=300"})
               Next
               lines.InsertRange(4, tps)
               IO.File.WriteAllLines(file, lines)
               Dim m As Main = Start({"GliderDat.exe", "Flightplanner", file})
               m.FlightPlanToolStripMenuItem.PerformClick()
               Dim f As frmFlightplan = Child(Of frmFlightplan)(m)
               Assert.Equal({"10", "360"}, {Cell(f, 1, 3), Cell(f, 1, 5)})
               ' Loading the same file through the button must give the same first leg as the
               ' command line start did.
               Answering(Sub() f.btnLoadFile.PerformClick(), FileAnswer(file))
               Assert.Equal({"10", "360"}, {Cell(f, 1, 3), Cell(f, 1, 5)})
           End Sub)
    End Sub

    <Fact>
    Public Sub CalculateFillsRowsAndTotal()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Assert.Empty(Calculated(f))
               Dim p As clsPlane = TaskPlane()
               Dim vs As Double
               ' Leg 1 climbs, at the speed to fly for MC 2 and no Vmet.
               Assert.Equal(p.Vopt_St_vm(2, 0, vs), CDbl(Cell(f, 1, 9)), 6)
               ' Column 10 is the glide ratio at that speed: the km/h speed divided by 3.6 and
               ' then by the sink rate in m/s.
               Assert.Equal(CDbl(Cell(f, 1, 9)) / 3.6 / vs, CDbl(Cell(f, 1, 10)), 6)
               Assert.NotEqual("00:00:00", Cell(f, 1, 11))
               ' Leg 2 has height to spare: a final glide without climbing, faster than for MC 2.
               Assert.Equal("00:00:00", Cell(f, 2, 11))
               Assert.True(CDbl(Cell(f, 2, 8)) > 2)
               Dim total As Integer
               For r As Integer = 1 To 2
                   Dim t As Integer = HHMMSStoSek(Cell(f, r, 13))
                   ' Column 13 should equal column 11 plus column 12. ±1 s is allowed because each
                   ' time is rounded to whole seconds on its own.
                   Assert.InRange(t - HHMMSStoSek(Cell(f, r, 11)) - HHMMSStoSek(Cell(f, r, 12)), -1, 1)
                   total += t
               Next
               Assert.Equal("Total", Cell(f, 3, 0))
               ' 50 km plus 30 km.
               Assert.Equal("80.00", Cell(f, 3, 3))
               Assert.Equal(SekToHHMMSS(total), Cell(f, 3, 13))
               ' Average speed is distance over time: 80 km / total seconds × 3600 gives km/h.
               Assert.Equal((80 / total * 3600).ToString("0.00"), Cell(f, 3, 14))
               Assert.Equal(Color.Cyan, f.dgvFPL.Rows(3).DefaultCellStyle.BackColor)
               ' The course plot draws sections and legs without an error.
               Dim bmp As New Bitmap(f.picFPL.Width, f.picFPL.Height)
               Assert.Empty(Answering(Sub() f.picFPL.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))))
               ' FirstOrDefault returns 0 when no pixel matches. The assert therefore passes only
               ' if at least one red pixel was drawn.
               Assert.Equal(Color.Red.ToArgb(), Enumerable.Range(0, bmp.Width * bmp.Height).Select(Function(i) bmp.GetPixel(i Mod bmp.Width, i \ bmp.Width).ToArgb()).FirstOrDefault(Function(c) c = Color.Red.ToArgb()))
               ' A wind that is no number is drawn, and shown, as 0.
               f.txtWind.Text = "calm"
               ' Drawing the wind picture reads txtWind, and that read is what turns the text into
               ' 0.
               f.picWind.DrawToBitmap(New Bitmap(f.picWind.Width, f.picWind.Height), New Rectangle(0, 0, f.picWind.Width, f.picWind.Height))
               Assert.Equal("0", f.txtWind.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub MissingStartHeightAndClearKeepStartAndTotalRows()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               ' Clearing the start height must make Calculate report the message instead of
               ' computing.
               f.dgvFPL.Rows(0).Cells(4).Value = Nothing
               Assert.Equal({"First line must contain height!"}, Calculated(f))
               f.btnClear.PerformClick()
               ' Clear leaves only the start row and the total row.
               Assert.Equal(2, f.dgvFPL.RowCount)
               ' With the start row deleted, a task file still loads.
               f.dgvFPL.CurrentCell = f.dgvFPL.Rows(0).Cells(0)
               ' The current cell picks row 0, so the row delete removes the start row.
               f.ZeileLoeschenToolStripMenuItem.PerformClick()
               Assert.Equal(1, f.dgvFPL.RowCount)
               Answering(Sub() f.btnLoadFile.PerformClick(), FileAnswer(TaskFile()))
               Assert.Equal(4, f.dgvFPL.RowCount)
           End Sub)
    End Sub

    <Fact>
    Public Sub StartsWithoutArgumentsFromTheMenu()
        Ui(Sub()
               Dim m As Main = Start()
               m.FlightPlanToolStripMenuItem.PerformClick()
               Dim f As frmFlightplan = Child(Of frmFlightplan)(m)
               Assert.Equal(2, f.dgvFPL.RowCount)
               ' With no task file, the start row takes a height of 1000.
               Assert.Equal("1000", Cell(f, 0, 4))
               ' A section typed by hand is calculated and totalled.
               f.dgvFPL.Rows.Insert(1)
               For Each c In {3, 5, 6, 7, 8}
                   ' Each column in {3, 5, 6, 7, 8} gets the value at the same index in {20, 0, 2,
                   ' 0, 2}: 20 km, course 0, and 2 in each of columns 6 to 8.
                   f.dgvFPL.Rows(1).Cells(c).Value = {20, 0, 2, 0, 2}({3, 5, 6, 7, 8}.ToList().IndexOf(c))
               Next
               f.dgvFPL.Rows(1).Cells(0).Value = "Leg1"
               f.dgvFPL.Rows(1).Cells(4).Value = 1000
               Assert.Empty(Calculated(f))
               Assert.Equal("20.00", Cell(f, 2, 3))
               ' With a single section, the total's average speed must match the section's. Only
               ' the first four characters are compared to allow for rounding.
               Assert.Equal(Cell(f, 1, 14).Substring(0, 4), Cell(f, 2, 14).Substring(0, 4))
           End Sub)
    End Sub

    <Fact>
    Public Sub ClipboardInsertsSectionsAndCloseGapClosesThem()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               ' The text holds two sections of distance and course, 12.5 km at 270 and 8 km at
               ' 45, separated by slashes.
               Clipboard.SetText("12.5/270/8/45")
               f.dgvFPL.CurrentCell = f.dgvFPL.Rows(2).Cells(0)
               Assert.Empty(Answering(Sub() f.btnClipboard.PerformClick()))
               ' The two sections go in above the current row 2. Leg2 moves to row 4 and Total to
               ' row 5, so the grid has 6 rows.
               Assert.Equal(6, f.dgvFPL.RowCount)
               Assert.Equal({12.5, 270, 8, 45}, {CDbl(Cell(f, 2, 3)), CDbl(Cell(f, 2, 5)), CDbl(Cell(f, 3, 3)), CDbl(Cell(f, 3, 5))})
               ' The first inserted section takes on the height of the row above it, 2050.
               Assert.Equal("2050", Cell(f, 2, 4))
               Assert.Equal("Leg2", Cell(f, 4, 0))
               ' Row 3 is made to close the gap to Leg2: rows 2 and 3 add up to its vector.
               f.dgvFPL.CurrentCell = f.dgvFPL.Rows(3).Cells(0)
               f.CloseGapToolStripMenuItem.PerformClick()
               Dim x, y As Double
               For r As Integer = 2 To 3
                   x += CDbl(Cell(f, r, 3)) * Math.Sin(CDbl(Cell(f, r, 5)) * Math.PI / 180)
                   y += CDbl(Cell(f, r, 3)) * Math.Cos(CDbl(Cell(f, r, 5)) * Math.PI / 180)
               Next
               ' Summed as east and north parts with sin and cos, the two sections must give
               ' Leg2's 30 km at course 90: x = 30 and y = 0, to one decimal.
               Assert.Equal(30 * Math.Sin(Math.PI / 2), x, 1)
               Assert.Equal(0, y, 1)
               ' Leg2 is then rebuilt from its sections.
               Assert.Empty(Calculated(f))
               Assert.Equal(30.0, CDbl(Cell(f, 4, 3)), 1)
               ' Rebuilding Leg2 from its sections leaves the task distance at 50 + 30 km.
               Assert.Equal("80.00", Cell(f, 5, 3))
           End Sub)
    End Sub

    <Fact>
    Public Sub VariantsAreAddedLoadedRenamedAndDeleted()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Calculated(f)
               Dim total As String = Cell(f, 3, 13)
               f.btnAddVariants.PerformClick()
               ' A variant's list text is built from the total row's time (column 13) and average
               ' speed (column 14).
               Assert.Equal("V1_Tt: " & total & " sec_ Vavg: " & Cell(f, 3, 14) & " km/h", f.liVariants.Items(0))
               f.coBallast.Text = "0"
               Calculated(f)
               f.btnAddVariants.PerformClick()
               Assert.Equal(2, f.liVariants.Items.Count)
               f.btnClear.PerformClick()
               f.liVariants.SelectedIndex = 0
               ' Selecting the first variant and clicking it must restore its ballast, rows and
               ' total time, even after Clear and a second variant with no ballast.
               Assert.Empty(Answering(Sub() Clicked(f.liVariants)))
               Assert.Equal("38", f.coBallast.Text)
               Assert.Equal(4, f.dgvFPL.RowCount)
               Assert.Equal(total, Cell(f, 3, 13))
               f.txtDescription.Text = "Full water"
               ' Enter in the description box renames the selected variant to the box's text.
               GetType(Control).GetMethod("OnKeyDown", Hidden).Invoke(f.txtDescription, {New KeyEventArgs(Keys.Enter)})
               Assert.Equal("Full water", f.liVariants.Items(0))
               f.btnDeleteVariant.PerformClick()
               Assert.Single(f.liVariants.Items)
               ' Deleting the renamed first variant leaves the second, which keeps its V2_ prefix.
               Assert.StartsWith("V2_", CStr(f.liVariants.Items(0)))
           End Sub)
    End Sub

    <Fact>
    Public Sub VariantBringsBackItsTaskWeather()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               f.btnAddVariants.PerformClick()
               ' Another task: base (24 - 8) × 125 = 2000 m, strong thermals.
               Dim other As String = TaskFile()
               ' Only the dew point and thermal strength lines are changed; every other line is
               ' copied as it is.
               IO.File.WriteAllLines(other, IO.File.ReadAllLines(other).Select(Function(l) If(l = "ThermalsDew=10", "ThermalsDew=8", If(l = "ThermalsStrength=2", "ThermalsStrength=3", l))))
               Answering(Sub() f.btnLoadFile.PerformClick(), FileAnswer(other))
               Assert.Equal("Strong", Weather(f)("lblThermalStrength"))
               f.liVariants.SelectedIndex = 0
               Clicked(f.liVariants)
               Dim shown As Dictionary(Of String, String) = Weather(f)
               ' The variant saved before the second load brings back the first task's base and
               ' strength.
               Assert.Equal("1750 m", shown("lblWolkenbasis"))
               Assert.Equal("Moderate", shown("lblThermalStrength"))
           End Sub)
    End Sub

    ''' <summary>Lift data of a 4 m/s thermal, 200 m wide, in row 1.</summary>
    Private Shared Sub Lift(ByVal f As frmFlightplan)
        ' Columns 16 to 18 hold lift data. In TaskPlane terms these values go to InitThermik(200,
        ' 4, 2, 0), whose first argument is the width.
        f.dgvFPL.Rows(1).Cells(16).Value = 4
        f.dgvFPL.Rows(1).Cells(17).Value = 200
        f.dgvFPL.Rows(1).Cells(18).Value = 2
        f.chkCRfromLift.Checked = True
    End Sub

    <Fact>
    Public Sub CRFromLiftFillsCRAndMC()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Lift(f)
               Assert.Empty(Calculated(f))
               Dim p As clsPlane = TaskPlane()
               p.InitThermik(200, 4, 2, 0)
               p.optSteigen()
               Assert.Equal(p.SteigWerte.St, CDbl(Cell(f, 1, 6)), 6)
               ' With CR from lift, the optimal climb rate fills both the CR column (6) and the MC
               ' column (8) of the first section.
               Assert.Equal(p.SteigWerte.St, CDbl(Cell(f, 1, 8)), 6)
               ' The second section also gets that climb rate in column 6, although its lift cells
               ' are empty.
               Assert.Equal(p.SteigWerte.St, CDbl(Cell(f, 2, 6)), 6)
               f.dgvFPL.Rows(1).Cells(16).Value = Nothing
               ' Removing the lift strength from the first section makes Calculate fall back to
               ' the set values and report it.
               Assert.Equal({"First Flight Section must contain lift datas! Calculation uses set values!"}, Calculated(f))
           End Sub)
    End Sub

    <Fact>
    Public Sub OptBallastPicksTheFastestAndChartsIt()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Lift(f)
               Assert.True(f.btnOptBallast.Enabled)
               Assert.Empty(Answering(Sub() f.btnOptBallast.PerformClick()))
               Dim pts() As PointF = Points(f.UserDia, 0)
               Assert.Equal(21, pts.Length)
               ' The best point is the highest average speed. Among equal speeds, the lowest
               ' ballast (X) wins, and that ballast must be the one the form selects.
               Dim best As PointF = pts.OrderByDescending(Function(q) q.Y).ThenBy(Function(q) q.X).First()
               Assert.Equal(best.X.ToString(), f.coBallast.Text)
               ' The chosen point's Y must match the total row's average speed to one decimal.
               Assert.Equal(best.Y, CSng(Cell(f, 3, 14)), 1)
               Assert.True(f.UserDia.Visible)
               Assert.Equal("Average Speed", f.UserDia.Ueberschrift)
               ' Vavg spans about 89 to 133 km/h: over 30 km/h the ticks are 5 km/h apart.
               Assert.InRange(pts.Max(Function(q) q.Y) - pts.Min(Function(q) q.Y), 30, 60)
               Assert.Equal(5.0F, f.UserDia.dy)
               ' Painting the chart with this scaling must complete.
               Painted(f.UserDia)
           End Sub)
    End Sub

    ''' <summary>The labels that Task Data shows.</summary>
    Private Shared Function Weather(ByVal f As frmFlightplan) As Dictionary(Of String, String)
        Dim shown As New Dictionary(Of String, String)
        Answering(Sub() f.btnTaskData.PerformClick(),
                  Sub(dlg)
                      For Each c As Control In dlg.Controls
                          ' Every control named with the lbl prefix is recorded by name. The
                          ' dialog is then closed so the call can return.
                          If c.Name.StartsWith("lbl") Then shown(c.Name) = c.Text
                      Next
                      dlg.Close()
                  End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub TaskDataShowsTheWeather()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Dim shown As Dictionary(Of String, String) = Weather(f)
               Assert.Equal("Valley", shown("lblScenery"))
               Assert.Equal("1750 m", shown("lblWolkenbasis"))
               Assert.Equal("Moderate", shown("lblThermalStrength"))
               Assert.Equal("Low", shown("lblStrengthVar"))
               Assert.Equal("Wide", shown("lblThermalWidth"))
               Assert.Equal("None", shown("lblWidthVar"))
               Assert.Equal("High", shown("lblThermalActivity"))
               ' The start height shown is the start row's height, 2050, and the finish height is
               ' the finish's 1100.
               Assert.Equal("2050 m", shown("lblStartHeight"))
               Assert.Equal("1100 m", shown("lblFinishHeight"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ToolComputesVmetAndRejectsTextIAS()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Dim vmet As String = Nothing, gn As String = Nothing
               Dim said As List(Of String) = Nothing
               Answering(Sub() f.ToolTSMenuItem.PerformClick(),
                         Sub(dlg)
                             Dim t As frmTool = CType(dlg, frmTool)
                             Assert.Equal("Racer 15", t.lblPlane.Text)
                             t.txtIAS.Text = "100"
                             t.txtRealGN.Text = "30"
                             ' Vmet and the glide ratio are computed for an IAS of 100 and a real
                             ' glide ratio of 30.
                             t.txtCalcVmet.PerformClick()
                             vmet = t.lblVmet.Text
                             gn = t.lblGN.Text
                             t.txtIAS.Text = "fast"
                             ' Text instead of a number in the IAS box must give the message
                             ' rather than a result.
                             said = Answering(Sub() t.txtCalcVmet.PerformClick())
                             t.Close()
                         End Sub)
               Dim p As clsPlane = TaskPlane()
               ' IAS is converted to true airspeed at level 1900 by the density ratio: 100 ×
               ' √(1.225 / ρ).
               Dim v As Double = 100 * Math.Sqrt(1.225 / clsPlane.Rho_FL(1900))
               Dim vs As Double = p.Vs_V(v)
               ' Theoretical sink minus the sink that the real glide ratio shows.
               Assert.Equal((vs - v / 3.6 / 30).ToString("0.00"), vmet)
               ' The glide ratio shown is the plane's theoretical one at that true airspeed,
               ' rounded to a whole number.
               Assert.Equal((v / 3.6 / vs).ToString("0"), gn)
               Assert.Equal({"Indicated Airspeed (IAS) needed as numerical value!"}, said)
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveThenLoadGivesTheSameGrid()
        Ui(Sub()
               Dim m As Main = Nothing
               Dim f As frmFlightplan = Planner(m)
               Calculated(f)
               ' The whole grid is flattened row by row into strings, with empty cells as "", so
               ' it can be compared cell for cell after loading.
               Dim before As List(Of String) = f.dgvFPL.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString()))).ToList()
               Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pln")
               Answering(Sub() f.btnSpeichern.PerformClick(), FileAnswer(file))
               Assert.True(IO.File.Exists(file))
               ' Saving again and cancelling the dialog leaves the file alone.
               f.coBallast.Text = "0"
               ' The save dialog's Cancel button is pressed, so the file must still hold the
               ' ballast of 38 saved before.
               Answering(Sub() f.btnSpeichern.PerformClick(), Sub(dlg) dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick())
               ' The second line of the saved file holds the ballast.
               Assert.Equal("38", IO.File.ReadAllLines(file)(1))
               f.btnClear.PerformClick()
               f.coBallast.Text = "0"
               Assert.Empty(Answering(Sub() f.btnLoad.PerformClick(), FileAnswer(file)))
               Assert.Equal("38", f.coBallast.Text)
               Dim after As List(Of String) = f.dgvFPL.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString()))).ToList()
               Assert.Equal(before.Count, after.Count)
               For i As Integer = 0 To before.Count - 1
                   If IsNumeric(before(i)) Then
                       ' Numbers are compared to two decimals, since a value may come back
                       ' formatted differently after saving and loading.
                       Assert.Equal(CDbl(before(i)), CDbl(after(i)), 2)
                   Else
                       Assert.Equal(before(i), after(i))
                   End If
               Next
           End Sub)
    End Sub

End Class
