Public Class frmVavgVoptVmet

    Private VavgVoptSet As UserDiagramm.UserDiagramm.diaSet

    Private Sub frmVavgVoptVmet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so it keeps its chart and slider state and can be
        ' shown again.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub frmVavgVoptVmet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        VavgVoptSet.Ueberschrift = "Vavg - Vopt - Vmet"
        VavgVoptSet.xoben = False
        VavgVoptSet.xAchse = "V [km/h]"
        VavgVoptSet.yAchse = "Cimb Rate [m/s]"
        VavgVoptSet.xa = 0
        VavgVoptSet.xe = 240
        VavgVoptSet.dx = 20
        VavgVoptSet.dxx = 10

        VavgVoptSet.ya = 0
        VavgVoptSet.ye = 5
        VavgVoptSet.dy = 1
        VavgVoptSet.dyy = 0.2

        VavgVoptSet.xFormat = "0"
        VavgVoptSet.yFormat = "0.0"

        'Achsenwerte und Dezimalstellenanzahl bestimmen
        UserDia.SetSetting(VavgVoptSet)
        AktualisiereVavgVopt()
    End Sub

    Public Sub AktualisiereVavgVopt()
        Dim Leg As UserDiagramm.UserDiagramm.Legende
        Dim VavgBlue, VavgRed As UserDiagramm.UserDiagramm.Daten
        Dim VoptBlue, VoptRed As UserDiagramm.UserDiagramm.Daten
        Dim Linienart As Drawing2D.DashStyle
        Dim v, vm, st, GF As Double
        Dim vs As Double
        Dim CI As Integer
        Dim P0 As clsPlane
        '*************************************************
        ' +++  V-avg  +++
        '*************************************************

        'Alle alten Daten löschen
        UserDia.RemoveAllDatas()

        VavgVoptSet = UserDia.GetSetting

        'Linienart als durchgezogene Linie definieren
        Linienart = Drawing2D.DashStyle.Solid

        'Erstelle eine Legende, deren Koordinaten innerhalb des Diagrammes liegen
        Leg = UserDia.NewLegende(Color.Yellow, 0, 0)

        ' Only curve 1 is plotted.
        CI = 1
        UserDia.Ueberschrift = "Vavg-Vopt-Vmet" & " " & " (" & Curves(CI).Leg & ")"

        'Flugzeug übernahme
        P0 = Curves(CI).Plane

        'Vavg Berechnen

        If Curves(CI).Aktiv Then
            'Neue Linien mit der Farbe aus der Nummer, der Strichstärke und der Linienart definieren
            VavgBlue = UserDia.NewDatas(Color.Blue, Curves(CI).Width, Linienart)
            VoptBlue = UserDia.NewDatas(Color.Blue, Curves(CI).Width, Drawing2D.DashStyle.Dash)
            'Flächenbelastung bestimmen
            GF = P0.GFmin + (P0.GFmax - P0.GFmin) * Curves(CI).Ballast / 100
            'Polare bestimmen
            P0.GF_FL(GF, Curves(CI).FL)


            'Bestimme die Geschwindigkeit des besten Gleitens
            v = P0.Vopt_St_vm(0, 0, vs)
            ' Points up to 300 km/h are computed, though the x axis ends at 240.
            Do While v <= 300
                st = P0.St_vopt_vm(v, 0, vs)
                VoptBlue.Nextxy(v, st)
                ' Average speed from cruise speed and climb rate, e.g. v = 150, st = 2, vs = 1
                ' gives 150 * 2 / 3 = 100 km/h.
                VavgBlue.Nextxy(v * st / (st + vs), st)

                v += 1
            Loop

            VavgRed = UserDia.NewDatas(Color.Red, Curves(CI).Width, Linienart)
            VoptRed = UserDia.NewDatas(Color.Red, Curves(CI).Width, Drawing2D.DashStyle.Dash)

            v = P0.VVsmin
            ' The slider holds hundredths, so -100..309 maps to -1.00..3.09 m/s. With the default
            ' LargeChange of 10, the user can scroll only up to 300 (3.00 m/s).
            vm = hbVmet.Value / 100
            Do While v <= 300
                st = P0.St_vopt_vm(v, vm, vs)
                ' When vm reaches vs, no Vavg point is added, because the divisor st + vs - vm
                ' could drop to zero or below; v jumps to P0.V_Vs(vm) instead.
                If vm >= vs Then
                    v = P0.V_Vs(vm)
                    st = P0.St_vopt_vm(v, vm, vs)
                ElseIf st >= 0 Then
                    VavgRed.Nextxy(v * st / (st + vs - vm), st)
                End If
                ' Negative climb rates are not plotted, since the y axis starts at 0.
                If st >= 0 Then
                    VoptRed.Nextxy(v, st)
                End If
                v += 1
            Loop

            If Curves(CI).Leg <> "" Then
                Leg.Eintrag(Color.Red, CInt(Curves(CI).Width), Linienart, "Vavg, Vmet=" & vm & " m/s")
                Leg.Eintrag(Color.Red, CInt(Curves(CI).Width), Drawing2D.DashStyle.Dash, "Vopt, Vmet=" & vm & " m/s")
                Leg.Eintrag(Color.Blue, CInt(Curves(CI).Width), Linienart, "Vavg, Vmet= " & "0" & " m/s")
                Leg.Eintrag(Color.Blue, CInt(Curves(CI).Width), Drawing2D.DashStyle.Dash, "Vopt, Vmet= " & "0" & " m/s")
            End If
        End If


        UserDia.Invalidate()
    End Sub

    Private Sub hbVmet_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbVmet.Scroll
        lblVmet.Text = (hbVmet.Value / 100).ToString("0.00")
        AktualisiereVavgVopt()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Visible = False
    End Sub
End Class
