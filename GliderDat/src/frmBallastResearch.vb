' Sweeps the glider held in Allgemein.Curves(1) from its minimum to its maximum GF in nBall steps
' and charts how the optimal thermal climb, circling radius, bank and resulting average speed
' change with ballast. Calculate reads the thermal inputs from the text boxes, fills the shared
' sample arrays and their extreme values, and builds one diaSet axis setup per chart.
' Aktualisieren then plots the checked chart from those arrays. Switching the chart only replots,
' while the button, the bank check box and the public refresh method rerun the whole calculation.
Imports UserDiagramm.UserDiagramm


Public Class frmBallastResearch

    Dim VRSet As diaSet
    Dim VRPrSet As diaSet
    Dim StSet As diaSet
    Dim RSet As diaSet
    Dim AlfSet As diaSet

    ''' <summary>
    ''' nBall must stay declared above the sample arrays, because instance fields are initialized in
    ''' order and the arrays take their sizes from it.
    ''' </summary>
    Dim nBall As Integer = 20
    ''' <summary>
    ''' Unrounded extreme average speeds, kept for the percentage chart after the axis rounding
    ''' overwrites the limit slots.
    ''' </summary>
    Dim VRMax As Double
    Dim VRMin As Double

    Private Sub frmBallastResearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults go into the text boxes because Calculate reads its inputs back from the boxes,
        ' not from these arrays.
        R0(1) = 180
        metStmax(1) = 2.5
        a(1) = 10
        HS(1) = 0
        Vmet(1) = 0

        txtmetSt.Text = metStmax(1).ToString
        txtR0.Text = R0(1).ToString
        txta.Text = a(1).ToString
        txtHS.Text = HS(1).ToString
        txtVmet.Text = Vmet(1).ToString

        Call Calculate()
        Call Aktualisieren()

    End Sub

    ''' <summary>
    ''' Only index 1 of these input arrays is used here.
    ''' </summary>
    Private R0(3) As Double, metStmax(3) As Double, a(3) As Double, HS(3) As Double, Vmet(3) As Double
    ''' <summary>
    ''' Indices 0 to nBall hold one sample per ballast step; slot nBall+1 collects the running
    ''' minimum and nBall+2 the running maximum, and both are later rounded to axis limits.
    ''' </summary>
    Private VR(nBall + 2) As Double, St(nBall + 2) As Double, Alf(nBall + 2) As Double, R(nBall + 2) As Double

    Private Sub Calculate()
        Dim dGF As Double, Vs As Double
        Dim n As Integer
        Dim wert As Double
        Dim GF As Double

        ' Each box must hold a number; otherwise the charts keep the previous results.
        If Not (IsNumeric(txtmetSt.Text) AndAlso IsNumeric(txtR0.Text) AndAlso IsNumeric(txta.Text) AndAlso IsNumeric(txtHS.Text) AndAlso IsNumeric(txtVmet.Text)) Then
            MessageBox.Show("Enter number!")
            Exit Sub
        End If
        metStmax(1) = CDbl(txtmetSt.Text)
        R0(1) = CDbl(txtR0.Text)
        a(1) = CDbl(txta.Text)
        HS(1) = CDbl(txtHS.Text)
        Vmet(1) = CDbl(txtVmet.Text)

        With Allgemein.Curves(1).Plane
            Me.txtPlane.Text = .Name
            ' GF for the current ballast percentage, e.g. GFmin 350, GFmax 500 and Ballast 40 give
            ' 350 + 150 * 0.4 = 410.
            GF = .GFmin + (.GFmax - .GFmin) * Allgemein.Curves(1).Ballast / 100
            ' The parentheses pass a copy, so GF_FL cannot write back into GF; this call only
            ' serves the flight-level display, as the loop resets the weight per sample.
            .GF_FL((GF), Allgemein.Curves(1).FL)
            Me.txtFL.Text = .FL.ToString
            ' The thermal is set up once from the inputs, before the loop varies GF per sample.
            .InitThermik(R0(1), metStmax(1), a(1), 0)
            ' Step size so that sample n lies at n/nBall of the ballast range, e.g. (500 - 350) /
            ' 20 = 7.5 per step.
            dGF = (.GFmax - .GFmin) / nBall

            ' Seeds of 1000 and -1000 let the first sample replace both limits.
            VR(nBall + 1) = 1000 : VR(nBall + 2) = -1000
            St(nBall + 1) = 1000 : St(nBall + 2) = -1000
            R(nBall + 1) = 1000 : R(nBall + 2) = -1000
            Alf(nBall + 1) = 1000 : Alf(nBall + 2) = -1000

            ' 21 samples, from 0 % to 100 % ballast.
            For n = 0 To nBall
                GF = (.GFmin + n * dGF)
                .GF_FL(GF, Allgemein.Curves(1).FL)
                If chkSetAlfa.Checked Then
                    ' An invalid bank ends the calculation, so the charts keep the previous
                    ' results.
                    If Not IsNumeric(txtAlfa.Text) Then
                        .optSteigen()
                        MessageBox.Show("Bank must be a number between 20° and 70°!")
                        Exit Sub
                    End If
                    wert = CDbl(txtAlfa.Text)
                    If wert < 20 OrElse wert > 70 Then
                        .optSteigen()
                        MessageBox.Show("Bank must be a number between 20° and 70°!")
                        Exit Sub
                    End If
                    .optSteigen_AlfaKonst(wert)
                Else
                    .optSteigen()
                End If
                ' A sample counts only when the optimum yields a positive climb.
                If .SteigWerte.St > 0 Then
                    St(n) = .SteigWerte.St
                    R(n) = .SteigWerte.R
                    Alf(n) = .SteigWerte.Alfa
                    VR(n) = .Vopt_St_vm(.SteigWerte.St, 0, Vs)
                    ' Turns the speed to fly into an average speed over climb and glide, e.g. VR
                    ' 150, St 2, Vs 1.5, Vmet 0, HS 0 gives 150 * 2 / 3.5 = 85.7 km/h.
                    VR(n) = VR(n) * .SteigWerte.St / (St(n) + Vs - Vmet(1) - HS(1) * VR(n) / 3.6)
                Else
                    ' From the first failing step to the end, samples repeat the last valid one,
                    ' or are 0 when no step succeeded, so the curves stay flat instead of
                    ' dropping.
                    For n1 As Integer = n To nBall
                        If n = 0 Then
                            St(n1) = 0
                            R(n1) = 0
                            Alf(n1) = 0
                            VR(n1) = 0
                        Else
                            St(n1) = St(n - 1)
                            R(n1) = R(n - 1)
                            Alf(n1) = Alf(n - 1)
                            VR(n1) = VR(n - 1)
                        End If
                    Next
                    ' Exit For leaves n at the failing step; a completed loop leaves it at nBall +
                    ' 1.
                    Exit For
                End If

                ' Running minimum and maximum of each quantity, stored in the two extra slots.
                If VR(n) < VR(nBall + 1) Then VR(nBall + 1) = VR(n)
                If VR(n) > VR(nBall + 2) Then VR(nBall + 2) = VR(n)
                If St(n) < St(nBall + 1) Then St(nBall + 1) = St(n)
                If St(n) > St(nBall + 2) Then St(nBall + 2) = St(n)
                If R(n) < R(nBall + 1) Then R(nBall + 1) = R(n)
                If R(n) > R(nBall + 2) Then R(nBall + 2) = R(n)
                If Alf(n) < Alf(nBall + 1) Then Alf(nBall + 1) = Alf(n)
                If Alf(n) > Alf(nBall + 2) Then Alf(nBall + 2) = Alf(n)

            Next
        End With
        ' Without climb even at the lowest ballast every sample is 0, and so are the limits.
        If n = 0 Then
            VR(nBall + 1) = 0 : VR(nBall + 2) = 0 : St(nBall + 1) = 0 : St(nBall + 2) = 0
            R(nBall + 1) = 0 : R(nBall + 2) = 0 : Alf(nBall + 1) = 0 : Alf(nBall + 2) = 0
        End If
        ' Taken before the axis rounding below changes these slots; the percentage chart divides
        ' by this unrounded maximum, taken as 1 when it is 0, so 0 km/h shows as 0 %.
        VRMax = VR(nBall + 2)
        If VRMax = 0 Then VRMax = 1
        VRMin = VR(nBall + 1)

        With VRSet
            .Ueberschrift = "Average Speed"
            .xoben = False
            .xAchse = "Water Ballast [%]"
            .yAchse = "Vavg [km/h]"
            .xa = 0 : .xe = 100 : .dx = 10 : .dxx = 5
            ' The speed axis is floored at the minimum and raised one above the maximum, and the
            ' tick spacing follows the span, e.g. 80 to 95 gives span 15, spacing 2, and ye moves
            ' to 96 so the span splits evenly.
            VR(nBall + 1) = Int(VR(nBall + 1)) : VR(nBall + 2) = Int(VR(nBall + 2)) + 1
            If VR(nBall + 2) - VR(nBall + 1) <= 10 Then
                .ya = CSng(VR(nBall + 1)) : .ye = CSng(VR(nBall + 2))
                .dy = 1 : .dyy = 0.5
            ElseIf VR(nBall + 2) - VR(nBall + 1) <= 20 Then
                .ya = CSng(VR(nBall + 1)) : .ye = CSng(VR(nBall + 2))
                .dy = 2 : .dyy = 1
                If Math.Abs((.ye - .ya) / 2 - Int((.ye - .ya) / 2)) > 0.1 Then
                    .ye = .ye + 1
                End If
            Else
                .ya = CSng(VR(nBall + 1)) : .ye = CSng(VR(nBall + 2))
                .dy = 5 : .dyy = 5
                ' For spans over 20 the top is raised by a full step of 5 when the span is not a
                ' multiple of 5.
                If Math.Abs((.ye - .ya) / 5 - Int((.ye - .ya) / 5)) > 0.1 Then
                    .ye = .ye + 5
                End If
            End If
            .xFormat = "0"
            .yFormat = "0.00"
        End With

        With VRPrSet
            .Ueberschrift = "Average Speed in % of Maximum"
            .xoben = False
            .xAchse = "Water Ballast [%]"
            .yAchse = "Vavg/VavgMax  [%]"
            .xa = 0 : .xe = 100 : .dx = 10 : .dxx = 5
            ' The percentage axis always ends at 100; e.g. VRMin 80 and VRMax 100 give ya = 80,
            ' span 20 and spacing 2.
            .ye = 100 : .ya = Int(CSng(VRMin / VRMax * 100))
            If .ye - .ya <= 10 Then
                .dy = 1 : .dyy = 0.5
            ElseIf .ye - .ya <= 20 Then
                .dy = 2 : .dyy = 2
            Else
                .dy = 10 : .dyy = 10
            End If
            .xFormat = "0"
            .yFormat = "0.00"
        End With

        With StSet
            .Ueberschrift = "Climb Rate"
            .xoben = False
            .xAchse = "Water Ballast [%]"
            .yAchse = "CR [m/s]"
            .xa = 0 : .xe = 100 : .dx = 10 : .dxx = 5
            ' Limits rounded to tenths, down for the minimum and up by one tenth for the maximum,
            ' e.g. 1.23 and 2.47 become 1.2 and 2.5.
            St(nBall + 1) = Int(St(nBall + 1) * 10) / 10 : St(nBall + 2) = (Int(St(nBall + 2) * 10) + 1) / 10
            .ya = CSng(St(nBall + 1)) : .ye = CSng(St(nBall + 2))
            .dy = 0.1 : .dyy = 0.05
            ' Raises the top by the fractional part of span / dy times dy, aiming at a whole
            ' number of ticks.
            .ye = .ye + ((.ye - .ya) / .dy - Int((.ye - .ya) / .dy)) * .dy
            .xFormat = "0"
            .yFormat = "0.00"
        End With
        With RSet
            .Ueberschrift = "Radius"
            .xoben = False
            .xAchse = "Water Ballast [%]"
            .yAchse = "R [m]"
            .xa = 0 : .xe = 100 : .dx = 10 : .dxx = 5
            ' Radius limits go to tens, e.g. 123 and 178 become 120 and 180.
            R(nBall + 1) = Int(R(nBall + 1) / 10) * 10 : R(nBall + 2) = (Int(R(nBall + 2) / 10) + 1) * 10
            .ya = CSng(R(nBall + 1)) : .ye = CSng(R(nBall + 2))
            .dy = 10 : .dyy = 5
            .ye = .ye + ((.ye - .ya) / .dy - Int((.ye - .ya) / .dy)) * .dy
            .xFormat = "0"
            .yFormat = "0"
        End With

        With AlfSet
            .Ueberschrift = "Bank"
            .xoben = False
            .xAchse = "Water Ballast [%]"
            .yAchse = "Alfa [°]"
            .xa = 0 : .xe = 100 : .dx = 10 : .dxx = 5
            Alf(nBall + 1) = Int(Alf(nBall + 1)) : Alf(nBall + 2) = Int(Alf(nBall + 2)) + 1
            .ya = CSng(Alf(nBall + 1)) : .ye = CSng(Alf(nBall + 2))
            .dy = 2 : .dyy = 1
            ' E.g. bank 40.3 to 46.8 gives 40 and 47, span 7 is 3.5 steps of 2, so ye grows by 0.5
            ' * 2 to 48.
            .ye = .ye + ((.ye - .ya) / .dy - Int((.ye - .ya) / .dy)) * .dy
            .xFormat = "0"
            .yFormat = "0"
        End With

        Call Aktualisieren()

    End Sub

    ''' <summary>
    ''' Plots the stored samples of the checked chart after loading its diaSet; it does not
    ''' recalculate.
    ''' </summary>
    Private Sub Aktualisieren()
        Dim a As Daten
        Dim legV, legSt As Legende
        Dim n As Integer


        If optVPr.Checked Then UserDia.SetSetting(VRPrSet)
        If optVavg.Checked Then UserDia.SetSetting(VRSet)
        If optSt.Checked Then UserDia.SetSetting(StSet)
        If optR.Checked Then UserDia.SetSetting(RSet)
        If optAlfa.Checked Then UserDia.SetSetting(AlfSet)

        ' Old series are removed so each redraw shows only the current curve.
        UserDia.RemoveAllDatas()
        a = UserDia.NewDatas(Color.Black, 2, Drawing2D.DashStyle.Solid)
        legV = UserDia.NewLegende(Color.Yellow, 0, 1)
        legSt = UserDia.NewLegende(Color.Yellow, 1, 0)

        For n = 0 To nBall
            ' x is the ballast percentage, e.g. n = 10 gives 50; y is divided by the unrounded
            ' VRMax.
            If optVPr.Checked Then a.Nextxy(n / nBall * 100, VR(n) / VRMax * 100)
            If optVavg.Checked Then a.Nextxy(n / nBall * 100, VR(n))
            If optSt.Checked Then a.Nextxy(n / nBall * 100, St(n))
            If optR.Checked Then a.Nextxy(n / nBall * 100, R(n))
            If optAlfa.Checked Then a.Nextxy(n / nBall * 100, Alf(n))
        Next

        UserDia.Invalidate()

    End Sub


    ''' <summary>
    ''' A chart switch only replots the existing samples.
    ''' </summary>
    Private Sub opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVavg.CheckedChanged, optSt.CheckedChanged, optR.CheckedChanged, optAlfa.CheckedChanged, optVPr.CheckedChanged
        Call Aktualisieren()
    End Sub

    ''' <summary>
    ''' Public entry that recalculates from the current boxes and the current Allgemein.Curves(1)
    ''' data.
    ''' </summary>
    Public Sub AktualisiereBallastResearch()
        Call Calculate()
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Call Calculate()
    End Sub

    Private Sub chkSetAlfa_CheckedChanged(sender As Object, e As EventArgs) Handles chkSetAlfa.CheckedChanged
        ' Recalculates at once so the charts follow the new bank mode; the bank box is shown only
        ' while the mode is on.
        Calculate()
        txtAlfa.Visible = chkSetAlfa.Checked
    End Sub
End Class
