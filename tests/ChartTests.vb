Imports System.Reflection

''' <summary>The charts of the Diagramm menu, the Curves window and Info, opened from Main's menu.</summary>
Public Class ChartTests

    ''' <summary>Moves a scroll bar as the user does: value first, then its Scroll event.</summary>
    Private Shared Sub Scroll(ByVal hb As ScrollBar, ByVal value As Integer)
        hb.Value = value
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hb, {New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
    End Sub

    ''' <summary>Curve 1's plane at the wing loading and height the charts use.</summary>
    Private Shared Function Plane1() As clsPlane
        Dim p As clsPlane = Curves(1).Plane
        p.Ballast_FL(Curves(1).Ballast, Curves(1).FL)
        Return p
    End Function

    <Fact>
    Public Sub TrueAirSpeed()
        Ui(Sub()
               Dim m As Main = Start()
               m.TrueAirSpeedTASToolStripMenuItem.PerformClick()
               Dim f As frmTAS = Child(Of frmTAS)(m)
               Dim pt As PointF = Points(f.UserDia, 0)(50)
               Assert.Equal(5000.0F, pt.Y)
               Assert.Equal(60 * Math.Sqrt(1.225 / clsPlane.Rho_FL(5000)), pt.X, 3)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub SpeedPolarWithGlideRatioMarks()
        Ui(Sub()
               Dim m As Main = Start()
               m.SpeedPolarToolStripMenuItem.PerformClick()
               Dim f As frmSpeedPolar = Child(Of frmSpeedPolar)(m)
               Dim p As clsPlane = Plane1()
               Dim pt As PointF = Points(f.UserDia, 0)(20)
               Assert.Equal(p.Vs_V(pt.X), pt.Y, 4)
               Assert.Equal(p.First_V(), Points(f.UserDia, 0)(0).X, 3)
               Assert.Single(f.UserDia.Dat)
               f.chkGN.Checked = True
               Scroll(f.hbGN, 30)
               Assert.Equal("30", f.lblGN.Text)
               Dim marks() As PointF = Points(f.UserDia, 1)
               Dim vs As Double
               Assert.Equal(p.Vopt_St_vm(0, 0, vs), marks(0).X, 3)
               Assert.True(marks(1).X / 3.6 / marks(1).Y < 30)
               Assert.True((marks(1).X - 1) / 3.6 / p.Vs_V(marks(1).X - 1) >= 30)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub GlideRatio()
        Ui(Sub()
               Dim m As Main = Start()
               m.GlidingNumberToolStripMenuItem.PerformClick()
               Dim f As frmGlidingNumber = Child(Of frmGlidingNumber)(m)
               Assert.Equal("Glide Ratio", f.Text)
               Assert.Equal("Glide Ratio", f.UserDia.Ueberschrift)
               Dim p As clsPlane = Plane1()
               Dim pts() As PointF = Points(f.UserDia, 0)
               Assert.Equal(pts(30).X / 3.6 / p.Vs_V(pts(30).X), pts(30).Y, 3)
               Dim best As PointF = pts.OrderByDescending(Function(q) q.Y).First()
               Assert.InRange(best.Y, 38, 55)
               Assert.InRange(best.X, 90, 150)
               Assert.Equal(Curves(1).Leg, CType(CType(f.UserDia.LegList(0), UserDiagramm.UserDiagramm.Legende).ItemList(0), UserDiagramm.UserDiagramm.Legende.Item).Text)
               Painted(f.UserDia)
               f.Close()
               Assert.False(f.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub VavgVopt()
        Ui(Sub()
               Dim m As Main = Start()
               m.VavgVoptToolStripMenuItem.PerformClick()
               Dim f As frmVavgVopt = Child(Of frmVavgVopt)(m)
               Dim p As clsPlane = Plane1()
               Dim vs As Double
               Dim opt As PointF = Points(f.UserDia, 1)(40)
               Assert.Equal(p.St_vopt_vm(opt.X, 0, vs), opt.Y, 3)
               Dim avg As PointF = Points(f.UserDia, 0)(40)
               Assert.Equal(opt.X * opt.Y / (opt.Y + vs), avg.X, 2)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub VavgVoptVmet()
        Ui(Sub()
               Dim m As Main = Start()
               m.VavgVoptVmetToolStripMenuItem.PerformClick()
               Dim f As frmVavgVoptVmet = Child(Of frmVavgVoptVmet)(m)
               Scroll(f.hbVmet, 50)
               Assert.Equal((0.5).ToString("0.00"), f.lblVmet.Text)
               Dim p As clsPlane = Plane1()
               Dim vs As Double
               Dim opt As PointF = Points(f.UserDia, 3)(10)
               Assert.Equal(p.St_vopt_vm(opt.X, 0.5, vs), opt.Y, 3)
               Dim avg As PointF = Points(f.UserDia, 2)(10)
               Assert.Equal(opt.X * opt.Y / (opt.Y + vs - 0.5), avg.X, 2)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub VavgOverCRAndV()
        Ui(Sub()
               Dim m As Main = Start()
               m.VavgCRVToolStripMenuItem.PerformClick()
               Dim f As frmVavg_CR_V = Child(Of frmVavg_CR_V)(m)
               Scroll(f.hbPercent, 4)
               Assert.Equal("2", f.lblPercent.Text)
               Dim p As clsPlane = Plane1()
               ' Series 2 is CR 2 m/s.
               Dim pt As PointF = Points(f.UserDia, 2)(15)
               Assert.Equal(pt.X * 2 / (2 + p.Vs_V(pt.X)), pt.Y, 3)
               ' Its two marks lie where Vavg is 2 % below the best Vavg.
               Dim vs As Double
               Dim vopt As Double = p.Vopt_St_vm(2, 0, vs)
               Dim top As Double = vopt * 2 / (2 + vs)
               Dim marks() As PointF = Points(f.UserDia, 3)
               Assert.Equal(2, marks.Length)
               Assert.True(marks(0).X < vopt AndAlso marks(1).X > vopt)
               Assert.InRange((top - marks(0).Y) / top, 0.015, 0.02)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub Detour()
        Ui(Sub()
               Dim m As Main = Start()
               m.DetourToolStripMenuItem.PerformClick()
               Dim f As frmDetour = Child(Of frmDetour)(m)
               Dim p As clsPlane = Plane1()
               Dim w As Double
               Dim vr As Func(Of Double, Double) = Function(st) p.Vopt_St_vm(st, 0, w) * st / (st + w)
               ' Curve 1 is a 2 % detour: climbing y m/s better must make up for it.
               Dim pt As PointF = Points(f.UserDia, 0)(5)
               Assert.Equal(1.5F, pt.X)
               Assert.Equal(vr(1.5) * 1.02, vr(1.5 + pt.Y), 1)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub CirclePolarWithBankMark()
        Ui(Sub()
               Dim m As Main = Start()
               m.CirclePolarToolStripMenuItem.PerformClick()
               Dim f As frmCirclePolar = Child(Of frmCirclePolar)(m)
               Dim p As clsPlane = Plane1()
               Dim v As Double = p.First_V() + 1
               Dim a As Double = p.BestAlfa(v)
               Dim pt As PointF = Points(f.UserDia, 0)(10)
               Assert.Equal(p.Radius(v, a), pt.X, 1)
               Assert.Equal(p.Vsk(p.Vs_V(v), a), pt.Y, 3)
               f.chkBank.Checked = True
               f.hbBank.Value = 40
               Dim mark As PointF = Points(f.UserDia, 1)(0)
               Dim vb As Double = p.V_BestAlfa(40)
               Assert.Equal(p.Radius(vb, 40), mark.X, 1)
               Dim tip As UserDiagramm.UserDiagramm.Legende = CType(f.UserDia.LegList(1), UserDiagramm.UserDiagramm.Legende)
               Assert.StartsWith("Bank=40°", CType(tip.ItemList(0), UserDiagramm.UserDiagramm.Legende.Item).Text)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub ClimbRate()
        Ui(Sub()
               Dim m As Main = Start()
               CR1 = 0
               m.ClimbRateToolStripMenuItem.PerformClick()
               Dim f As frmClimbRate = Child(Of frmClimbRate)(m)
               Dim R0 As Double = CDbl(f.txtR0.Text), top As Double = CDbl(f.txtmaxCR.Text), n As Double = CDbl(f.txtn.Text)
               Dim ideal As PointF = Points(f.UserDia, 0)(CInt(R0 / 2))
               Assert.Equal(top - top * 0.5 ^ n, ideal.Y, 4)
               Dim p As clsPlane = Plane1()
               p.InitThermik(R0, top, n, 0)
               p.optSteigen()
               Assert.Equal(Math.Round(p.SteigWerte.St, 2), CR1)
               Assert.True(CR1 > 0)
               Assert.Equal(CSng(p.SteigWerte.R), Points(f.UserDia, 2)(0).X)
               Painted(f.UserDia)
           End Sub)
    End Sub

    <Fact>
    Public Sub CRAnalysis()
        Ui(Sub()
               Dim m As Main = Start()
               m.CRAnalysisToolStripMenuItem.PerformClick()
               Dim f As frmCRAnalysis = Child(Of frmCRAnalysis)(m)
               Dim p As New clsPlane(IO.Path.Combine(DataDir, "Racer_15.pol"))
               p.InitThermik(CDbl(f.txtR0.Text), CDbl(f.txtmaxCR.Text), CDbl(f.txtn.Text), f.hbDR.Value)
               Dim pt As PointF = Points(f.UserDia, 1)(60)
               Assert.Equal(p.mSt_R(60), pt.Y, 4)
               Assert.Equal(9, f.UserDia.Dat.Count)
               Assert.StartsWith("CR-Analysis for ", f.UserDia.Ueberschrift)
               Painted(f.UserDia)
               ' Text that is no number leaves the chart as it is.
               f.txtR0.Text = "wide"
               Unfocused(f.txtR0)
               Assert.Equal(9, f.UserDia.Dat.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub CurvesSwitchOnSecondCurveAndRedrawOpenChart()
        Ui(Sub()
               Dim m As Main = Start()
               m.GlidingNumberToolStripMenuItem.PerformClick()
               Dim gn As frmGlidingNumber = Child(Of frmGlidingNumber)(m)
               Assert.Single(gn.UserDia.Dat)
               m.CurvesToolStripMenuItem.PerformClick()
               Dim f As frmCurves = Child(Of frmCurves)(m)
               f.chk2.Checked = True
               f.coPlane2.SelectedIndex = 1
               f.coBallast2.SelectedItem = "50%"
               f.coFL2.SelectedItem = "1500 m"
               Assert.Equal(Planes(1).Name & ", B=50%, FL=1500 m", f.txtBeschr2.Text)
               f.btnOK.PerformClick()
               Assert.True(Curves(2).Aktiv)
               Assert.Same(Planes(1), Curves(2).Plane)
               Assert.Equal(50.0, Curves(2).Ballast)
               Assert.Equal(1500.0, Curves(2).FL)
               Assert.Equal(2, gn.UserDia.Dat.Count)
               Dim p As clsPlane = Planes(1)
               p.Ballast_FL(50, 1500)
               Dim pt As PointF = Points(gn.UserDia, 1)(5)
               Assert.Equal(pt.X / 3.6 / p.Vs_V(pt.X), pt.Y, 3)
               f.chk3.Checked = True
               f.chk4.Checked = True
               f.chk2.Checked = False
               Assert.False(f.chk3.Checked)
               Assert.False(f.chk4.Checked)
               f.chk4.Checked = True
               Assert.False(f.chk4.Checked)
           End Sub)
    End Sub

    <Fact>
    Public Sub ManualNextToTheProgramNamesEveryMenuEntry()
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ShowGliderDatManual.pdf")
        Dim text As String = IO.File.ReadAllText(file).Replace("\(", "(").Replace("\)", ")")
        Assert.StartsWith("%PDF-", text)
        Dim m As New Main
        Dim items = m.MenuStripGliderDat.Items.OfType(Of ToolStripMenuItem)().SelectMany(Function(i) {i}.Concat(i.DropDownItems.OfType(Of ToolStripMenuItem)()))
        For Each item As ToolStripMenuItem In items
            Assert.Contains(item.Text, text)
        Next
    End Sub

    <Fact>
    Public Sub InfoShowsProgramData()
        Ui(Sub()
               Dim m As Main = Start()
               m.InfoToolStripMenuItem.PerformClick()
               Dim f As frmInfo = Child(Of frmInfo)(m)
               Dim name As String = "", version As String = "", folder As String = ""
               GetInfo(name, version, folder)
               Assert.Equal("GliderDat", name)
               Assert.Equal(IO.Path.GetDirectoryName(GetType(Main).Assembly.Location), folder)
               Assert.False(String.IsNullOrEmpty(version))
               Assert.Equal("Info", f.Text)
               Assert.Contains(name, f.lblInfo.Text)
               Assert.Contains(version, f.lblInfo.Text)
               Assert.Contains(folder, f.lblInfo.Text)
           End Sub)
    End Sub

End Class
