''' <summary>Tools > Ballast Calculator and Tools > Ballast Research.</summary>
Public Class BallastTests

    ''' <summary>Opens the calculator with Racer 15 at 100 % against Trainer at 0 %.</summary>
    Private Shared Function Calculator(ByVal m As Main, ByVal height As String) As frmBallastCalculator
        ' Opening through the menu leaves one calculator among Main's MDI children, which Child
        ' needs because it takes the single form of that type.
        m.BallastCalculatorToolStripMenuItem.PerformClick()
        Dim f As frmBallastCalculator = Child(Of frmBallastCalculator)(m)
        f.txtDist.Text = "60"
        f.txtHeight.Text = height
        f.txtWind.Text = "-10"
        f.txtVm.Text = "0.2"
        f.txtFL.Text = "1000"
        f.txtCR1.Text = "2"
        f.txtCR2.Text = "1"
        f.coBallast1.SelectedItem = "100"
        f.coPlane2.SelectedItem = "Trainer"
        f.coPlane1.SelectedItem = "Racer 15"
        ' Leaving a text box recalculates both planes.
        Unfocused(f.txtFL)
        f.btnCalculate.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub CalculatorComparesTwoPlanes()
        Ui(Sub()
               Dim m As Main = Start()
               Dim f As frmBallastCalculator = Calculator(m, "800")
               ' The expected values are worked out separately from the same polar file, ballast
               ' and FL as plane 1 in the form.
               Dim p As New clsPlane(IO.Path.Combine(DataDir, "Racer_15.pol"))
               p.Ballast_FL(100, 1000)
               Dim vs As Double
               ' This call fills vs, so it must run before vs is formatted on the next line.
               Assert.Equal(p.Vopt_St_vm(2, 0.2, vs).ToString("0.00"), f.lblVopt1.Text)
               Assert.Equal(vs.ToString("0.000"), f.lblVs1.Text)
               ' Climb Hs, then glide from height + Hs to the goal against the wind.
               Dim v As Double = CDbl(f.lblVopt1.Text) / 3.6, s As Double = CDbl(f.lblVs1.Text)
               ' gz is the glide over ground: air speed plus the wind of -2.78 m/s, divided by the
               ' sink less 0.2 m/s of lift.
               Dim w As Double = -10 / 3.6, gz As Double = (v + w) / (s - 0.2)
               ' hs solves 60000 = gz * (800 + hs) + w * hs / 2, which is the glide distance plus
               ' the drift while climbing hs at 2 m/s, a climb that takes hs/2 seconds.
               Dim hs As Double = (60000 - gz * 800) / (gz + w / 2)
               Assert.Equal((hs / 2).ToString("0"), f.lblTCircle1.Text)
               ' Glide time is the whole height, 800 + hs, divided by the net sink s - 0.2.
               Assert.Equal(((800 + hs) / (s - 0.2)).ToString("0"), f.lblTGlide1.Text)
               Dim t1 As Double = hs / 2 + (800 + hs) / (s - 0.2)
               Assert.Equal(t1.ToString("0"), f.lblTtotal1.Text)
               ' Metres divided by seconds, times 3.6, gives km/h.
               Assert.Equal((60000 / t1 * 3.6).ToString("0.00"), f.lblSpeed1.Text)
               Dim t2 As Integer = CInt(f.lblTtotal2.Text)
               ' Trainer at 0 % must be slower, so only plane 1's win label shows, and it holds
               ' the gap in seconds.
               Assert.True(CInt(f.lblTtotal1.Text) < t2)
               Assert.True(f.lblWin1.Visible)
               Assert.False(f.lblWin2.Visible)
               Assert.Equal((t2 - CInt(f.lblTtotal1.Text)).ToString(), f.lblWin1.Text)
               Assert.False(f.lblMessage.Visible)
               ' A distance that is no number keeps the results.
               f.txtDist.Text = "far"
               Unfocused(f.txtDist)
               Assert.Equal(t1.ToString("0"), f.lblTtotal1.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub CalculatorNeedsNoClimbWhenHighEnough()
        Ui(Sub()
               Dim m As Main = Start()
               ' From 3000 m the test expects a total time of 0, with the message shown.
               Dim f As frmBallastCalculator = Calculator(m, "3000")
               Assert.Equal("0", f.lblTtotal1.Text)
               Assert.True(f.lblMessage.Visible)
               ' Closing the program closes the calculator too.
               m.Close()
               Assert.True(f.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub CalculatorCopiesClimbRatesFromTheClimbRateChart()
        Ui(Sub()
               Dim m As Main = Start()
               Dim f As frmBallastCalculator = Calculator(m, "800")
               ' Before the climb-rate chart has been opened, copying only shows this message.
               Assert.Equal({"Start Climbrate-Diagramm!"}, Answering(Sub() f.btnCopyClimbrate.PerformClick()))
               ' CR2 is set directly, while CR1 comes from opening the climb-rate chart, which the
               ' next assert checks.
               CR2 = 1.25
               m.ClimbRateToolStripMenuItem.PerformClick()
               Assert.True(CR1 > 0)
               f.btnCopyClimbrate.PerformClick()
               Assert.Equal(CR1.ToString(), f.txtCR1.Text)
               Assert.Equal((1.25).ToString(), f.txtCR2.Text)
               Dim p As New clsPlane(IO.Path.Combine(DataDir, "Racer_15.pol"))
               p.Ballast_FL(100, 1000)
               Dim vs As Double
               ' A Vopt that matches the copied CR1 shows that the copy also recalculated plane 1.
               Assert.Equal(p.Vopt_St_vm(CR1, 0.2, vs).ToString("0.00"), f.lblVopt1.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub ResearchComputesTwentyOneStepsForEveryView()
        Ui(Sub()
               Dim m As Main = Start()
               ' Start sorts the planes by file name, and the test expects index 1 to be the plane
               ' named Racer 18.
               Curves(1).Plane = Planes(1)
               m.BallastResearchToolStripMenuItem.PerformClick()
               Dim f As frmBallastResearch = Child(Of frmBallastResearch)(m)
               Assert.Equal("Racer 18", f.txtPlane.Text)
               Dim p As New clsPlane(IO.Path.Combine(DataDir, "Racer_18.pol"))
               ' Ten of twenty ballast steps puts the loading midway, which matches point 10 of
               ' 21, whose x is 50 % in the asserts below.
               p.GF_FL(p.GFmin + 10 * (p.GFmax - p.GFmin) / 20, 0)
               p.InitThermik(180, 2.5, 10, 0)
               p.optSteigen()
               ' Vavg and VPr have no reference value here, so 0 skips their y check.
               Dim views As New Dictionary(Of RadioButton, Single) From {
                   {f.optSt, CSng(p.SteigWerte.St)}, {f.optR, CSng(p.SteigWerte.R)}, {f.optAlfa, CSng(p.SteigWerte.Alfa)}, {f.optVavg, 0}, {f.optVPr, 0}}
               For Each view In views
                   view.Key.Checked = True
                   ' Checking a view redraws series 0 of the chart for that quantity.
                   Dim pts() As PointF = Points(f.UserDia, 0)
                   Assert.Equal(21, pts.Length)
                   Assert.Equal(50.0F, pts(10).X)
                   If view.Value <> 0 Then Assert.Equal(view.Value, pts(10).Y, 3)
                   ' Painting each view checks that drawing it does not throw.
                   Painted(f.UserDia)
               Next
               ' Vavg% has its maximum at 100.
               Assert.Equal(100.0F, Points(f.UserDia, 0).Max(Function(q) q.Y), 3)
           End Sub)
    End Sub

    <Fact>
    Public Sub ResearchPercentChartStepFollowsItsSpan()
        Ui(Sub()
               Dim m As Main = Start()
               Curves(1).Plane = Planes(2)
               Curves(1).FL = 1000
               m.BallastResearchToolStripMenuItem.PerformClick()
               Dim f As frmBallastResearch = Child(Of frmBallastResearch)(m)
               f.txtR0.Text = "150"
               f.btnCalculate.PerformClick()
               f.optVPr.Checked = True
               ' Vavg falls to 86 % of its maximum: a span of 11 to 20 % gets 2 % steps.
               Assert.InRange(Points(f.UserDia, 0).Min(Function(q) q.Y), 80, 89)
               Assert.Equal(2.0F, f.UserDia.dy)
           End Sub)
    End Sub

    <Fact>
    Public Sub ResearchWithoutClimbShowsZeroOnEveryView()
        Ui(Sub()
               Dim m As Main = Start()
               m.BallastResearchToolStripMenuItem.PerformClick()
               Dim f As frmBallastResearch = Child(Of frmBallastResearch)(m)
               ' 0.3 m/s of lift is less than the plane sinks even without water.
               f.txtmetSt.Text = "0.3"
               f.btnCalculate.PerformClick()
               For Each view As RadioButton In {f.optVavg, f.optVPr, f.optSt, f.optR, f.optAlfa}
                   view.Checked = True
                   ' Even with every value 0, the axis must start at 0 and keep a positive span.
                   Assert.Equal(0.0F, f.UserDia.ya)
                   Assert.True(f.UserDia.ye > 0)
                   Assert.True(Points(f.UserDia, 0).All(Function(q) q.Y = 0))
                   Painted(f.UserDia)
               Next
           End Sub)
    End Sub

    <Fact>
    Public Sub ResearchRejectsBankOutsideTwentyToSeventy()
        Ui(Sub()
               Dim m As Main = Start()
               m.BallastResearchToolStripMenuItem.PerformClick()
               Dim f As frmBallastResearch = Child(Of frmBallastResearch)(m)
               ' Turning on chkSetAlfa raises no message.
               Assert.Empty(Answering(Sub() f.chkSetAlfa.Checked = True))
               f.optAlfa.Checked = True
               ' After chkSetAlfa is turned on, every point of the Alfa view is 40.
               Assert.True(Points(f.UserDia, 0).All(Function(q) q.Y = 40))
               ' The axis range is saved so the test can show that a rejected input leaves the
               ' chart unchanged.
               Dim range() As Single = {f.UserDia.ya, f.UserDia.ye}
               f.txtAlfa.Text = "80"
               ' 80 lies outside 20 to 70, so Calculate only shows this message.
               Assert.Equal({"Bank must be a number between 20° and 70°!"}, Answering(Sub() f.btnCalculate.PerformClick()))
               ' The chart keeps the last results.
               Assert.True(Points(f.UserDia, 0).All(Function(q) q.Y = 40))
               Assert.Equal(range, {f.UserDia.ya, f.UserDia.ye})
               ' An empty R0 is rejected with its own message.
               f.txtR0.Text = ""
               Assert.Equal({"Enter number!"}, Answering(Sub() f.btnCalculate.PerformClick()))
           End Sub)
    End Sub

End Class
