''' <summary>
''' Draws the sink-speed polar for up to four configured curves on the UserDia chart. For each curve
''' it can also mark the speed that Vopt_St_vm returns, plus the first faster speed whose glide
''' ratio falls below the scrollbar value. Load fixes the axis ranges and then draws. The scrollbar,
''' the checkbox and other code redraw through the public AktualisiereSpeedPolar, which clears the
''' chart and rebuilds every series from the shared Curves entries.
''' </summary>
Public Class frmSpeedPolar
  Private SpeedPolarSet As UserDiagramm.UserDiagramm.diaSet

  Private Sub frmSpeedPolar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' The user's close only hides the form, so the same instance and its chart settings
    ' survive to be shown again.
    If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
    e.Cancel = True
    Me.Visible = False
  End Sub
  Private Sub SpeedPolar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    SpeedPolarSet.Ueberschrift = "Speed Polar"
    SpeedPolarSet.xoben = True
    SpeedPolarSet.xAchse = "V [km/h]"
    SpeedPolarSet.yAchse = "Vs [m/s]"
    SpeedPolarSet.xa = 60
    SpeedPolarSet.xe = 240
    SpeedPolarSet.dx = 20
    SpeedPolarSet.dxx = 10
    SpeedPolarSet.ya = 0
    SpeedPolarSet.ye = 3.2F
    SpeedPolarSet.dy = 0.2F
    SpeedPolarSet.dyy = 0.1F
    SpeedPolarSet.xFormat = "0"
    SpeedPolarSet.yFormat = "0.0"
    UserDia.SetSetting(SpeedPolarSet)
    AktualisiereSpeedPolar()

  End Sub

  Public Sub AktualisiereSpeedPolar()

    Dim Leg As UserDiagramm.UserDiagramm.Legende, Bd As UserDiagramm.UserDiagramm.Daten

    UserDia.RemoveAllDatas()
    ' Refreshes the stored settings from the chart before the series are rebuilt.
    SpeedPolarSet = UserDia.GetSetting()

    Leg = UserDia.NewLegende(Color.Yellow, 0, 1)

    Dim p As clsPlane, GF As Double

    Dim Vs, V As Double




    For Mindex As Integer = 1 To 4
      p = Curves(Mindex).Plane


      If Curves(Mindex).Aktiv Then
        Bd = UserDia.NewDatas(Curves(Mindex).Farbe, Curves(Mindex).Width, Curves(Mindex).Style)

        ' Ballast is a percentage of the span between the plane's minimum and maximum GF; for
        ' example, GFmin 30, GFmax 50 and Ballast 50 give 30 + 20 * 0.5 = 40.
        GF = p.GFmin + (p.GFmax - p.GFmin) * Curves(Mindex).Ballast / 100
        p.GF_FL(GF, Curves(Mindex).FL)
        ' Samples the sink speed every 1 km/h, from the plane's first speed up to 300 km/h.
        V = p.First_V()
        Do While V <= 300
          Vs = p.Vs_V(V)
          Bd.Nextxy(V, Vs)
          V = V + 1.0#
        Loop

        If Curves(Mindex).Leg <> "" Then
          Leg.Eintrag(Curves(Mindex).Farbe, Curves(Mindex).Width, Curves(Mindex).Style, Curves(Mindex).Leg)
        End If

        If chkGN.Checked Then
          Bd = UserDia.NewDatas(Curves(Mindex).Farbe, UserDiagramm.UserDiagramm.Daten.Symbol.Kreis, 10)
          ' Marks the speed returned by Vopt_St_vm, paired with Vs as it stands after that call.
          V = p.Vopt_St_vm(0, 0, Vs)
          Bd.Nextxy(V, Vs)
          For V_GN As Double = V To 300
            Vs = p.Vs_V(V_GN)
            ' The glide ratio is speed in m/s divided by sink; for example, 108 km/h / 3.6 = 30
            ' m/s with Vs 1.0 gives 30. Only the first speed below the label value is marked, and
            ' then the scan stops.
            If V_GN / 3.6 / Vs < CDbl(lblGN.Text) Then
              Bd.Nextxy(V_GN, Vs)
              Exit For
            End If
          Next
        End If

      End If

    Next

    UserDia.Invalidate()

  End Sub

  Private Sub hbGN_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbGN.Scroll
    ' The label holds the threshold that the glide-ratio test parses, so it is updated before the
    ' redraw.
    lblGN.Text = hbGN.Value.ToString
    AktualisiereSpeedPolar()
  End Sub
  Private Sub chkGN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGN.CheckedChanged
    lblGN.Text = hbGN.Value.ToString
    AktualisiereSpeedPolar()
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.Visible = False
  End Sub
End Class
