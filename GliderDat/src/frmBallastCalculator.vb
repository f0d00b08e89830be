''' <summary>
''' Compares two gliders on the same final glide and marks which is faster. Each side picks a plane
''' from the shared Planes array and a ballast percentage. VoptVs computes that side's best speed
''' and sink, writes them to labels, and calls FinalGlide. FinalGlide reads those labels back,
''' computes climb time, glide time and average speed, writes them to labels, and calls Winner,
''' which compares the total-time labels. Label text is therefore the handoff between steps. A user
''' close only hides the form, so Plane1, Plane2 and the entries survive.
''' </summary>
Public Class frmBallastCalculator

    ''' <summary>
    ''' Holds the plane whose name matched the coPlane1 selection; stays Nothing until a match is
    ''' found, as does Plane2 for coPlane2.
    ''' </summary>
    Dim Plane1 As clsPlane
    Dim Plane2 As clsPlane

    Private Sub BallastCalculator_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Dont close form!
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' Cancelling a user close and hiding instead keeps this instance for reopening; any other
        ' close reason proceeds.
        e.Cancel = True
        Visible = False
    End Sub

    Private Sub frmBallastCalculator_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Init Form
        InitPlane(coPlane1)
        ' Setting SelectedIndex in InitPlane raises SelectedIndexChanged, so both planes are
        ' assigned and computed during Load.
        InitPlane(coPlane2)
    End Sub

    Private Sub InitPlane(ByVal coP As ComboBox)
        ' Init ComboBoxes, selct first

        Dim IA As Integer
        With coP
            .Items.Clear()
            For IA = 0 To Planes.Length - 1
                .Items.Add(Planes(IA).Name)
            Next IA
            ' With an empty Planes array nothing is selected and the plane fields remain Nothing.
            If .Items.Count > 0 Then coP.SelectedIndex = 0
        End With
    End Sub

    Private Sub coPlane_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles coPlane1.SelectedIndexChanged, coPlane2.SelectedIndexChanged
        ' Plane selected

        Dim coP As ComboBox
        Dim IA As Integer

        coP = CType(sender, ComboBox)
        For IA = 0 To Planes.Length - 1
            ' Planes are matched by displayed name; with duplicate names the first match wins.
            If coP.Text = Planes(IA).Name Then
                If (coP.Name = "coPlane1") Then
                    Plane1 = Planes(IA)
                    VoptVs(Plane1, 1)
                    Exit Sub
                ElseIf (coP.Name = "coPlane2") Then
                    Plane2 = Planes(IA)
                    VoptVs(Plane2, 2)
                    Exit Sub
                Else
                    ' A combo with any other name ends the search without assigning a plane.
                    Exit For
                End If
            End If
        Next IA
    End Sub

    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
            Handles txtFL.LostFocus, txtVm.LostFocus, txtWind.LostFocus, _
            txtHeight.LostFocus, txtDist.LostFocus
        ' General Datas changed

        VoptVs(Plane1, 1)
        ' These inputs are shared by both gliders, so both sides are recomputed.
        VoptVs(Plane2, 2)
    End Sub

    Private Sub txtCR_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
            Handles txtCR1.LostFocus, txtCR2.LostFocus
        ' Climbrate changed

        If CType(sender, TextBox).Name = "txtCR1" Then
            VoptVs(Plane1, 1)
        Else
            VoptVs(Plane2, 2)
        End If
    End Sub

    Private Sub txtDist_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
            txtDist.Validating, txtHeight.Validating, txtWind.Validating, _
            txtVm.Validating, txtCR1.Validating, txtCR2.Validating, txtFL.Validating
        ' Error Check

        Dim textBox As TextBox
        Dim errorMsg As String

        textBox = CType(sender, TextBox)
        errorMsg = textBox.Text

        If IsNumeric(errorMsg) Then
            ErrProv.SetError(textBox, "")
        Else
            errorMsg = "Enter number!"
            ' Cancelling keeps the focus in this box until it holds a number; selecting its text
            ' lets the user simply retype.
            e.Cancel = True
            textBox.Select(0, textBox.Text.Length)
            ErrProv.SetError(textBox, errorMsg)
        End If
    End Sub

    Private Sub VoptVs(ByVal pla As clsPlane, ByVal No As Integer)
        ' Vopt and Vs

        Dim Cbal, CR, FL, Vm, GF, Vopt, Vs As Double

        ' Non-numeric input, seen here before Validating when a box loses the focus, leaves the
        ' results as they are.
        If Not (IsNumeric(txtFL.Text) AndAlso IsNumeric(txtVm.Text) AndAlso IsNumeric(txtCR1.Text) AndAlso IsNumeric(txtCR2.Text)) Then Exit Sub
        FL = CDbl(txtFL.Text)
        Vm = CDbl(txtVm.Text)

        If No = 1 Then
            CR = CDbl(txtCR1.Text)
            ' Cbal is read as the percentage of full ballast.
            Cbal = CDbl(coBallast1.Text)
        Else
            CR = CDbl(txtCR2.Text)
            Cbal = CDbl(coBallast2.Text)
        End If

        ' Interpolates linearly from GFmin at 0 % to GFmax at 100 %, e.g. GFmin 30, GFmax 50, Cbal
        ' 40 gives 30 + 20 * 0.4 = 38.
        GF = pla.GFmin + ((pla.GFmax - pla.GFmin) * Cbal / 100.0)
        pla.GF_FL(GF, FL)

        ' Vs is passed in here and read afterward for its label.
        Vopt = pla.Vopt_St_vm(CR, Vm, Vs)

        If (No = 1) Then
            ' FinalGlide parses these rounded label texts, so it works with the rounded values.
            lblVopt1.Text = Vopt.ToString("0.00")
            lblVs1.Text = Vs.ToString("0.000")
        Else
            lblVopt2.Text = Vopt.ToString("0.00")
            lblVs2.Text = Vs.ToString("0.000")
        End If

        FinalGlide(No)
    End Sub

    Private Sub coBallast_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coBallast1.SelectedIndexChanged, coBallast2.SelectedIndexChanged
        ' Ballast changed

        If (IsNothing(Plane1)) Then Exit Sub

        If CType(sender, ComboBox).Name = "coBallast1" Then
            VoptVs(Plane1, 1)
        Else
            VoptVs(Plane2, 2)
        End If
    End Sub

    Private Sub FinalGlide(ByVal No As Integer)
        ' Final Glide calculation

        Dim Dist, CR, Wind, H, ToCircle, ToGlide, Vm, Vopt, Vs, Hs, Speed As Double

        If Not (IsNumeric(txtDist.Text) AndAlso IsNumeric(txtHeight.Text) AndAlso IsNumeric(txtWind.Text) AndAlso IsNumeric(txtVm.Text) AndAlso IsNumeric(txtCR1.Text) AndAlso IsNumeric(txtCR2.Text)) Then Exit Sub

        ' Units become metres and m/s: distance km to m, wind km/h to m/s; Vopt below also goes
        ' from km/h to m/s.
        Dist = CDbl(txtDist.Text) * 1000.0
        H = CDbl(txtHeight.Text)
        Wind = CDbl(txtWind.Text) / 3.6
        Vm = CDbl(txtVm.Text)

        If (No = 1) Then
            CR = CDbl(txtCR1.Text)
        Else
            CR = CDbl(txtCR2.Text)
        End If

        If (No = 1) Then
            Vopt = CDbl(lblVopt1.Text) / 3.6
        Else
            Vopt = CDbl(lblVopt2.Text) / 3.6
        End If

        If (No = 1) Then
            Vs = CDbl(lblVs1.Text)
        Else
            Vs = CDbl(lblVs2.Text)
        End If

        ' Hs is the height to climb before gliding, solved from Dist = (Vopt+Wind)*(H+Hs)/(Vs-Vm)
        ' + Wind*Hs/CR. Example: Dist 100 km, H 1000, Wind 0, Vopt 108 km/h, Vs-Vm 1 gives Hs =
        ' (100000-30000)/30 = 2333 m.
        Hs = (Dist - (Vopt + Wind) / (Vs - Vm) * H) / ((Vopt + Wind) / (Vs - Vm) + Wind / CR)

        If (Hs > 0.0) Then
            ToCircle = Hs / CR
            ToGlide = (H + Hs) / (Vs - Vm)
            ' Continuing the example with CR 2: circling takes 1167 s and gliding takes 3333 s, so
            ' 100000 m over 4500 s is 80 km/h.
            Speed = Dist / (ToCircle + ToGlide) * 3.6
        Else
            ' A non-positive Hs zeroes every output for this side, which Winner then flags.
            ToCircle = 0.0
            ToGlide = 0.0
            Speed = 0.0
        End If

        If (No = 1) Then
            lblTCircle1.Text = ToCircle.ToString("0")
            lblTGlide1.Text = ToGlide.ToString("0")
            lblTtotal1.Text = (ToCircle + ToGlide).ToString("0")
            lblSpeed1.Text = Speed.ToString("0.00")
        Else
            lblTCircle2.Text = ToCircle.ToString("0")
            lblTGlide2.Text = ToGlide.ToString("0")
            lblTtotal2.Text = (ToCircle + ToGlide).ToString("0")
            lblSpeed2.Text = Speed.ToString("0.00")
        End If

        Winner()
    End Sub

    Private Sub Winner()
        ' Determines winner

        Dim TimeDiff, TTotal1, Ttotal2 As Integer

        lblMessage.Visible = False

        ' The totals come back from the label text as whole seconds.
        TTotal1 = CInt(lblTtotal1.Text)
        Ttotal2 = CInt(lblTtotal2.Text)

        ' The smaller total wins. The winner's label shows its lead in seconds, and the loser's
        ' labels are hidden.
        If TTotal1 < Ttotal2 Then
            lblWin1.Visible = True
            lblSec1.Visible = True

            TimeDiff = Ttotal2 - TTotal1
            lblWin1.Text = TimeDiff.ToString

            lblWin2.Visible = False
            lblSec2.Visible = False
        ElseIf TTotal1 = Ttotal2 Then
            lblWin1.Visible = True
            lblSec1.Visible = True

            lblWin1.Text = 0.ToString
            lblWin2.Text = 0.ToString

            lblWin2.Visible = True
            lblSec2.Visible = True

        Else
            lblWin1.Visible = False
            lblSec1.Visible = False

            TimeDiff = TTotal1 - Ttotal2
            lblWin2.Text = TimeDiff.ToString

            lblWin2.Visible = True
            lblSec2.Visible = True
        End If

        ' A total of zero means that side's glide produced no positive climb height, so the
        ' message is shown.
        If TTotal1 = 0 OrElse Ttotal2 = 0 Then lblMessage.Visible = True
    End Sub

    Private Sub btnCopyClimbrate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopyClimbrate.Click
        ' Copy and calculate Climbrate

        Dim frmc() As Form
        Dim frm As Integer

        ' Only an open, visible frmClimbRate child of the MDI parent allows CR1 and CR2 to be
        ' copied in; otherwise the user is asked to start it.
        frmc = Me.ParentForm.MdiChildren()

        For frm = 0 To frmc.Length - 1
            If frmc(frm).Name = "frmClimbRate" Then
                If frmc(frm).Visible Then
                    txtCR1.Text = CR1.ToString()
                    txtCR2.Text = CR2.ToString()

                    VoptVs(Plane1, 1)
                    VoptVs(Plane2, 2)
                    Exit Sub
                End If
            End If
        Next frm

        MessageBox.Show("Start Climbrate-Diagramm!")
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalculate.Click
        ' Recomputes both sides from the current Vopt and Vs labels without rerunning VoptVs.
        FinalGlide(1)
        FinalGlide(2)
    End Sub

End Class
