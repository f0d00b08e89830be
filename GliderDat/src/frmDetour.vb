''' <summary>
''' Plots, for the glider in Curves(1), the extra climb rate needed so that VRCalc grows by a detour
''' factor of 2 to 10 percent. The load handler sets the diagram's title, axes and ranges once, then
''' calls AktualisiereDetour to rebuild every curve. AktualisiereDetour reads the current setting
''' back before rewriting only the title, so it can be called again to refresh the diagram. For each
''' climb rate it solves numerically for the climb rate whose VRCalc value equals the direct one
''' times the factor. Closing the form by the user only hides it.
''' </summary>
Public Class frmDetour
    Dim DetourSet As UserDiagramm.UserDiagramm.diaSet

    Private Sub frmDetour_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Keep the form instance for reuse; the user's close only hides it.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False

    End Sub

    Private Sub frmDetour_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DetourSet.Ueberschrift = "Detour (" & Curves(1).Leg & ")"
        DetourSet.xoben = False
        DetourSet.xAchse = "Climb Rate [m/s]"
        DetourSet.yAchse = "Delta Climb Rate [m/s]"

        DetourSet.xa = 0
        DetourSet.xe = 5
        DetourSet.dx = 1
        DetourSet.dxx = 0.5
        DetourSet.ya = 0
        DetourSet.ye = 2
        DetourSet.dy = 0.5
        DetourSet.dyy = 0.25
        DetourSet.xFormat = "0.0"
        DetourSet.yFormat = "0.00"
        ' This must run before AktualisiereDetour, which reads the setting back with GetSetting
        ' and changes only the title.
        UserDia.SetSetting(DetourSet)
        AktualisiereDetour()
    End Sub
    Sub AktualisiereDetour()
        UserDia.RemoveAllDatas()
        DetourSet = UserDia.GetSetting
        DetourSet.Ueberschrift = "Detour (" & Curves(1).Leg & ")"
        UserDia.SetSetting(DetourSet)


        Dim Linien(5) As Color
        Dim GF As Double
        Dim Graf As UserDiagramm.UserDiagramm.Daten
        Dim U As String, Max As Integer, VR1 As Double

        'Legende
        Dim Leg As UserDiagramm.UserDiagramm.Legende = UserDia.NewLegende(Color.Yellow, 0, 0)
        Leg.Eintrag(Color.Yellow, "Detour in %")

        'Farbangaben
        Linien(1) = Color.Black
        Linien(2) = Color.Red
        Linien(3) = Color.Blue
        Linien(4) = Color.DarkGreen
        Linien(5) = Color.DarkMagenta


        Dim plane As clsPlane
        ' The plane and its wing loading are the same on every pass, so the five curves differ
        ' only in U2 and colour.
        For I As Integer = 1 To 5
            plane = Curves(1).Plane
            Graf = UserDia.NewDatas(Linien(I), Curves(1).Width, Curves(1).Style)
            ' Berechnung der Grenzpunkte im Diagramm
            GF = plane.GFmin + (plane.GFmax - plane.GFmin) * Curves(1).Ballast / 100
            plane.GF_FL(GF, Curves(1).FL)

            Graf.Nextxy(0, 0)
            ' vorwärts
            ' v2=f(v1)
            ' Ableitung des Minimums
            Dim dx As Double = 0.01

            ' U2 is the detour factor, 1.02 to 1.10 for I = 1 to 5. The label shows the percent
            ' and the angle acos(1/U2), so I = 1 gives "2 % (11 °)" and I = 5 gives "10 % (25 °)".
            Dim U2 As Double = 1 + I * 0.02
            Max = CInt((U2 - 1) * 100)
            U = Max.ToString & " %"
            Max = CInt(System.Math.Acos(1 / U2) * 180 / System.Math.PI)
            U = U & " (" & Max.ToString & " °)"
            For vollkreis As Double = 0.5 To 5 Step 0.25
                Dim vr As Double = VRCalc(plane, vollkreis)
                Dim b As Double
                VR1 = vollkreis * U2
                ' Newton iteration with a forward-difference slope over dx, starting at vollkreis
                ' * U2, until VRCalc(VR1) is within 0.01 of vr * U2.
                Do
                    b = VRCalc(plane, VR1)
                    If System.Math.Abs(vr * U2 - b) < 0.01 Then Exit Do
                    VR1 = VR1 - (b - vr * U2) / (VRCalc(plane, VR1 + dx) - b) * dx
                Loop
                ' The plotted y value is the extra climb rate needed, VR1 minus the starting climb
                ' rate.
                Graf.Nextxy(CSng(vollkreis), CSng(VR1 - vollkreis))
            Next

            If Curves(1).Leg <> "" Then
                Leg.Eintrag(Linien(I), CInt(Curves(1).Width), Curves(1).Style, U)
            End If
        Next

        UserDia.Invalidate()

    End Sub
    Private Function VRCalc(ByVal plane As clsPlane, ByVal St As Double) As Double
        'Berechnung des Vollkreises für einen gegebenen Pullup
        Dim Vopt, W As Double
        Vopt = plane.Vopt_St_vm(St, 0, W)
        ' W is whatever Vopt_St_vm leaves in it, and the result is Vopt scaled by St / (St + W).
        VRCalc = Vopt * St / (St + W)
    End Function

End Class
