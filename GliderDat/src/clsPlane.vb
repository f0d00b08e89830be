''' <summary>
''' Models a glider's speed polar and uses it for cruise and circling calculations. Polar points
''' (speed in km/h, sink and a slope term) come from a text file or an edit form. GF_FL or
''' Ballast_FL then sets the scale factor f from load and air density and rebuilds the spline
''' coefficients a to d, which Vs_V evaluates. Speed-to-fly, minimum-sink and best-bank searches
''' iterate over Vs_V. The thermal model held in Thermik feeds the climb optimisers, which leave
''' their result in SteigWerte.
''' </summary>
Public Class clsPlane


    Public Name As String
    Public GFmin As Double
    Public GFmax As Double
    Public GFRef As Double
    Public GF As Double
    Public FL As Double
    Public FF As Double 'FluFl:m2
    Public PlaneClass As String
    Public Index As Double
    Public Pts As Integer
    ''' <summary>
    ''' Polar points as read, with speed in km/h; they are multiplied by f before use, so they
    ''' describe the polar at f = 1.
    ''' </summary>
    Private v() As Double
    Private vs() As Double
    Private cr() As Double
    ''' <summary>
    ''' Scale for speeds and sinks, sqrt(GF/GFRef * rho(0)/rho at FL); at GFRef and sea level it is
    ''' 1, at twice GFRef and sea level about 1.414.
    ''' </summary>
    Private f As Double = 1.0
    ''' <summary>
    ''' Per-segment coefficients over speed in m/s; index Pts-1 holds a quadratic used above the
    ''' last point.
    ''' </summary>
    Private a(), b(), c(), d() As Double
    ''' <summary>
    ''' Altitude table for Rho_FL's linear interpolation; ho must rise strictly and pair index by
    ''' index with rho.
    ''' </summary>
    Public Shared ho() As Double = {0, 500, 1000, 1500, 2000, 2500, 3000, 4000, 5000, 8000}
    Public Shared rho() As Double = {1.225, 1.167, 1.112, 1.056, 1.007, 0.957, 0.909, 0.819, 0.736, 0.525}
    Private Const Pi As Double = 3.141592654
    Private Const g As Double = 9.81

    ''' <summary>
    ''' Reads seven header lines, then one "v,vs,cr" line per point. It does not call GF_FL, so a to
    ''' d stay empty until GF_FL or Ballast_FL runs.
    ''' </summary>
    Public Sub New(ByVal file As String)
        Dim line As String
        If Not System.IO.File.Exists(file) Then
            MessageBox.Show(file + " doesn't exist!")
            Exit Sub
        End If
        Dim FS As New System.IO.StreamReader(file)
        Name = FS.ReadLine
        PlaneClass = FS.ReadLine
        ' Val reads the leading number with "." as the decimal sign whatever the culture and gives
        ' 0 for text it cannot parse.
        Index = Val(FS.ReadLine)
        GFmin = Val(FS.ReadLine)
        GFmax = Val(FS.ReadLine)
        GFRef = Val(FS.ReadLine)
        FF = Val(FS.ReadLine)
        Do Until FS.EndOfStream
            line = FS.ReadLine
            ' Blank lines, such as one at the end of the file, hold no point.
            If line.Trim = "" Then Continue Do
            Dim elem() As String = line.Split(",".ToCharArray)
            If IsNothing(v) Then
                ReDim v(0)
                ReDim vs(0)
                ReDim cr(0)
            Else
                ReDim Preserve v(v.GetUpperBound(0) + 1)
                ReDim Preserve vs(v.GetUpperBound(0) + 1)
                ReDim Preserve cr(v.GetUpperBound(0) + 1)
            End If
            ' Pts is the count of points stored so far.
            Pts = v.GetUpperBound(0) + 1
            v(Pts - 1) = Val(elem(0))
            vs(Pts - 1) = Val(elem(1))
            cr(Pts - 1) = Val(elem(2))
        Loop
        FS.Close()
    End Sub

    ''' <summary>
    ''' Fills the fields from the form's text boxes and grid columns 1, 2 and 4, relying on implicit
    ''' string to Double conversion. An empty name leaves the object unset.
    ''' </summary>
    Public Sub New(ByVal Glider As EditGlider)
        Dim i As Integer
        With Glider
            If .txtName.Text = "" Then Exit Sub
            Name = .txtName.Text
            PlaneClass = .coClass.Text
            Index = .txtIndex.Text
            GFmin = .txtminGF.Text
            GFmax = .txtmaxGF.Text
            GFRef = .txtrefGF.Text
            FF = .txtFluFl.Text
            With .dgvPolare
                ' The grid's last row is left out of the point count.
                Pts = .Rows.Count - 1
                ReDim v(Pts - 1)
                ReDim vs(Pts - 1)
                ReDim cr(Pts - 1)
                For i = 0 To Pts - 1
                    v(i) = .Rows(i).Cells(1).Value.ToString
                    vs(i) = .Rows(i).Cells(2).Value.ToString
                    cr(i) = .Rows(i).Cells(4).Value.ToString
                Next
            End With
            ' With GF = GFRef at altitude 0, f becomes 1 and the coefficients are ready at once.
            GF_FL(GFRef, 0)
        End With
    End Sub


    Public Sub Ballast_FL(ByVal Ball As Double, ByVal mFL As Double)
        Dim GF As Double

        ' Ball is a percentage: GFmin 30, GFmax 50 and Ball 50 give GF 40.
        GF = GFmin + Ball / 100 * (GFmax - GFmin)
        GF_FL(GF, mFL)
    End Sub

    Public Sub GF_FL(ByVal mGF As Double, ByVal mFL As Double)
        GF = mGF
        FL = mFL
        Dim rhoFL As Double

        rhoFL = Rho_FL(FL)
        f = Math.Sqrt(GF / GFRef * rho(0) / rhoFL)
        Koeffizienten(GF, FL)
    End Sub

    ''' <summary>
    ''' Clamps h to 0..8000, finds the first table altitude above h and interpolates linearly. For h
    ''' = 750 it picks index 2 and gives 1.167 + 250/500 * (1.112 - 1.167) = 1.1395.
    ''' </summary>
    Public Shared Function Rho_FL(ByVal h As Double) As Double
        Dim i, j As Integer
        Dim rhoH As Double

        If h < 0 Then h = 0
        If h > ho(9) Then h = ho(9)
        For j = 1 To 9
            If h < ho(j) Then
                i = j
                Exit For
            End If
        Next
        ' i stays 0 only when no table altitude exceeds h, which after clamping means h = 8000.
        If i = 0 Then
            rhoH = rho(9)
        Else
            rhoH = rho(i - 1) + (h - ho(i - 1)) / (ho(i) - ho(i - 1)) * (rho(i) - rho(i - 1))
        End If
        Return rhoH
    End Function

    ''' <summary>
    ''' Builds a cubic per interval whose value at each end equals the scaled sink and whose slope
    ''' there is (vs + cr)/v. Needs at least two points.
    ''' </summary>
    Private Sub Koeffizienten(ByVal GF As Double, ByVal Hoehe As Double)
        Dim i As Integer
        Dim v(), vs_(), cr_() As Double
        Dim T2, T1, q As Double

        ReDim v(Pts - 1)
        ReDim vs_(Pts - 1)
        ReDim cr_(Pts - 1)

        For i = 0 To Pts - 1
            ' The local v shadows the field and holds speeds converted to m/s, so every
            ' coefficient works in m/s.
            v(i) = Me.v(i) * f / 3.6
            vs_(i) = Me.vs(i) * f
            cr_(i) = Me.cr(i) * f
        Next

        ReDim a(Pts - 1)
        ReDim b(Pts - 1)
        ReDim c(Pts - 1)
        ReDim d(Pts - 1)
        For i = 0 To Pts - 2
            T1 = (vs_(i) + cr_(i)) / v(i)
            T2 = (vs_(i + 1) + cr_(i + 1)) / v(i + 1)
            ' Hermite form: a = (T1 + T2 - 2*rise/run)/run^2; b then matches the slope difference
            ' and c the slope at v(i), and d makes the curve pass through vs_(i).
            a(i) = T1 + T2 - 2 * (vs_(i + 1) - vs_(i)) / (v(i + 1) - v(i))
            a(i) = a(i) / (v(i) - v(i + 1)) ^ 2
            b(i) = (T2 - T1 - 3 * a(i) * (v(i + 1) ^ 2 - v(i) ^ 2)) / 2 _
                / (v(i + 1) - v(i))
            c(i) = T1 - 3 * a(i) * v(i) ^ 2 - 2 * b(i) * v(i)
            d(i) = vs_(i) - a(i) * v(i) ^ 3 - b(i) * v(i) ^ 2 - c(i) * v(i)
        Next

        'Tangente durch Max-Pkt = 0
        q = 6 * a(Pts - 2) * v(Pts - 1) + 2 * b(Pts - 2)
        T1 = (vs_(Pts - 1) + cr_(Pts - 1)) / v(Pts - 1)
        ' The quadratic keeps the last cubic's curvature q at the last point, and b and c match
        ' its slope and value there, so the curve continues smoothly beyond it.
        a(Pts - 1) = q / 2
        b(Pts - 1) = T1 - 2 * a(Pts - 1) * v(Pts - 1)
        c(Pts - 1) = vs_(Pts - 1) - a(Pts - 1) * v(Pts - 1) ^ 2 - b(Pts - 1) * v(Pts - 1)
    End Sub

    ''' <summary>
    ''' Takes vv in km/h and uses the first segment whose scaled upper speed exceeds vv; speeds
    ''' below the first point extrapolate segment 0. mstr and m2str are the first and second
    ''' derivatives with respect to speed in m/s.
    ''' </summary>
    Public Overloads Function Vs_V(ByVal vv As Double, ByRef mstr As Double, ByRef m2str As Double) As Double
        Dim i As Integer
        Dim VVs As Double

        For i = 0 To Pts - 2
            If vv < v(i + 1) * f Then
                vv /= 3.6
                VVs = a(i) * vv ^ 3 + b(i) * vv ^ 2 + c(i) * vv + d(i)
                mstr = 3 * a(i) * vv ^ 2 + 2 * b(i) * vv + c(i)
                m2str = 6 * a(i) * vv + 2 * b(i)
                Return VVs
            End If
        Next
        ' No segment matched, so vv lies at or above the last point and the quadratic is used.
        vv /= 3.6
        VVs = a(Pts - 1) * vv ^ 2 + b(Pts - 1) * vv + c(Pts - 1)
        mstr = 2 * a(Pts - 1) * vv + b(Pts - 1)
        m2str = 2 * a(Pts - 1)
        Return VVs
    End Function

    Public Overloads Function Vs_V(ByVal vv As Double) As Double
        Dim mstr, m2str As Double
        Return Vs_V(vv, mstr, m2str)
    End Function

    Public Overloads Function Vs_V(ByVal vv As Double, ByRef mstr As Double) As Double
        Dim m2str As Double
        Return Vs_V(vv, mstr, m2str)
    End Function


    Public Function First_V() As Double
        First_V = v(0) * f
    End Function


    ''' <summary>
    ''' Draws the tangent to the polar at vopt and returns its negated sink-axis intercept plus vm.
    ''' This is the climb rate for which vopt is the optimum speed. The sink at vopt comes back
    ''' through vs.
    ''' </summary>
    Public Function St_vopt_vm(ByVal vopt As Double, ByVal vm As Double, ByRef vs As Double) As Double
        Dim mstr As Double

        vs = Vs_V(vopt, mstr)
        St_vopt_vm = mstr * vopt / 3.6 - vs + vm
    End Function

    ''' <summary>
    ''' Inverts St_vopt_vm, assuming St rises with speed. It steps through the polar points until St
    ''' is bracketed, then bisects to within 0.001.
    ''' </summary>
    Public Function Vopt_St_vm(ByVal St As Double, ByVal vm As Double, ByRef vs As Double) As Double
        Dim i, n As Integer
        Dim St1, St2, St3, V1, V2, V3 As Double

        If St < -3 Then St = -3

        'V minimum
        i = 0
        V1 = v(0) * f
        St1 = St_vopt_vm(V1, vm, vs)
        If St1 = St Then Return V1

        'Schleife entsprechend Vktab(i)
        Do
            i += 1
            ' Past the last point the upper bracket is 300 km/h, evaluated with vm 0.
            If i > Pts - 1 Then
                V2 = 300
                St2 = St_vopt_vm(V2, 0, vs)
                Exit Do
            End If
            V2 = v(i) * f
            St2 = St_vopt_vm(V2, vm, vs)
            If St2 = St Then Return V2
            If St2 < St Then
                St1 = St2
                V1 = V2
            Else
                Exit Do
            End If

        Loop

        n = 0
        Do
            V3 = (V1 + V2) / 2
            St3 = St_vopt_vm(V3, vm, vs)
            If Math.Abs(St3 - St) < 0.001 Then Return V3
            If St3 > St Then
                St2 = St3
                V2 = V3
            Else
                St1 = St3
                V1 = V3
            End If
            ' After about a hundred halvings without convergence it returns 300.
            If n > 100 Then Return 300
            n += 1
        Loop
    End Function

    ''' <summary>
    ''' Minimum-sink speed: bisects between the first polar speed and the best-glide speed (St 0, vm
    ''' 0) for the speed where the polar's slope is zero. Vs is reused for that slope.
    ''' </summary>
    Public Function VVsmin() As Double
        Dim i As Integer
        Dim V1, V2, V3, Vs, VVsmin_ As Double

        V1 = Me.v(0) * f
        V2 = Vopt_St_vm(0, 0, Vs)
        i = 0
        Do
            i += 1
            V3 = (V1 + V2) / 2
            ' A positive slope means the minimum lies lower, so the upper bound moves down. The
            ' loop runs until the slope is under 1e-8 in magnitude.
            VVsmin_ = Vs_V(V3, Vs)
            If Math.Abs(Vs) < 0.00000001 Then Exit Do
            If Vs > 0 Then
                V2 = V3
            Else
                V1 = V3
            End If
        Loop
        Return V3
    End Function

    ''' <summary>
    ''' Speed in a turn at bank Alfa in degrees, for example 80 km/h at 60 degrees gives
    ''' 80/sqrt(0.5), about 113.
    ''' </summary>
    Public Function Vk(ByVal v As Double, ByVal Alfa As Double) As Double
        Return v / Math.Sqrt(Math.Cos(Alfa * Pi / 180))
    End Function

    ''' <summary>
    ''' Sink in a turn grows with cos(alfa)^-1.5.
    ''' </summary>
    Public Function Vsk(ByVal vs As Double, ByVal alfa As Double) As Double
        Return vs / Math.Sqrt(Math.Cos(alfa * Pi / 180) ^ 3)
    End Function

    ''' <summary>
    ''' Radius in metres from speed in km/h: 90 km/h at 30 degrees gives 25^2/9.81/0.5, about 127 m.
    ''' </summary>
    Public Function Radius(ByVal v As Double, ByVal Alfa As Double) As Double
        v /= 3.6
        Return v * v / g / Math.Sin(Alfa * Pi / 180)
    End Function

    ''' <summary>
    ''' Bank angle in degrees from atan(sqrt(-slope*v/(3*sink))). The argument is only non-negative
    ''' where the slope is negative, below minimum-sink speed; elsewhere Math.Sqrt returns NaN.
    ''' </summary>
    Public Function BestAlfa(ByVal v As Double) As Double
        Dim mstr, vs As Double

        vs = Vs_V(v, mstr)
        Return Math.Atan(Math.Sqrt(-mstr * v / 3.6 / 3 / vs)) * 180 / Pi

    End Function

    ''' <summary>
    ''' Bisects between the first polar speed and the minimum-sink speed for the speed whose
    ''' BestAlfa is within 0.01 degree of Alfa. It assumes BestAlfa falls as speed rises, and the
    ''' loop has no iteration cap.
    ''' </summary>
    Public Function V_BestAlfa(ByVal Alfa As Double) As Double
        Dim V, V1, V2, Alfa1 As Double

        V1 = First_V()
        V2 = VVsmin()
        Do
            V = (V1 + V2) / 2
            Alfa1 = BestAlfa(V)
            If Math.Abs(Alfa1 - Alfa) < 0.01 Then Exit Do
            If Alfa1 > Alfa Then
                V1 = V
            Else
                V2 = V
            End If
        Loop
        Return V
    End Function

    ''' <summary>
    ''' Thermal shape: lift is mStmax*(1 - (r/R0)^n) at distance r from the core. dR offsets the
    ''' circle's centre from the core.
    ''' </summary>
    Public Structure ThermikDat
        Dim R0 As Double
        Dim mStmax As Double
        Dim n As Double
        Dim dR As Double
    End Structure
    Public Thermik As ThermikDat
    Public Sub InitThermik(ByVal R0 As Double, ByVal mStmax As Double, ByVal n As Double, ByVal dR As Double)
        With Thermik
            .R0 = R0
            .mStmax = mStmax
            .n = n
            .dR = dR
        End With
    End Sub

    Public Structure SteigDat
        Dim Alfa As Double
        Dim R As Double
        Dim Vsk As Double
        Dim mSt As Double
        Dim St As Double
        Dim Vk As Double
    End Structure
    Public SteigWerte As SteigDat
    ''' <summary>
    ''' Starts halfway between the first polar speed and the minimum-sink speed and applies Newton
    ''' steps to ThGrad_PolGrad, using a 0.01 km/h forward difference as its derivative.
    ''' </summary>
    Public Sub optSteigen()
        Dim i As Integer
        Dim Dif, v1, V2, mstr As Double
        ' Gradientenverfahren, Ergebnis in Steigwerte

        v1 = (First_V() + VVsmin()) / 2
        i = 0
        Do
            i += 1
            If i > 100 Then Exit Do
            Dif = ThGrad_PolGrad(v1)
            ' Stops when the last step moved v1 by less than 0.01, when the gradient is nearly
            ' zero, or after 100 rounds.
            If Math.Abs(V2 - 0.01 - v1) < 0.01 Then Exit Do
            If Math.Abs(Dif) < 0.000001 Then Exit Do
            V2 = v1 + 0.01
            mstr = ThGrad_PolGrad(V2)
            v1 -= (Dif * 0.01 / (mstr - Dif))

        Loop
        With SteigWerte
            .Alfa = BestAlfa(v1)
            .R = (v1 / 3.6) ^ 2 / (g * Math.Sin(.Alfa * Pi / 180))
            .Vk = v1 / Math.Sqrt(Math.Cos(.Alfa * Pi / 180))
            .Vsk = Vs_V(v1) / Math.Cos(.Alfa * Pi / 180) ^ 1.5
            .mSt = mSt_R(.R)
            .St = .mSt - .Vsk
        End With
    End Sub

    ''' <summary>
    ''' Sum of a polar term (slope, bank from BestAlfa and speed) and the negated slope of averaged
    ''' lift over radius, taken over 0.1 m. optSteigen seeks the speed where the sum is zero.
    ''' </summary>
    Private Function ThGrad_PolGrad(ByVal v As Double) As Double
        Dim Alfa, Dif1, Dif2 As Double
        Dim mStr, vs, R, mSt1, mSt2 As Double

        Alfa = BestAlfa(v)
        Alfa *= Pi / 180
        vs = Vs_V(v, mStr)
        Dif1 = mStr * g * Math.Sin(Alfa) / (2 * v / 3.6 * Math.Cos(Alfa) ^ 1.5)

        R = (v / 3.6) ^ 2 / g / Math.Sin(Alfa)
        mSt1 = mSt_R(R)
        mSt2 = mSt_R(R + 0.1)
        Dif2 = (mSt1 - mSt2) / 0.1
        ThGrad_PolGrad = Dif2 + Dif1
    End Function

    ''' <summary>
    ''' Same Newton iteration as optSteigen with the bank held at alfa. It ends only when the
    ''' gradient falls below 1e-6 and has no iteration cap.
    ''' </summary>
    Public Sub optSteigen_AlfaKonst(ByVal alfa As Double)
        Dim Dif1, Dif2, v1, V2 As Double
        ' Gradientenverfahren 

        v1 = (First_V() + VVsmin()) / 2

        Do
            Dif1 = ThGrad_PolGrad_AlfaKonst(v1, alfa)

            If Math.Abs(Dif1) < 0.000001 Then Exit Do
            V2 = v1 + 0.01
            Dif2 = ThGrad_PolGrad_AlfaKonst(V2, alfa)
            v1 -= (Dif1 * 0.01 / (Dif2 - Dif1))

        Loop
        With SteigWerte
            .Alfa = alfa
            .R = (v1 / 3.6) ^ 2 / (g * Math.Sin(.Alfa * Pi / 180))
            .Vk = v1 / Math.Sqrt(Math.Cos(.Alfa * Pi / 180))
            .Vsk = Vs_V(v1) / Math.Cos(.Alfa * Pi / 180) ^ 1.5
            .mSt = mSt_R(.R)
            .St = .mSt - .Vsk
        End With
    End Sub

    Private Function ThGrad_PolGrad_AlfaKonst(ByVal v As Double, ByVal Alfa As Double) As Double
        Dim Dif1, Dif2, mStr, vs, R, mSt1, mSt2 As Double

        Alfa *= Pi / 180
        vs = Vs_V(v, mStr)
        Dif1 = mStr * g * Math.Sin(Alfa) / (2 * v / 3.6 * Math.Cos(Alfa) ^ 1.5)

        R = (v / 3.6) ^ 2 / g / Math.Sin(Alfa)
        mSt1 = mSt_R(R)
        mSt2 = mSt_R(R + 0.1)
        Dif2 = (mSt1 - mSt2) / 0.1
        ThGrad_PolGrad_AlfaKonst = Dif2 + Dif1
    End Function

    ''' <summary>
    ''' Example: mStmax 4, R0 150, n 2 and r 75 give 4*(1 - 0.25) = 3.
    ''' </summary>
    Private Function mSt(ByVal r As Double) As Double
        mSt = Thermik.mStmax - Thermik.mStmax * (r / Thermik.R0) ^ Thermik.n
    End Function


    ''' <summary>
    ''' With dR zero this is plain mSt(r). Otherwise it averages mSt over 360 one-degree points of a
    ''' circle of radius r whose centre sits dR from the core.
    ''' </summary>
    Public Function mSt_R(ByVal r As Double) As Double
        Dim i As Integer
        Dim r2, mSt_, dr, ph, phi As Double

        If Thermik.dR = 0 Then Return mSt(r)
        dr = Thermik.dR
        ph = Pi * 2 / 360
        mSt_ = 0
        phi = 0
        For i = 0 To 359
            ' Law of cosines: the distance from the core to the point at angle phi on the offset
            ' circle.
            r2 = Math.Sqrt((dr + r * Math.Cos(phi)) ^ 2 + (r * Math.Sin(phi)) ^ 2)
            mSt_ += mSt(r2)
            phi += ph
        Next
        mSt_R = mSt_ / 360
    End Function

    ''' <summary>
    ''' Fills SteigWerte for a given bank and speed with the same formulas the optimisers use.
    ''' </summary>
    Public Sub Steigen(ByVal Alfa As Double, ByVal v As Double)
        Dim vs As Double

        vs = Vs_V(v)
        SteigWerte.Alfa = Alfa
        SteigWerte.Vk = v / Math.Cos(Alfa * Pi / 180) ^ 0.5
        SteigWerte.Vsk = vs / Math.Cos(Alfa * Pi / 180) ^ 1.5
        SteigWerte.R = (v / 3.6) ^ 2 / g / Math.Sin(Alfa * Pi / 180)
        SteigWerte.mSt = mSt_R(SteigWerte.R)
        SteigWerte.St = SteigWerte.mSt - SteigWerte.Vsk
    End Sub

    ''' <summary>
    ''' Newton search, starting 20 km/h above minimum-sink speed, for the speed whose sink is vsref
    ''' within 0.0001. It has no iteration cap.
    ''' </summary>
    Public Function V_Vs(ByVal vsref As Double) As Double
        Dim v, vsr, VVsk, vs2 As Double

        VVsk = VVsmin()
        v = VVsk + 20
        Do
            vs2 = Vs_V(v, vsr)
            If Math.Abs(vs2 - vsref) < 0.0001 Then Exit Do
            ' The slope is per m/s, so the step is converted to km/h by 3.6 and halved to damp it.
            v += (vsref - vs2) / vsr * 3.6 * 0.5

        Loop
        Return v
    End Function

    
End Class
