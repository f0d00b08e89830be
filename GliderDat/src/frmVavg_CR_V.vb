''' <summary>
''' Plots average cross-country speed against inter-thermal speed V for climb rates of 1 to 4 m/s,
''' using the first curve's plane, ballast and FL. Load sets the axis ranges and then draws, and the
''' scroll bar sets a percentage tolerance and redraws. Each redraw clears the diagram and rebuilds
''' every line, marker and legend entry.
''' </summary>
Public Class frmVavg_CR_V
    Dim VavgCRVSet As UserDiagramm.UserDiagramm.diaSet

    Private Sub frmVavg_CR_V_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close becomes hiding, so the form keeps its state and can be shown again.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub frmVavg_CR_V_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VavgCRVSet.Ueberschrift = "Vavg(CR, V)"
        VavgCRVSet.xoben = False
        VavgCRVSet.xAchse = "V [km/h]"
        VavgCRVSet.yAchse = "Vaverage [km/h]"
        VavgCRVSet.xa = 60
        VavgCRVSet.xe = 280
        VavgCRVSet.dx = 20
        VavgCRVSet.dxx = 10
        VavgCRVSet.ya = 40
        VavgCRVSet.ye = 160
        VavgCRVSet.dy = 20
        VavgCRVSet.dyy = 10
        VavgCRVSet.xFormat = "0"
        VavgCRVSet.yFormat = "0"
        UserDia.SetSetting(VavgCRVSet)
        AktualisiereVavgCRV()
    End Sub

    Public Sub AktualisiereVavgCRV()
        Dim myD As UserDiagramm.UserDiagramm.Daten
        Dim mySym As UserDiagramm.UserDiagramm.Daten
        Dim VavgVopt As Double, VT_VR As Double, VS As Double
        Dim i As Double, Farben() As Color
        Dim Leg As UserDiagramm.UserDiagramm.Legende
        Dim jj As Integer, VR() As Double, IndexP As Integer
        Dim sLeg As String, BW As Double
        Dim p As clsPlane 'Plane
        Dim V0 As Double
        UserDia.RemoveAllDatas()
        VavgCRVSet = UserDia.GetSetting
        Leg = UserDia.NewLegende(Color.Yellow, 0, 0)
        ' With the first curve inactive, the diagram stays empty apart from the legend.
        If Curves(1).Aktiv = False Then Exit Sub

        p = Curves(1).Plane

        ' Ballast percent interpolates the wing loading, e.g. GFmin 30, GFmax 50 and 50% give 40.
        BW = p.GFmin + (p.GFmax - p.GFmin) * Curves(1).Ballast / 100
        p.GF_FL(BW, Curves(1).FL)

        VR = New Double() {0, 1, 2, 3, 4}
        Farben = New Color() {Color.White, Color.Black, Color.Red, Color.Blue, Color.DarkGreen}
        sLeg = p.Name & ", B=" & Curves(1).Ballast & "%, FL=" & Curves(1).FL & " m"
        Leg.Eintrag(Color.Yellow, sLeg)
        ' Index 0 of VR and Farben is never drawn.
        For jj = 1 To 4
            myD = UserDia.NewDatas(Farben(jj), 2, System.Drawing.Drawing2D.DashStyle.Solid)
            mySym = UserDia.NewDatas(Farben(jj), UserDiagramm.UserDiagramm.Daten.Symbol.Kreis, 8)
            V0 = p.Vopt_St_vm(0, 0, VS)
            VavgVopt = p.Vopt_St_vm(VR(jj), 0, VS)
            ' Average speed is speed·CR/(CR+VS), e.g. 150·2/(2+1) gives 100.
            VT_VR = VavgVopt * VR(jj) / (VR(jj) + VS)
            ' IndexP is 0 before the tolerance band, 1 inside it and 3 once both markers are set.
            IndexP = 0
            ' A zero tolerance marks only the reference point and skips the band markers.
            If lblPercent.Text = 0 Then
                mySym.Nextxy(CType(VavgVopt, Single), CType(VT_VR, Single))
                IndexP = 3
            End If
            For i = V0 To 300
                VS = p.Vs_V(i)
                VavgVopt = i * VR(jj) / (VR(jj) + VS)
                myD.Nextxy(CType(i, Single), CType(VavgVopt, Single))
                ' Marks the first V whose average lies within the tolerance below VT_VR, e.g.
                ' above 98 for VT_VR 100 and 2%.
                If IndexP = 0 AndAlso (VT_VR - VavgVopt) < lblPercent.Text / 100 * VT_VR Then
                    IndexP = 1
                    mySym.Nextxy(CType(i, Single), CType(VavgVopt, Single))
                ElseIf IndexP = 1 AndAlso (VT_VR - VavgVopt) > lblPercent.Text / 100 * VT_VR Then
                    IndexP = 2
                    mySym.Nextxy(CType(i, Single), CType(VavgVopt, Single))
                    IndexP = 3
                End If
            Next
            sLeg = "CR=" & CStr(VR(jj)) & " m/s"
            Leg.Eintrag(Farben(jj), 2, System.Drawing.Drawing2D.DashStyle.Solid, sLeg)
        Next
        UserDia.Invalidate()
    End Sub

    Private Sub hbPercent_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hbPercent.Scroll
        ' Halving gives 0.5% steps, e.g. value 5 shows 2.5.
        lblPercent.Text = (hbPercent.Value / 2).ToString
        AktualisiereVavgCRV()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Visible = False
    End Sub
End Class
