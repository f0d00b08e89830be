''' <summary>
''' Works out one leg of a glider flight for the given plane from distance, course, wind, vertical
''' air movement, climb rate and a speed setting. CalcSection stores its inputs in the shared fields
''' d, k, v, vs, Wi, ww, H1 and H2, which DeltaHoehe reads to compute ground speed, glide ratio and
''' the height still to be climbed. Around that call CalcSection runs one of two loops. One corrects
''' the course for wind drift while climbing. The other searches for the speed that reaches H2 with
''' no climb. Results land in DH, tSt, tGl, tges and Vavg, with -999 in tges and Vavg when no answer
''' settles.
''' </summary>
Public Class clsFlightsection
    Public Plane As clsPlane
    Public Dist As Double
    Private rwk As Double
    Public H1 As Double
    Public H2 As Double
    Public Wi, ww As Double
    Public Vm As Double
    Public St, MC As Double
    Public DH As Double
    Public tSt, tGl, tges As Double
    Public Vavg, vg, GZ As Double
    Public v, vs As Double
    Public FG As Boolean
    Private d, k As Double
    Const Pi As Double = 3.141592654


    Sub New(ByVal pla As clsPlane)
        Plane = pla
    End Sub

    Sub CalcSection(ByVal Distance As Double, ByVal direction As Double, ByVal Ho1 As Double, ByVal Ho2 As Double,
                    ByVal Wind As Double, ByVal Windaus As Double, ByVal VMet As Double, ByVal CR As Double, ByVal MCSet As Double)
        Dim Alt1 As Double, ww1 As Double
        Dim Alt2 As Double, ww2 As Double

        Dist = Distance
        rwk = direction
        H1 = Ho1
        H2 = Ho2
        Wi = Wind
        ' Turned by 180 degrees, so ww is the bearing that both the drift vector and the wind
        ' angle in DeltaHoehe are measured on.
        ww = Windaus - 180
        Vm = VMet
        St = CR
        MC = MCSet
        v = Plane.Vopt_St_vm(MCSet, Vm, vs)

        d = Dist
        k = rwk
        tSt = 0

        ' On this first pass ww1 and ww2 are still 0, so d and k only make the
        ' rectangular-to-polar round trip before the first DeltaHoehe.
        Alt1 = d * 1000 * Math.Cos(k * Pi / 180) : Alt2 = d * 1000 * Math.Sin(k * Pi / 180)
        Alt1 -= ww1 : Alt2 -= ww2
        d = Math.Sqrt(Alt1 ^ 2 + Alt2 ^ 2) / 1000
        k = Math.Atan(Alt2 / Alt1) * 180 / Pi
        ' Atan alone gives -90 to 90 degrees, so these branches move k into 0 to 360. Alt1 -1000
        ' with Alt2 -1000 gives Atan 45, so k becomes 225. Alt1 1000 with Alt2 -1000 gives -45, so
        ' k becomes 315.
        If Alt1 < 0 Then
            If Alt2 >= 0 Then
                k = k + 180
            Else
                k = 180 + k
            End If
        ElseIf Alt2 < 0 Then
            k = 360 + k
        End If

        ' DH is the height to climb: a positive value means the glide from H1 cannot reach H2, and
        ' a negative value means there is height to spare.
        DH = DeltaHoehe()

        ' With no climb rate the leg is a pure glide, and DeltaHoehe has already filled tges, H2
        ' and Vavg.
        If St = 0 Then Exit Sub
        d = Dist

        ' With FG set, the missing height is added to H1 instead of being climbed, so no climb
        ' time is booked.
        If FG Then
            'Fahrtüberführung
            tSt = 0
            H1 = H1 + DH
        Else
            If DH >= 0 Then
                Dim i As Integer = 0
Linie50:
                d = Dist : k = rwk
                'DH = f(d, k)
                tSt = DH / St
                ' While climbing for tSt seconds the wind moves the glider Wi/3.6*tSt metres along
                ' ww, and that drift is taken off the course vector. Example: DH 300 m at St 2 m/s
                ' gives 150 s, and a 36 km/h wind then drifts the glider 1500 m.
                ww1 = (Wi / 3.6) * tSt * Math.Cos(ww * Pi / 180) : ww2 = (Wi / 3.6) * tSt * Math.Sin(ww * Pi / 180)
                Alt1 = d * 1000 * Math.Cos(k * Pi / 180) : Alt2 = d * 1000 * Math.Sin(k * Pi / 180)
                Alt1 -= ww1 : Alt2 -= ww2
                d = Math.Sqrt(Alt1 ^ 2 + Alt2 ^ 2) / 1000
                k = Math.Atan(Alt2 / Alt1) * 180 / Pi
                If Alt1 < 0 Then
                    If Alt2 >= 0 Then
                        k = k + 180
                    Else
                        k = 180 + k
                    End If
                ElseIf Alt2 < 0 Then
                    k = 360 + k
                End If
                ' The previous DH is kept in Alt2, and the loop repeats until DH changes by less
                ' than 1 m. After 100 passes it gives the -999 marker instead.
                Alt2 = DH
                DH = DeltaHoehe()
                If (Math.Abs(DH - Alt2) >= 1) Then
                    i += 1
                    If i > 100 Then
                        'Sinkflug
                        DH = -999
                    Else
                        GoTo Linie50
                    End If
                End If
            Else
                'Sinkflug
                Dim dv As Double = 0.1
                Dim i As Integer = 0

                ' Finite-difference step on speed toward DH = 0. With DH -200 at v and -190 at v +
                ' 0.1, v rises by 2. The loop ends when |DH| < 1 or after 100 steps; a DH that has
                ' not settled by then (or is NaN) gives the -999 marker.
                Do
                    Dim DH1 As Double = DH
                    Dim DH2 As Double
                    Dim a As Double = v : v = v + dv
                    vs = Plane.Vs_V(v)
                    DH2 = DeltaHoehe()
                    v = a - (DH1 * dv) / (DH2 - DH1)
                    vs = Plane.Vs_V(v)
                    DH = DeltaHoehe()
                    i += 1
                Loop Until (Math.Abs(DH) < 1) Or i > 100
                If Not (Math.Abs(DH) < 1) Then tges = -999 : Vavg = -999 : Exit Sub

                ' With the spare height used up by flying faster, the leg has no climb, and the
                ' plane derives MC from the speed found.
                St = 0
                MC = Plane.St_vopt_vm(v, Vm, vs)
                DH = 0
                tSt = 0

            End If
        End If

        If (Math.Abs(DH) < 1) Then
            tSt = 0
        Else
            If DH = -999 Then
                tges = -999 : Vavg = -999 : Exit Sub
            Else
                tSt = DH / St
            End If
        End If

        If FG Then tSt = 0
        ' d is in km and vg in km/h, so d / vg * 3600 gives seconds. After the drift loop d is the
        ' drift-corrected glide length, while Vavg uses the original Dist.
        tGl = d / vg * 3600

        tges = tGl + tSt
        Vavg = Dist / tges * 3600
    End Sub

    Private Function DeltaHoehe() As Double
        Dim d1 As Double
        Dim w As Double

        ' Wind triangle: vg is the ground speed along course k for airspeed v. Example with Wi 20
        ' and v 100: w 0 gives 20 + 100 = 120, and w 180 gives 80. At 120 km/h (33.3 m/s) and a
        ' net sink of vs - Vm = 1 m/s, GZ is 33.3, so a 10 km leg costs 300 m.
        w = (k - ww) * Pi / 180
        vg = Wi * Math.Cos(w) + Math.Sqrt((Wi * Math.Cos(w)) ^ 2 + v ^ 2 - Wi ^ 2)

        GZ = vg / 3.6 / (vs - Vm)

        d1 = (d * 1000) / GZ - H1 + H2
        tGl = (d * 1000) / vg * 3.6

        ' With no climb, H2 becomes the height left after tGl seconds of net sinking, and the
        ' average speed equals the ground speed.
        If (St = 0) Then
            tSt = 0
            tges = tGl
            H2 = H1 - tGl * (vs - Vm)
            Vavg = vg
        End If

        Return d1
    End Function

End Class
