''' <summary>
''' Draws a chart of circling sink rate against turn radius for up to four configured curves, with
''' an optional marker at a chosen bank angle. Load fixes the axes and titles, hands them to the
''' diagram, then triggers the first redraw. Every redraw and every change of the bank checkbox or
''' slider goes through AktualisiereCirclePolar, which rebuilds all series from the shared Curves
''' entries. Closing by the user only hides the form, so its chart settings survive.
''' </summary>
Public Class frmCirclePolar
    ''' <summary>
    ''' Chart settings, first filled on Load and then read back from the diagram on each redraw, so
    ''' changes made in the diagram are kept.
    ''' </summary>
    Dim CirclePolarSet As UserDiagramm.UserDiagramm.diaSet
    Private Sub frmCirclePolar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so the same instance and its chart settings are
        ' reused when it is shown again.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub CirclePolar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CirclePolarSet.Ueberschrift = "Circle Polar"
        CirclePolarSet.xoben = True
        CirclePolarSet.xAchse = "Radius [m]"
        CirclePolarSet.yAchse = "Vs [m/s]"
        ' X axis runs 0 to 200 with ticks every 25 and subticks every 5; Y axis runs 0 to 2 with
        ' ticks every 0.5 and subticks every 0.1.
        CirclePolarSet.xa = 0
        CirclePolarSet.xe = 200
        CirclePolarSet.dx = 25
        CirclePolarSet.dxx = 5
        CirclePolarSet.ya = 0
        CirclePolarSet.ye = 2
        CirclePolarSet.dy = 0.5
        CirclePolarSet.dyy = 0.1
        CirclePolarSet.xFormat = "0"
        CirclePolarSet.yFormat = "0.0"
        UserDia.SetSetting(CirclePolarSet)
        AktualisiereCirclePolar()
    End Sub
    Public Sub AktualisiereCirclePolar()
        ' Every series is cleared first, so each call rebuilds the chart from scratch instead of
        ' adding to it.
        UserDia.RemoveAllDatas()
        CirclePolarSet = UserDia.GetSetting
        Dim p As clsPlane
        Dim Alfa, V, VV As Double
        Dim Vsk, Vs, Vk, Radius As Double
        Dim Data, Tipp As UserDiagramm.UserDiagramm.Daten
        Dim Leg As UserDiagramm.UserDiagramm.Legende = UserDia.NewLegende(Color.Yellow, 1, 1)
        Dim TippLeg As UserDiagramm.UserDiagramm.Legende = UserDia.NewLegende(Color.Yellow, 0, 0)
        Dim LegText As String
        For i As Integer = 1 To 4
            p = Curves(i).Plane
            If Curves(i).Aktiv Then
                Data = UserDia.NewDatas(Curves(i).Farbe, Curves(i).Width, Curves(i).Style)
                Tipp = UserDia.NewDatas(Curves(i).Farbe, UserDiagramm.UserDiagramm.Daten.Symbol.Quadrat, 10)
                ' Ballast percent interpolates the wing loading, e.g. GFmin 30, GFmax 50 and
                ' Ballast 50 give 40.
                VV = p.GFmin + (p.GFmax - p.GFmin) * Curves(i).Ballast / 100
                p.GF_FL(VV, Curves(i).FL)
                ' Speeds step by 0.1 up to 99% of VVsmin; if First_V is already above that limit,
                ' the curve gets no points.
                For V = p.First_V To p.VVsmin * 0.99 Step 0.1
                    Alfa = p.BestAlfa(V)
                    Radius = p.Radius(V, Alfa)
                    Vs = p.Vs_V(V)
                    Vsk = p.Vsk(Vs, Alfa)
                    Data.Nextxy(CSng(Radius), CSng(Vsk))
                Next V
                ' Only when the box is checked does a single marker at the slider's bank angle
                ' appear, with its own legend line.
                If chkBank.Checked Then
                    Alfa = hbBank.Value
                    V = p.V_BestAlfa(Alfa)
                    Vs = p.Vs_V(V)
                    Radius = p.Radius(V, Alfa)
                    Vsk = p.Vsk(Vs, Alfa)
                    Vk = p.Vk(V, Alfa)
                    Tipp.Nextxy(CSng(Radius), CSng(Vsk))
                    ' IAS is Vk scaled by the square root of the density ratio, e.g. a ratio of
                    ' 0.81 turns 100 km/h into 90 km/h.
                    LegText = String.Concat("Bank=", Alfa.ToString("0°"), ", V=", Vk.ToString("0km/h"), ", IAS=", (Vk * Math.Sqrt(clsPlane.Rho_FL(p.FL) / clsPlane.rho(0))).ToString("0km/h"), ", Vs=", Vsk.ToString("0.00 m/s"), ",Radius=", Radius.ToString("0.0 m"))
                    TippLeg.Eintrag(Curves(i).Farbe, UserDiagramm.UserDiagramm.Daten.Symbol.Quadrat, 10, LegText)
                End If
                ' Curves with empty legend text are drawn but get no legend entry.
                If Curves(i).Leg <> "" Then
                    LegText = Curves(i).Leg
                    Leg.Eintrag(Curves(i).Farbe, CInt(Curves(i).Width), Curves(i).Style, LegText)
                End If
            End If
        Next i
        UserDia.Invalidate()
    End Sub
    Private Sub hbBank_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hbBank.ValueChanged
        ' The bank angle is capped at 65 before the label and chart are updated.
        If hbBank.Value > 65 Then hbBank.Value = 65
        lblBank.Text = hbBank.Value.ToString
        AktualisiereCirclePolar()
    End Sub

    Private Sub chkBank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBank.CheckedChanged
        AktualisiereCirclePolar()
    End Sub
End Class
