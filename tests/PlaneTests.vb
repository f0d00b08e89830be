''' <summary>The shipped plane files and the polar rules of clsPlane.</summary>
Public Class PlaneTests

    ''' <summary>
    ''' Loads a named plane file from the data folder.
    ''' </summary>
    Private Shared Function Loaded(ByVal name As String) As clsPlane
        Return New clsPlane(IO.Path.Combine(DataDir, name))
    End Function

    <Fact>
    Public Sub ShippedPlaneFileLoadsAndGivesItsPointsSink()
        Dim file As String = IO.Path.Combine(DataDir, "Standard_15.pol")
        Dim lines() As String = IO.File.ReadAllLines(file)
        Dim p As New clsPlane(file)
        Assert.Equal("Standard 15", p.Name)
        Assert.Equal("Standard", p.PlaneClass)
        ' The first seven lines are header data, and each line after them is one polar point.
        Assert.Equal(lines.Length - 7, p.Pts)
        Assert.True(p.GFmin < p.GFmax)
        p.GF_FL(p.GFRef, 0)
        ' A listed point is a speed and a sink split on a comma, and Vs_V gives that sink back
        ' exactly at that speed.
        Dim pt() As String = lines(10).Split(","c)
        Assert.Equal(Val(pt(1)), p.Vs_V(Val(pt(0))), 6)
        ' The first polar point gives First_V.
        Assert.Equal(Val(lines(7).Split(","c)(0)), p.First_V(), 6)
        ' A blank line at the end of the file adds no point.
        Dim blank As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(blank, lines.Concat({""}))
        Assert.Equal(lines.Length - 7, New clsPlane(blank).Pts)
        ' Every shipped plane gives a usable polar and at least two classes are shipped.
        Dim classes As New HashSet(Of String)
        ' Each shipped .pol file has to load and give a minimum-sink speed above its first polar
        ' speed.
        For Each f As String In IO.Directory.GetFiles(DataDir, "*.pol")
            Dim q As New clsPlane(f)
            q.GF_FL(q.GFRef, 0)
            Assert.True(q.VVsmin() > q.First_V())
            classes.Add(q.PlaneClass)
        Next
        Assert.True(classes.Count >= 2)
    End Sub

    <Fact>
    Public Sub RhoInterpolatesAndClamps()
        ' Heights between table entries interpolate linearly. Below 0 the value is held at the
        ' sea-level 1.225, and at or above 8000 it stays at 0.525.
        Assert.Equal(1.1395, clsPlane.Rho_FL(750), 6)
        Assert.Equal(1.225, clsPlane.Rho_FL(-100), 6)
        Assert.Equal(0.525, clsPlane.Rho_FL(8000), 6)
        Assert.Equal(0.525, clsPlane.Rho_FL(12000), 6)
        Assert.Equal(0.7775, clsPlane.Rho_FL(4500), 6)
    End Sub

    <Fact>
    Public Sub WingLoadingAndHeightScaleSpeedsAndSinks()
        Dim p As clsPlane = Loaded("Standard_15.pol")
        p.GF_FL(p.GFRef, 0)
        Dim v0 As Double = p.First_V(), s0 As Double = p.Vs_V(100)
        ' Doubling the wing loading scales speeds and sinks by √2, so the sink at 100 km/h moves
        ' to 141.4 km/h.
        p.GF_FL(2 * p.GFRef, 0)
        Assert.Equal(v0 * Math.Sqrt(2), p.First_V(), 6)
        Assert.Equal(s0 * Math.Sqrt(2), p.Vs_V(100 * Math.Sqrt(2)), 6)
        p.GF_FL(p.GFRef, 2000)
        ' At 2000 m both scale by √(1.225 / 1.007), about 1.103.
        Dim f As Double = Math.Sqrt(1.225 / 1.007)
        Assert.Equal(s0 * f, p.Vs_V(100 * f), 6)
        ' Ballast_FL takes percent between GFmin and GFmax.
        p.Ballast_FL(50, 0)
        Assert.Equal((p.GFmin + p.GFmax) / 2, p.GF, 6)
    End Sub

    <Fact>
    Public Sub BestGlideAndMinimumSinkLieOnThePolar()
        Dim p As clsPlane = Loaded("Racer_18.pol")
        p.GF_FL(p.GFRef, 0)
        Dim vs As Double
        Dim vbg As Double = p.Vopt_St_vm(0, 0, vs)
        ' Glide ratio from speed in m/s over sink.
        Dim gn As Double = vbg / 3.6 / vs
        Assert.InRange(gn, 40, 55)
        Assert.True(gn > (vbg - 10) / 3.6 / p.Vs_V(vbg - 10))
        Assert.True(gn > (vbg + 10) / 3.6 / p.Vs_V(vbg + 10))
        ' A stronger climb rate asks for a faster speed.
        Assert.True(p.Vopt_St_vm(2, 0, vs) > vbg)
        ' St_vopt_vm inverts Vopt_St_vm, giving back the climb rate of 2 to two decimals.
        Assert.Equal(2, p.St_vopt_vm(p.Vopt_St_vm(2, 0, vs), 0, vs), 2)
        Dim m As Double
        Dim vmin As Double = p.VVsmin()
        ' m returns the slope of the polar, which is zero at minimum sink.
        p.Vs_V(vmin, m)
        Assert.Equal(0, m, 6)
        Assert.True(vmin > p.First_V() AndAlso vmin < vbg)
        Assert.True(p.Vs_V(vmin) < p.Vs_V(vmin - 5) AndAlso p.Vs_V(vmin) < p.Vs_V(vmin + 5))
    End Sub

End Class
