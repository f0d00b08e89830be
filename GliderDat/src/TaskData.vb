''' <summary>
''' Shows the flight plan's weather and task settings from frmFlightplan.clsFPL_IGC as text in this
''' form's labels.
''' </summary>
Public Class TaskData

    Private Sub TaskData_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Close()
    End Sub

    ''' <summary>
    ''' The labels are filled once at load, so clsFPL_IGC must be populated first, and later changes
    ''' to it don't appear until the form loads again.
    ''' </summary>
    Private Sub TaskData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblScenery.Text = frmFlightplan.clsFPL_IGC.Scenery
        ' Custom numeric formats round to the digits shown and append the unit, so 1234.6 becomes
        ' "1235 m".
        lblWolkenbasis.Text = frmFlightplan.clsFPL_IGC.Basis.ToString("0 m")
        lblWindspeed.Text = frmFlightplan.clsFPL_IGC.WindSpeed.ToString("0.00 km/h")
        lblDirection.Text = frmFlightplan.clsFPL_IGC.WindDir.ToString("0 °")
        lblThermalStrength.Text = frmFlightplan.clsFPL_IGC.Thermikstaerke
        lblStrengthVar.Text = frmFlightplan.clsFPL_IGC.StaerkeVar
        lblThermalWidth.Text = frmFlightplan.clsFPL_IGC.Thermikweite
        lblWidthVar.Text = frmFlightplan.clsFPL_IGC.WeiteVar
        lblThermalActivity.Text = frmFlightplan.clsFPL_IGC.ThermikAktivitaet
        lblStartHeight.Text = frmFlightplan.clsFPL_IGC.AbflugHoehe.ToString("0 m")
        lblFinishHeight.Text = frmFlightplan.clsFPL_IGC.ZielHoehe.ToString("0 m")
    End Sub
End Class
