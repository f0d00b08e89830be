''' <summary>
''' Plots the climb a glider reaches in a thermal against circling radius. The thermal is entered as
''' an edge radius, a core climb and a profile exponent. AktualisiereClimbRate draws the lift
''' profile from these values. For each active entry of Curves it then draws the plane's climb at
''' each radius and marks its best point, which is also written into the legend. Load, Enter and
''' leaving a box all trigger the same redraw; Validating keeps focus on a box until it holds a
''' number, and closing by the user only hides the form.
''' </summary>
Public Class frmClimbRate
    Inherits Form


    Private ClimbRateSet As UserDiagramm.UserDiagramm.diaSet


    Private Sub frmClimbRate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user's close only hides the form, so it keeps its inputs and diagram settings for
        ' the next showing.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True : Visible = False
    End Sub

    Private Sub Climbrate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Default axes run from 0 to 250 m of radius and from 0 to 5 m/s of climb; when
        ' chkAutoScale is checked, the redraw replaces the axis ends with the entered thermal.
        With ClimbRateSet
            .Ueberschrift = "Climb Rate"
            .xoben = False
            .xAchse = "Radius [m]" : .yAchse = "CR [m/s]"
            .xa = 0 : .xe = 250 : .dx = 50 : .dxx = 10
            .ya = 0 : .ye = 5 : .dy = 0.5 : .dyy = 0.25
            .xFormat = "0" : .yFormat = "0.0"
        End With
        UserDia.SetSetting(ClimbRateSet)
        AktualisiereClimbRate()
    End Sub


    Sub AktualisiereClimbRate()
        Dim i As Integer
        Dim Alfa As Double
        Dim v, Vs As Double
        Dim r, KR, mSt, Vsk As Double
        Dim n As Double

        Dim LinR, LinV As UserDiagramm.UserDiagramm.Daten
        Dim Xp As UserDiagramm.UserDiagramm.Legende
        Dim Yp As UserDiagramm.UserDiagramm.Legende

        Dim s As String
        Dim MaxCR, maxR, GF As Double

        ' Exits before anything is cleared, so a box that is not a number leaves the old diagram
        ' in place.
        If Not (IsNumeric(txtR0.Text) AndAlso IsNumeric(txtmaxCR.Text) AndAlso IsNumeric(txtn.Text)) Then Exit Sub

        UserDia.RemoveAllDatas()

        ' The current settings are read back first, so the autoscale step changes only xe and ye.
        ClimbRateSet = UserDia.GetSetting()

        LinR = UserDia.NewDatas(Color.Black, 2, Drawing2D.DashStyle.Solid)
        Xp = UserDia.NewLegende(Color.Yellow, 0, 1)
        Yp = UserDia.NewLegende(Color.Yellow, 1, 0)

        'Idealkurve
        maxR = CDbl(txtR0.Text)
        MaxCR = CDbl(txtmaxCR.Text)
        If chkAutoScale.Checked Then
            ClimbRateSet.xe = CSng(maxR) : ClimbRateSet.ye = CSng(MaxCR)
            UserDia.SetSetting(ClimbRateSet)
        End If
        n = CDbl(txtn.Text)

        ' Lift falls from MaxCR at the centre to 0 at maxR, and a larger n keeps it high further
        ' out. Example with MaxCR 4, maxR 200, n 2 and r 100: 4 - 4*0.25 = 3 m/s. r rises in 1 m
        ' steps.
        For r = 0 To maxR
            mSt = MaxCR - MaxCR * (r / maxR) ^ n
            LinR.Nextxy(CSng(r), CSng(mSt))
        Next r

        'Leistungskurven
        For i = 1 To 4
            With Curves(i)
                If .Aktiv Then
                    LinR = UserDia.NewDatas(.Farbe, .Width, .Style)
                    LinV = UserDia.NewDatas(.Farbe, UserDiagramm.UserDiagramm.Daten.Symbol.None, 10)

                    ' Interpolated by ballast percent: GFmin 30, GFmax 50 and Ballast 50 give 40.
                    GF = .Plane.GFmin + (.Plane.GFmax - .Plane.GFmin) * .Ballast / 100
                    .Plane.GF_FL(GF, .FL)

                    ' Speed rises in 0.1 steps, and each speed gives a bank angle and a radius.
                    ' The loop stops at the first radius at or beyond maxR, where lift is 0. The
                    ' plotted value is the lift at that radius minus the circling sink Vsk.
                    For v = .Plane.First_V To .Plane.VVsmin Step 0.1
                        Alfa = .Plane.BestAlfa(v)
                        KR = .Plane.Radius(v, Alfa)
                        If KR >= maxR Then Exit For
                        Vs = .Plane.Vs_V(v)
                        Vsk = .Plane.Vsk(Vs, Alfa)
                        mSt = MaxCR - MaxCR * (KR / maxR) ^ n
                        LinR.Nextxy(CSng(KR), CSng(mSt - Vsk))
                    Next v

                    If .Leg <> "" Then
                        s = .Leg
                        Xp.Eintrag(.Farbe, CInt(.Width), .Style, s)
                    End If

                    ' InitThermik passes the same thermal to the plane, and optSteigen fills
                    ' SteigWerte with the best point. Curves 1 and 2 also set CR1 and CR2, rounded
                    ' to 0.01 m/s.
                    .Plane.InitThermik(maxR, MaxCR, n, 0)
                    .Plane.optSteigen()
                    With .Plane
                        If (i = 1) Then CR1 = Math.Round(.SteigWerte.St, 2)
                        If (i = 2) Then CR2 = Math.Round(.SteigWerte.St, 2)
                        LinV.Nextxy(CSng(.SteigWerte.R), CSng(.SteigWerte.St))
                        ' IAS is Vk times the square root of the density ratio between level FL
                        ' and level 0.
                        s = "Bank=" & .SteigWerte.Alfa.ToString("0°") & _
                            ", V=" & .SteigWerte.Vk.ToString("0km/h") & _
                            ", IAS=" & (.SteigWerte.Vk * Math.Sqrt(clsPlane.Rho_FL(.FL) / clsPlane.rho(0))).ToString("0km/h") & _
                            ", CR=" & .SteigWerte.St.ToString("0.00 m/s") & _
                            ",Radius=" & .SteigWerte.R.ToString("0.0 m")
                    End With
                    Yp.Eintrag(.Farbe, Nothing, 10, s)
                End If
            End With
        Next i
        ' Forces a repaint with the new series.
        UserDia.Invalidate()
    End Sub

    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmaxCR.LostFocus _
                                                         , txtn.LostFocus, txtR0.LostFocus
        AktualisiereClimbRate()
    End Sub

    Private Sub txt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtmaxCR.Validating _
                                                          , txtn.Validating, txtR0.Validating
        Dim s As String
        Dim txt As TextBox = CType(sender, TextBox)
        s = txt.Text
        ' A non-number cancels validation, which keeps focus in the box with its text selected and
        ' an error mark shown; a number clears the mark.
        If IsNumeric(s) Then
            ErrProv.SetError(txt, "") : Return
        Else
            s = "Enter number!" : e.Cancel = True
            txt.Select(0, txt.Text.Length)
            ErrProv.SetError(txt, s)
        End If
    End Sub

    Private Sub udCR_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AktualisiereClimbRate()
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmaxCR.KeyDown, _
                                        txtn.KeyDown, txtR0.KeyDown
        ' SuppressKeyPress keeps the Enter key from reaching the text box after the redraw.
        If e.KeyCode = Keys.Enter Then AktualisiereClimbRate() : e.SuppressKeyPress = True
    End Sub
End Class
