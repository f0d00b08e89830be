''' <summary>
''' Plots glide ratio over speed on UserDia for each active entry of Curves 1 to 4. Load fills the
''' diaSet axis settings, passes them to the chart, then draws. AktualisiereGlidingNumber clears
''' every series and reads the settings back. For each active curve it sets the plane's polar for
''' that curve's ballast and FL, then samples one point per km/h. The refresh is public, so it can
''' be called again to redraw from the current Curves.
''' </summary>
Public Class frmGlidingNumber
    Dim GlidingNumberSet As UserDiagramm.UserDiagramm.diaSet

    ''' <summary>
    ''' Closing only hides the form, so this instance is reused.
    ''' </summary>
    Private Sub frmGlidingNumber_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Other close reasons, such as the application exiting, really close the form.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub GlidingNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GlidingNumberSet.Ueberschrift = "Glide Ratio"
        GlidingNumberSet.xoben = False
        GlidingNumberSet.xAchse = "V [km/h]"
        GlidingNumberSet.yAchse = "GN [-]"
        GlidingNumberSet.xa = 60
        GlidingNumberSet.xe = 240
        GlidingNumberSet.dx = 20
        GlidingNumberSet.dxx = 10
        GlidingNumberSet.ya = 0
        GlidingNumberSet.ye = 60
        GlidingNumberSet.dy = 10
        GlidingNumberSet.dyy = 5
        GlidingNumberSet.xFormat = "0"
        GlidingNumberSet.yFormat = "0"
        ' The chart must hold these settings before the first draw, because the refresh reads them
        ' back from it.
        UserDia.SetSetting(GlidingNumberSet)
        AktualisiereGlidingNumber()
    End Sub

    Public Sub AktualisiereGlidingNumber()
        Dim myD As UserDiagramm.UserDiagramm.Daten
        Dim Leg As UserDiagramm.UserDiagramm.Legende
        Dim p As clsPlane, BW As Double, V As Double
        Dim jj As Integer
        UserDia.RemoveAllDatas()
        GlidingNumberSet = UserDia.GetSetting
        Leg = UserDia.NewLegende(Color.Yellow, 1, 0)
        For jj = 1 To 4
            p = Curves(jj).Plane
            If Curves(jj).Aktiv Then
                myD = UserDia.NewDatas(Curves(jj).Farbe, Curves(jj).Width, Curves(jj).Style)
                ' Ballast 0 % gives GFmin and 100 % gives GFmax.
                BW = p.GFmin + (p.GFmax - p.GFmin) * Curves(jj).Ballast / 100
                ' This sets the plane's polar for this wing loading and FL before the sampling
                ' below uses the same plane.
                p.GF_FL(BW, Curves(jj).FL)
                ' Glide ratio is speed in m/s over sink, from the start speed to 300 km/h.
                For V = p.First_V() To 300
                    ' For example, 100 km/h with 0.6 m/s sink gives 27.8 / 0.6 ≈ 46.3.
                    myD.Nextxy(CType(V, Single), CType(V / 3.6 / p.Vs_V(V), Single))
                Next
                If Curves(jj).Leg <> "" Then
                    Leg.Eintrag(Curves(jj).Farbe, Curves(jj).Width, Curves(jj).Style, Curves(jj).Leg)
                End If
            End If
        Next
        UserDia.Invalidate()
    End Sub

End Class
