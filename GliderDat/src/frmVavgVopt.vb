''' <summary>
''' Draws climb rate against speed for each of up to four active curves, in two lines per curve: one
''' against flying speed and one against the resulting average speed. On load the axis ranges and
''' labels are written into VavgVoptSet and passed to UserDia, and then AktualisiereVavgVopt runs.
''' AktualisiereVavgVopt clears all data, reads the settings back, and rebuilds every line and the
''' legend from the shared Curves entries 1 to 4.
''' </summary>
Public Class frmVavgVopt
    Dim VavgVoptSet As UserDiagramm.UserDiagramm.diaSet

    ''' <summary>
    ''' Closing only hides the form, so this instance is reused.
    ''' </summary>
    Private Sub frmVavgVopt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a close by the user becomes a hide; a close for any other reason goes ahead
        ' normally.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub frmVavgVopt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VavgVoptSet.Ueberschrift = "Vavg - Vopt"
        VavgVoptSet.xoben = False
        VavgVoptSet.xAchse = "V [km/h]"
        VavgVoptSet.yAchse = "Cimbrate [m/s]"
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
        ' The settings are set before the first redraw because AktualisiereVavgVopt reads them
        ' back with GetSetting.
        UserDia.SetSetting(VavgVoptSet)
        AktualisiereVavgVopt()
    End Sub

    Public Sub AktualisiereVavgVopt()
        Dim VavgLine As UserDiagramm.UserDiagramm.Daten, VoptLine As UserDiagramm.UserDiagramm.Daten
        Dim i As Double
        Dim Leg As UserDiagramm.UserDiagramm.Legende
        Dim p As clsPlane, BW As Double, VS As Double
        Dim jj As Integer
        ' Clearing first keeps each redraw from stacking onto lines left by an earlier call.
        UserDia.RemoveAllDatas()
        VavgVoptSet = UserDia.GetSetting
        Leg = UserDia.NewLegende(Color.Yellow, 0, 0)
        For jj = 1 To 4
            p = Curves(jj).Plane
            ' An inactive curve adds no lines and no legend entry.
            If Curves(jj).Aktiv Then
                VavgLine = UserDia.NewDatas(Curves(jj).Farbe, Curves(jj).Width, Curves(jj).Style)
                VoptLine = UserDia.NewDatas(Curves(jj).Farbe, Curves(jj).Width, Curves(jj).Style)
                ' Ballast 0 % gives GFmin and 100 % gives GFmax.
                BW = p.GFmin + (p.GFmax - p.GFmin) * Curves(jj).Ballast / 100
                p.GF_FL(BW, Curves(jj).FL)
                Dim V0 As Double, St As Double
                ' V0 is the loop's start speed; if V0 is above 300, the loop draws no points.
                V0 = p.Vopt_St_vm(0, 0, VS)
                ' Speeds run from the start speed to 300 in 1 km/h steps. VoptLine plots St against
                ' flying speed, VavgLine against the average speed, e.g. 150*2/(2+1.5) ≈ 85.7 km/h.
                For i = V0 To 300
                    St = p.St_vopt_vm(i, 0, VS)
                    VoptLine.Nextxy(CType(i, Single), CType(St, Single))
                    VavgLine.Nextxy(CType(i * St / (St + VS), Single), CType(St, Single))
                Next
                ' Curves with empty legend text are drawn but not listed.
                If Curves(jj).Leg <> "" Then
                    Leg.Eintrag(Curves(jj).Farbe, CInt(Curves(jj).Width), Curves(jj).Style, Curves(jj).Leg)
                End If
            End If
        Next
        ' Invalidate makes the control repaint so the rebuilt lines and legend are shown.
        UserDia.Invalidate()
    End Sub

End Class
