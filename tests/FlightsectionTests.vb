''' <summary>clsFlightsection.CalcSection and the task file reader.</summary>
Public Class FlightsectionTests

    ''' <summary>
    ''' Every test here starts from the Standard 15 polar set to its reference wing loading at
    ''' height 0 by GF_FL before the section is built.
    ''' </summary>
    Private Shared Function Section() As clsFlightsection
        Dim p As New clsPlane(IO.Path.Combine(DataDir, "Standard_15.pol"))
        p.GF_FL(p.GFRef, 0)
        Return New clsFlightsection(p)
    End Function

    <Fact>
    Public Sub ClimbingSectionFollowsSpeedToFly()
        Dim s As clsFlightsection = Section()
        ' A 50 km leg that starts and ends at 1000 m with a 2 m/s climb, so every metre lost on
        ' the glide has to be climbed back.
        s.CalcSection(50, 0, 1000, 1000, 0, 0, 0, 2, 2)
        Dim vs As Double
        Dim v As Double = s.Plane.Vopt_St_vm(2, 0, vs)
        Assert.Equal(v, s.v, 6)
        ' Height lost is 50000 m divided by the glide ratio, where v is turned from km/h to m/s
        ' before dividing by the sink.
        Assert.Equal(50000 / (v / 3.6 / vs), s.DH, 3)
        ' Climbing that height at 2 m/s takes DH / 2 seconds.
        Assert.Equal(s.DH / 2, s.tSt, 3)
        Assert.Equal(s.tSt + s.tGl, s.tges, 6)
        ' The average speed of speed-to-fly theory.
        Assert.Equal(v * 2 / (2 + vs), s.Vavg, 3)
    End Sub

    <Fact>
    Public Sub SurplusHeightIsFlownAsSpeed()
        Dim s As clsFlightsection = Section()
        ' There is 1500 m to spare on a 10 km leg, so no climb is needed and the glide speed is
        ' raised until the whole surplus is used.
        s.CalcSection(10, 0, 2000, 500, 0, 0, 0, 2, 2)
        Assert.Equal(0, s.St)
        Assert.Equal(0, s.tSt)
        ' The chosen speed gives a glide ratio at which 10000 m costs exactly 1500 m.
        Assert.Equal(1500, 10000 / (s.v / 3.6 / s.vs), 0)
        Dim vs As Double
        Assert.True(s.v > s.Plane.Vopt_St_vm(2, 0, vs))
        ' MC is the climb rate whose speed to fly is the speed actually flown.
        Assert.Equal(s.Plane.St_vopt_vm(s.v, 0, vs), s.MC, 6)
        ' tges is in seconds, so km / s × 3600 gives km/h.
        Assert.Equal(10 / s.tges * 3600, s.Vavg, 6)
    End Sub

    <Fact>
    Public Sub HeadwindSlowsAndTailwindSpeeds()
        Dim s As clsFlightsection = Section()
        ' Wind of 20 from direction 0 blows straight against the leg.
        s.CalcSection(20, 0, 1500, 0, 20, 0, 0, 0, 1)
        Dim ahead As Double = s.Vavg, v As Double = s.v
        Assert.Equal(v - 20, ahead, 6)
        ' The end height is the start height less the glide time in seconds times the sink.
        Assert.Equal(1500 - s.tGl * s.vs, s.H2, 6)
        ' The same wind from 180 is a pure tailwind and adds its speed.
        s.CalcSection(20, 180, 1500, 0, 20, 0, 0, 0, 1)
        Assert.Equal(v + 20, s.Vavg, 6)
        ' A crosswind from the side leaves less than the airspeed.
        s.CalcSection(20, 90, 1500, 0, 20, 0, 0, 0, 1)
        ' Only the part of the airspeed not used to hold off the crosswind moves the plane along
        ' the leg: sqrt(v² − 20²).
        Assert.Equal(Math.Sqrt(v * v - 400), s.Vavg, 6)
        ' A crosswind faster than the plane leaves no ground speed on a leg with height to spare:
        ' the section ends marked -999.
        Dim calc As Task = Task.Run(Sub() s.CalcSection(10, 90, 2000, 500, 300, 0, 0, 2, 2))
        ' The 10 s wait makes the test fail instead of hang if the calculation never ends.
        Assert.True(calc.Wait(10000))
        Assert.Equal(-999, s.Vavg)
    End Sub

    <Fact>
    Public Sub IgcTaskKeepsAGivenStartHeightAndUnknownPlanesBallast()
        Ui(Sub()
               Dim m As Main = Start()
               m.FlightPlanToolStripMenuItem.PerformClick()
               Dim f As frmFlightplan = Child(Of frmFlightplan)(m)
               Dim file As String = IO.Path.GetTempFileName()
               ' Three turnpoints, with the second giving a start height and an unknown plane
               ' carrying water.
               IO.File.WriteAllLines(file, {"AXXX", "LCONFPLLandscape=Hills", "LCONFPLCount=3",
                   "LCONFPLTPPosX0=0", "LCONFPLTPPosY0=0", "LCONFPLTPPosZ0=100",
                   "LCONFPLTPPosX1=0", "LCONFPLTPPosY1=0", "LCONFPLTPPosZ1=200", "LCONFPLTPHeight1=1500",
                   "LCONFPLTPPosX2=-1000", "LCONFPLTPPosY2=1000", "LCONFPLTPPosZ2=600",
                   "LCONFPLThermalsTemp=20", "LCONFPLThermalsDew=11.8", "LCONFPLThermalsStrength=9",
                   "LCONFPLName=Unknown", "LCONFPLWater=50"})
               ' The ballast and the thermal label are set before loading so the test can check
               ' what the load keeps.
               f.coBallast.Text = "75"
               frmFlightplan.clsFPL_IGC.Thermikstaerke = "Strong"
               f.FPL_IGC.LoadDatei(file)
               ' The start height from TPHeight1 lands in the first row.
               Assert.Equal("1500", f.dgvFPL.Rows(0).Cells(4).Value)
               Assert.Equal("Leg1", f.dgvFPL.Rows(1).Cells(0).Value)
               ' The leg from (0, 0) to (−1000, 1000) is 1414.2 m, shown as √2 km.
               Assert.Equal(Math.Sqrt(2), CDbl(f.dgvFPL.Rows(1).Cells(3).Value), 6)
               Assert.Equal("45", f.dgvFPL.Rows(1).Cells(5).Value)
               ' (20 - 11.8) × 125 = 1025 is rounded to 1000 (CInt of 20.5 is 20).
               Assert.Equal(1000, frmFlightplan.clsFPL_IGC.Basis)
               ' (200 + 600) / 2 + 2/3 × 1000 = 1066.7 gives 1100.
               Assert.Equal("1100", f.coFL.Text)
               ' The plane is unknown, so the file's water value does not replace the ballast
               ' typed in.
               Assert.Equal("75", f.coBallast.Text)
               ' An unknown thermal strength keeps the label before it.
               Assert.Equal("3", f.dgvFPL.Rows(1).Cells(6).Value)
               ' The Landscape entry becomes the scenery.
               Assert.Equal("Hills", frmFlightplan.clsFPL_IGC.Scenery)
           End Sub)
    End Sub

End Class
