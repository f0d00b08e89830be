''' <summary>
''' Form that turns an indicated airspeed, flight level, ballast and an optional measured glide
''' number into true airspeed, sink rate, glide number and Vmet for the plane named on the form.
''' Load fills the plane name, ballast and FL from the FlightPlan form's plane data; the click
''' handler parses the inputs, finds the matching entry in Planes, applies ballast and FL to it,
''' then derives and shows the results.
''' </summary>
Public Class frmTool

    Dim RealGN As Double
    Dim GN As Double
    Dim IAS As Double
    Dim V As Double
    Dim VS As Double
    Dim Vmet As Double
    Dim FL As Double
    Dim Ballast As Double

    Dim Plane As clsPlane

    Private Sub frmTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim FP As frmFlightplan = FlightPlan
        lblPlane.Text = FP.PlaneData.Name
        txtBallast.Text = FP.PlaneData.Ballast
        txtFL.Text = FP.PlaneData.FL

    End Sub

    Private Sub txtCalcVmet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCalcVmet.Click

        ' RealGN is optional: an empty box passes validation and later sets Vmet to 0.
        If IsNumeric(txtRealGN.Text) Then
            RealGN = txtRealGN.Text
        ElseIf txtRealGN.Text <> "" Then
            MessageBox.Show("Real Gliding Number (RealGN) needed as numerical value!")
            Exit Sub
        End If

        If IsNumeric(txtIAS.Text) Then
            IAS = txtIAS.Text
        Else
            MessageBox.Show("Indicated Airspeed (IAS) needed as numerical value!")
            Exit Sub
        End If

        If IsNumeric(txtFL.Text) Then
            FL = txtFL.Text
        Else
            MessageBox.Show("Flight Level (FL) needed as numerical value!")
            Exit Sub
        End If

        If IsNumeric(txtBallast.Text) Then
            Ballast = txtBallast.Text
        Else
            MessageBox.Show("Ballst in % needed as numerical value!")
            Exit Sub
        End If

        Dim Count As Integer
        ' Searches by name; the unknown message fires only once the last entry has failed to
        ' match.
        For Count = 0 To Planes.Length - 1
            If Planes(Count).Name = lblPlane.Text Then
                Plane = Planes(Count)
                Exit For
            Else
                If Count = Planes.Length - 1 Then
                    MessageBox.Show(lblPlane.Text & " is unknown!")
                    Exit Sub
                End If

            End If
        Next

        ' Applies ballast and FL to the plane before its sink rate is read below.
        Plane.Ballast_FL(Ballast, FL)
        ' Scales IAS by the square root of the density ratio between FL 0 and FL, so a ratio of
        ' 1.21 gives V = 1.1 × IAS.
        V = IAS * Math.Sqrt(clsPlane.Rho_FL(0) / clsPlane.Rho_FL(FL))
        VS = Plane.Vs_V(V)
        ' Dividing by 3.6 turns km/h into m/s, so the result is the distance covered per unit of
        ' height lost.
        GN = V / 3.6 / VS
        If txtRealGN.Text <> "" Then
            ' Vmet comes from the gap between the measured and computed glide numbers; when they
            ' are equal, the expression reduces to VS − VS = 0.
            Vmet = (VS - (1 / ((((RealGN - GN) * 3.6) / V) + (1 / VS))))
        Else
            Vmet = 0
        End If

        lblV.Text = V.ToString("0.0")
        lblVs.Text = VS.ToString("0.00")
        lblGN.Text = GN.ToString("0")
        lblVmet.Text = Vmet.ToString("0.00")

    End Sub

End Class
