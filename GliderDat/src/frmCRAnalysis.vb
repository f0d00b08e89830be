''' <summary>
''' Plots climb rate against circling radius for a thermal whose lift falls from maxCR at the centre
''' to zero at R0 with exponent n, using the plane of Curves(1). AktualisiereCRAnalysis is the
''' single redraw routine: it clears the diagram, draws the lift profiles, then for each flight case
''' sweeps speed from First_V to VVsmin, subtracts the circling sink from the lift at the resulting
''' radius, and marks the optimum that p.SteigWerte reports. The text boxes and the bank, DR and
''' speed sliders all update their labels and then call it.
''' </summary>
Public Class frmCRAnalysis

    ''' <summary>
    ''' Diagram settings. They are filled once on Load, then reread from UserDia on each redraw so
    ''' that auto-scaling only changes the axis ends.
    ''' </summary>
    Dim CRAnalysisSet As UserDiagramm.UserDiagramm.diaSet

    Private Sub frmCRAnalysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so it can be shown again with its inputs and
        ' slider positions kept.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub CRAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CRAnalysisSet.Ueberschrift = "CR-Analysis"
        CRAnalysisSet.xoben = False
        CRAnalysisSet.xAchse = "Radius [m]"
        CRAnalysisSet.yAchse = "CR [m/s]"
        CRAnalysisSet.xa = 0
        CRAnalysisSet.xe = 250
        CRAnalysisSet.dx = 50
        CRAnalysisSet.dxx = 10
        CRAnalysisSet.ya = 0
        CRAnalysisSet.ye = 5
        CRAnalysisSet.dy = 0.5
        CRAnalysisSet.dyy = 0.25
        CRAnalysisSet.xFormat = "0"
        CRAnalysisSet.yFormat = "0.0"
        ' The settings must be pushed before the first redraw, because AktualisiereCRAnalysis
        ' reads them back with GetSetting.
        UserDia.SetSetting(CRAnalysisSet)
        AktualisiereCRAnalysis()
    End Sub

    Sub AktualisiereCRAnalysis()
        Dim R0, n, mSt As Double
        Dim maxCR, Radius As Double
        Dim R As Double

        ' If any of the three inputs is not numeric, the previous plot is left untouched.
        If Not (IsNumeric(txtR0.Text) AndAlso IsNumeric(txtmaxCR.Text) AndAlso IsNumeric(txtn.Text)) Then Exit Sub

        ' Every series is removed before redrawing, so repeated calls do not stack curves.
        UserDia.RemoveAllDatas()
        CRAnalysisSet = UserDia.GetSetting


        '' CR-Analyse nach Thermik und Polarenbeziehung
        '' zwischen Ballast und kein Ballast
        Dim Daten1 As UserDiagramm.UserDiagramm.Daten = UserDia.NewDatas(Color.Black, 2, Drawing2D.DashStyle.Dash)
        Dim OptData As UserDiagramm.UserDiagramm.Daten
        Dim Leg As UserDiagramm.UserDiagramm.Legende
        ' One legend gets an entry appended for each optimum series and for the marker below.
        Leg = UserDia.NewLegende(Color.Yellow, 1, 0)

        Dim V, DR, Bank, Vs, CRk, gf As Double
        Dim p As clsPlane

        ' R0 must be positive because it divides R below.
        R0 = txtR0.Text
        maxCR = txtmaxCR.Text

        If chkAutoScale.Checked Then
            ' Auto-scale fits the axes to the thermal: the x axis ends at its radius and the y
            ' axis at its peak lift.
            CRAnalysisSet.xe = CSng(R0)
            CRAnalysisSet.ye = CSng(maxCR)
            UserDia.SetSetting(CRAnalysisSet)
        End If

        n = txtn.Text


        '---------------------------------
        'Horizontal:
        For R = 0 To R0
            ' Lift at radius R. For example, with maxCR=4, R0=200, n=2 and R=100: 4 - 4*0.5^2 = 3
            ' m/s. It gives maxCR at R=0 and 0 at R=R0, and a larger n keeps the core flatter.
            mSt = maxCR - maxCR * (R / R0) ^ n
            Daten1.Nextxy(R, mSt)
        Next


        '---------------------------------
        'Schnitt mit IsoTurn


        Daten1 = UserDia.NewDatas(Color.Black, 2, Drawing2D.DashStyle.Solid)
        ' Everything after this needs the plane, so without it the method shows a message and
        ' stops before the remaining series.
        p = Curves(1).Plane
        If IsNothing(p) Then
            MessageBox.Show("Set Curve 1!")
            Exit Sub
        End If


        UserDia.Ueberschrift = "CR-Analysis for " & Curves(1).Leg

        DR = hbDR.Value

        ' This sets the thermal inside p so that mSt_R gives the lift at a radius. Later sweeps
        ' and optSteigen depend on whichever InitThermik call was last.
        p.InitThermik(R0, maxCR, n, DR)

        For R = 0 To R0
            Vs = p.mSt_R(R)
            Daten1.Nextxy(R, Vs)
        Next R

        '---------------------------------
        ' With Ballast

        Daten1 = UserDia.NewDatas(Color.Red, Curves(1).Width, Drawing2D.DashStyle.Dash)
        OptData = UserDia.NewDatas(Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10)


        ' The ballast percentage interpolates linearly between GFmin and GFmax. For example,
        ' GFmin=350, GFmax=500 and Ballast=40 give 410.
        gf = p.GFmin + (p.GFmax - p.GFmin) * Curves(1).Ballast / 100
        ' This must come before the speed sweeps, because they query p with this gf and
        ' Curves(1).FL.
        p.GF_FL(gf, Curves(1).FL)

        Dim txt As String
        ' Speed rises in 0.1 steps, and the loop ends at the first speed whose best-bank radius
        ' reaches R0, since lift there is zero or less.
        For V = p.First_V() To p.VVsmin Step 0.1
            Bank = p.BestAlfa(V)
            Radius = p.Radius(V, Bank)
            If Radius >= R0 Then Exit For
            Vs = p.Vs_V(V)
            CRk = p.Vsk(Vs, Bank)
            ' The dashed case takes the lift from the formula rather than mSt_R, so DR plays no
            ' part. This matches the InitThermik with 0 that follows.
            Vs = maxCR - maxCR * (Radius / R0) ^ n
            Daten1.Nextxy(Radius, Vs - CRk)
        Next V

        ' The thermal is reset with a last argument of 0, so the optimum marker belongs to the
        ' dashed curve.
        p.InitThermik(R0, maxCR, n, 0)
        p.optSteigen()
        With p.SteigWerte
            OptData.Nextxy(.R, .St)
            ' The indicated speed scales .Vk by the square root of the density ratio between
            ' Rho_FL(p.FL) and rho(0).
            txt = "Bank=" & .Alfa.ToString("0°") & ", V=" & .Vk.ToString("0km/h") & ", IAS=" & (.Vk * Math.Sqrt(clsPlane.Rho_FL(p.FL) / clsPlane.rho(0))).ToString("0km/h") & ", CR=" & .St.ToString("0.00 m/s") & _
            ",Radius=" & .R.ToString("0.0 m")
        End With
        Leg.Eintrag(Color.Red, Curves(1).Width, Drawing2D.DashStyle.Dash, Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10, txt)


        '---------------------------------
        ' With Ballast

        Daten1 = UserDia.NewDatas(Color.Red, Curves(1).Width, Drawing2D.DashStyle.Solid)
        OptData = UserDia.NewDatas(Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10)
        ' DR is restored, so the solid curve and its optimum use the same thermal as the solid
        ' black profile.
        p.InitThermik(R0, maxCR, n, DR)

        For V = p.First_V() To p.VVsmin Step 0.1
            Bank = p.BestAlfa(V)
            Radius = p.Radius(V, Bank)
            If Radius >= R0 Then Exit For
            Vs = p.Vs_V(V)
            CRk = p.Vsk(Vs, Bank)
            Vs = p.mSt_R(Radius)
            Daten1.Nextxy(Radius, Vs - CRk)
        Next V

        p.optSteigen()
        With p.SteigWerte
            OptData.Nextxy(.R, .St)
            txt = "Bank=" & .Alfa.ToString("0°") & ", V=" & .Vk.ToString("0km/h") & ", IAS=" & (.Vk * Math.Sqrt(clsPlane.Rho_FL(p.FL) / clsPlane.rho(0))).ToString("0km/h") & ", CR=" & .St.ToString("0.00 m/s") & _
              ",Radius=" & .R.ToString("0.0 m")
        End With
        Leg.Eintrag(Color.Red, Curves(1).Width, Drawing2D.DashStyle.Solid, Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10, txt)


        ' ----------------------------------
        'Bank=konst. gegebevn von hbBank.value

        Daten1 = UserDia.NewDatas(Color.Blue, Curves(1).Width, Drawing2D.DashStyle.Solid)
        OptData = UserDia.NewDatas(Color.Blue, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10)
        p.InitThermik(R0, maxCR, n, DR)

        ' The bank is fixed at the slider value. Here points at or beyond R0 are skipped and the
        ' loop continues, unlike the best-bank sweeps.
        Bank = hbBank.Value
        For V = p.First_V() To p.VVsmin Step 0.1
            Radius = p.Radius(V, Bank)
            If Radius < R0 Then
                Vs = p.Vs_V(V)
                CRk = p.Vsk(Vs, Bank)
                Vs = p.mSt_R(Radius)
                Daten1.Nextxy(Radius, Vs - CRk)
            End If
        Next

        ' The optimum is searched with the bank held at the slider value.
        p.optSteigen_AlfaKonst(Bank)

        With p.SteigWerte
            OptData.Nextxy(.R, .St)
            txt = "Bank=" & .Alfa.ToString("0°") & ", V=" & .Vk.ToString("0km/h") & ", IAS=" & (.Vk * Math.Sqrt(clsPlane.Rho_FL(p.FL) / clsPlane.rho(0))).ToString("0km/h") & ", CR=" & .St.ToString("0.00 m/s") & _
              ",Radius=" & .R.ToString("0.0 m")
        End With
        Leg.Eintrag(Color.Blue, Curves(1).Width, Drawing2D.DashStyle.Solid, Color.Blue, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10, txt)

        'Marker!
        'Sollfahrt
        OptData = UserDia.NewDatas(Color.Black, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 8)
        ' A zero label means the speed slider range has not been set yet, so it is initialised
        ' first.
        If CInt(lblv.Text) = 0 Then AktualisierehbV()
        ' The slider speed is scaled by 1/sqrt(cos(bank)) in AktualisierehbV, so multiplying by
        ' sqrt(cos(bank)) maps it back. For example, at 45° the factor is about 0.841, so 100
        ' becomes about 84.1.
        V = CDbl(lblv.Text) * Math.Cos(CDbl(lblBank.Text) * 3.141592654 / 180) ^ 0.5
        p.Steigen(CDbl(lblBank.Text), V)
        With p.SteigWerte
            OptData.Nextxy(.R, .St)
            txt = "Bank=" & .Alfa.ToString("0°") & ", V=" & .Vk.ToString("0km/h") & ", IAS=" & (.Vk * Math.Sqrt(clsPlane.Rho_FL(p.FL) / clsPlane.rho(0))).ToString("0km/h") & ", CR=" & .St.ToString("0.00 m/s") & _
              ",Radius=" & .R.ToString("0.0 m")
        End With
        ' The marker entry draws a black symbol on a blue line style.
        Leg.Eintrag(Color.Blue, Curves(1).Width, Drawing2D.DashStyle.Solid, Color.Black, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10, txt)

        ' This forces a repaint with the new series.
        UserDia.Invalidate()
    End Sub

    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmaxCR.LostFocus, txtR0.LostFocus, txtn.LostFocus
        AktualisiereCRAnalysis()
    End Sub

    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtmaxCR.Validating, txtR0.Validating, txtn.Validating
        Dim txt As TextBox
        Dim s As String
        txt = sender
        s = txt.Text
        If IsNumeric(s) Then
            ErrProv.SetError(txt, "")
        Else
            s = "Enter number!"
            ' Cancelling keeps focus in the box. The text is selected so it can be retyped at
            ' once.
            e.Cancel = True
            txt.Select(0, txt.Text.Length)
            ErrProv.SetError(txt, s)
        End If
    End Sub

    Private Sub udDR_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AktualisiereCRAnalysis()
    End Sub

    Private Sub udBank_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AktualisiereCRAnalysis()
    End Sub

    Private Sub hbBank_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbBank.Scroll
        ' The bank is capped at 65°, and the label mirrors the slider because the marker reads its
        ' bank from lblBank.
        If hbBank.Value > 65 Then hbBank.Value = 65
        lblBank.Text = hbBank.Value.ToString
        ' A new bank changes the speed range, so the speed slider is rescaled before redrawing.
        AktualisierehbV()
        AktualisiereCRAnalysis()
    End Sub

    Private Sub hbDR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbDR.Scroll
        ' DR is capped at 100 before being shown and used.
        If hbDR.Value > 100 Then hbDR.Value = 100
        lblDR.Text = hbDR.Value.ToString
        AktualisiereCRAnalysis()
    End Sub

    Private Sub hbV_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbV.Scroll
        Dim Bank, Vmin, Vmax As Double
        If IsNothing(Curves(1).Plane) Then Exit Sub
        ' The speed range is First_V..VVsmin divided by sqrt(cos(bank)). For example, First_V=70
        ' at 30° gives 70/0.9306, which is about 75.
        Bank = hbBank.Value * 3.141592654 / 180
        Vmin = Math.Round(Curves(1).Plane.First_V() / Math.Cos(Bank) ^ 0.5, 0)
        Vmax = Math.Round(Curves(1).Plane.VVsmin() / Math.Cos(Bank) ^ 0.5, 0)
        If hbV.Value < Vmin Then hbV.Value = Vmin
        ' Clamping keeps the value at or below Vmax, although AktualisierehbV sets the Maximum to
        ' Vmax+10.
        If hbV.Value > Vmax Then hbV.Value = Vmax
        lblv.Text = hbV.Value.ToString
        AktualisiereCRAnalysis()
    End Sub
    Private Sub AktualisierehbV()
        Dim Bank, Vmin, Vmax As Double

        If IsNothing(Curves(1).Plane) Then Exit Sub
        Bank = hbBank.Value * 3.141592654 / 180
        Vmin = Math.Round(Curves(1).Plane.First_V() / Math.Cos(Bank) ^ 0.5, 0)
        Vmax = Math.Round(Curves(1).Plane.VVsmin() / Math.Cos(Bank) ^ 0.5, 0)
        ' The bounds are rounded to whole numbers because the scrollbar holds integers.
        hbV.Maximum = Vmax + 10
        hbV.Minimum = Vmin
        If hbV.Value < Vmin Then hbV.Value = Vmin
        If hbV.Value > Vmax Then hbV.Value = Vmax
        lblv.Text = hbV.Value.ToString
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmaxCR.KeyDown, txtn.KeyDown, txtR0.KeyDown
        If e.KeyCode = Keys.Enter Then
            AktualisiereCRAnalysis()
            ' This suppresses the key press after the Enter-triggered redraw, so the text box does
            ' not handle the Enter further.
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
