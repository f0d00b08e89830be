''' <summary>
''' Computes a flight plan held as rows of the dgvFPL grid, where each section row carries distance,
''' height, direction, climb rate, met value and MC, and Berechnen runs every row through the shared
''' FS section object to fill speeds, glide numbers, times and a final totals row. Rows named "Leg…"
''' that follow unnamed rows summarise those rows by vector sums and an iterative search for an
''' equivalent climb rate. Two picture boxes redraw the wind and the course from the grid after each
''' calculation. Plans are saved to and loaded from comma text files or built from task files by the
''' nested clsFPL_IGC. Variants snapshot the form and grid so they can be restored later. Shared
''' state includes the global Planes array, the FS object, and the Shared weather fields of
''' clsFPL_IGC, which Variants, Speichern and Laden all read and write.
''' </summary>
Public Class frmFlightplan
    ''' <summary>Klasse, wenn lconfpl- oder igc-datei geladen wird</summary>
    Public FPL_IGC As New clsFPL_IGC
    ''' <summary>
    ''' Plane used by Berechnen: set to Planes(0) on load, then replaced on each calculation by the
    ''' Planes entry whose Name equals coPlane.Text; if none matches it keeps its previous value.
    ''' </summary>
    Friend Plane As clsPlane
    ''' <summary>
    ''' One section calculator serves every row; Berechnen reassigns its Plane before each run and
    ''' reads its outputs (H1, H2, v, vs, tSt, tGl, tges, Vavg, MC) right after each CalcSection
    ''' call, before the next call overwrites them.
    ''' </summary>
    Private FS As clsFlightsection
    Private Const Pi As Double = 3.141592654
    ''' <summary>
    ''' Snapshot of the form: New copies plane, ballast, flight level, wind fields, the Shared
    ''' clsFPL_IGC weather values and 13 grid columns per row; Load writes all of them back and
    ''' recalculates, so result columns 9 to 14 are rebuilt rather than stored.
    ''' </summary>
    Public Class Variants
        Public Name As String
        Private Plane As String
        Private Ballast As String
        Private FlightLevel As String
        Private Wind As String
        Private From As String
        Private Basis As String
        Private AbflugHoehe As String
        Private ZielHoehe As String
        Private Thermikstaerke As String
        Private StaerkeVar As String
        Private Thermikweite As String
        Private WeiteVar As String
        Private ThermikAktivitaet As String
        ''' <summary>
        ''' Indexed (slot, row): slots 0 to 8 hold grid columns 0 to 8 and slots 9 to 12 hold grid
        ''' columns 15 to 18.
        ''' </summary>
        Private p(12, 0) As Object
        ''' <summary>
        ''' Index of the last grid row, which is the totals row, so n + 1 rows are stored.
        ''' </summary>
        Private n As Integer
        Public Sub New(ByVal Nam As String)
            Name = Nam

            Dim j, i As Integer
            ' Reads from the default instance of the form, not from any other open instance.
            With My.Forms.frmFlightplan
                Plane = .coPlane.Text
                Ballast = .coBallast.Text
                FlightLevel = .coFL.Text
                Wind = .txtWind.Text
                From = .txtWW.Text

                With .FPL_IGC
                    ' GetValues hands back the Shared Integer fields as strings through ByRef
                    ' parameters, so this snapshot keeps its own copies of the current weather
                    ' values.
                    .GetValues(Basis, AbflugHoehe, ZielHoehe, Thermikstaerke, StaerkeVar, Thermikweite, WeiteVar, ThermikAktivitaet)
                End With

                n = .dgvFPL.Rows.Count - 1
                ' Resizes to the real row count; the earlier single-column array only serves as a
                ' placeholder.
                ReDim p(12, n)

                For j = 0 To n
                    For i = 0 To 12
                        If i <= 8 Then
                            p(i, j) = .dgvFPL.Rows(j).Cells(i).Value
                        Else
                            ' Slots 9 to 12 skip the result columns 9 to 14, e.g. slot 9 reads
                            ' cell 15 and slot 12 reads cell 18.
                            p(i, j) = .dgvFPL.Rows(j).Cells(i + 6).Value
                        End If
                    Next
                Next

            End With

        End Sub

        ''' <summary>
        ''' Callers clear the grid first; this then sets the row count, fills the stored columns,
        ''' recolours Leg rows and runs Berechnen so the result columns are filled again.
        ''' </summary>
        Public Sub Load()
            Dim j, i As Integer

            With My.Forms.frmFlightplan
                .coPlane.Text = Plane
                .coBallast.Text = Ballast
                .coFL.Text = FlightLevel
                .txtWind.Text = Wind
                .txtWW.Text = From

                ' The Shared Integer fields Basis, AbflugHoehe and ZielHoehe receive strings here
                ' and rely on implicit conversion, e.g. "1250" becomes 1250.
                clsFPL_IGC.Basis = Basis
                clsFPL_IGC.AbflugHoehe = AbflugHoehe
                clsFPL_IGC.ZielHoehe = ZielHoehe
                clsFPL_IGC.Thermikstaerke = Thermikstaerke
                clsFPL_IGC.StaerkeVar = StaerkeVar
                clsFPL_IGC.Thermikweite = Thermikweite
                clsFPL_IGC.WeiteVar = WeiteVar
                clsFPL_IGC.ThermikAktivitaet = ThermikAktivitaet

                ' Sets RowCount before the loop so every row index up to n exists.
                .dgvFPL.RowCount = n + 1
                For j = 0 To n
                    For i = 0 To 18
                        Select Case i
                            Case 0 To 8
                                .dgvFPL.Rows(j).Cells(i).Value = p(i, j)

                            Case 15 To 18
                                ' The reverse of the constructor's mapping: cell 15 takes slot 9,
                                ' cell 18 takes slot 12; cells 9 to 14 stay empty until Berechnen.
                                .dgvFPL.Rows(j).Cells(i).Value = p(i - 6, j)

                        End Select
                    Next

                    ' Row colours are not stored, so Leg rows are recoloured here; only names
                    ' longer than three characters are tested, so a bare "Leg" keeps the default
                    ' colour.
                    Dim s As Object = .dgvFPL.Rows(j).Cells(0).Value
                    If Not IsNothing(s) Then
                        If s.ToString.Length > 3 Then
                            If s.ToString.Substring(0, 3) = "Leg" Then
                                .Zeilenfarbe("Leg", j)
                            End If
                        End If
                    End If
                Next

                'Berechnen
                .Berechnen()
            End With

        End Sub

    End Class
    ''' <summary>
    ''' Runs parallel to liVariants: entry i of the array belongs to list item i, and add, delete
    ''' and rename keep both in step.
    ''' </summary>
    Private VList() As Variants
    ''' <summary>
    ''' Counter for variant names; it is decremented on delete, so the next name is nVar + 1 of the
    ''' reduced count, e.g. after V1..V3 and one delete the next is V3 again.
    ''' </summary>
    Private nVar As Integer

    Private CalcLift As Boolean
    ''' <summary>
    ''' Axis and label settings for the ballast diagram, filled by ShowDia.
    ''' </summary>
    Private VRSet As UserDiagramm.UserDiagramm.diaSet
    ''' <summary>
    ''' Number of ballast steps in OptBallast; with 20 it tries 0, 5, 10 … 100 percent, which is 21
    ''' full calculations.
    ''' </summary>
    Private n As Integer = 20
    ''' <summary>
    ''' Average speed from the totals row for each ballast step, indexed 0 to n.
    ''' </summary>
    Private VR() As Double

    Private ToolForm As Form
    ''' <summary>
    ''' Plane name, ballast and flight level as text, copied just before frmTool opens.
    ''' </summary>
    Friend PlaneData As strPlaneData


#Region "Laden"
    ''' <summary>
    ''' Fills the plane list, prepares a start row and a totals row, and loads a task file when the
    ''' program was started with the "Flightplanner" argument.
    ''' </summary>
    Private Sub frmFlightplan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Planes
        coPlane.Items.Clear()

        Dim i As Integer
        For i = 0 To Planes.Length - 1
            coPlane.Items.Add(Planes(i).Name)
        Next

        If coPlane.Items.Count > 0 Then coPlane.SelectedIndex = 0
        ' Takes the first plane whether or not the list showed one, and FS is built on it so
        ' Berechnen always has a section object.
        Plane = Planes(0)
        FS = New clsFlightsection(Plane)

        ' Row 0 is the start row and the last row becomes the totals row in Berechnen; 1000 is
        ' only the initial start height.
        dgvFPL.RowCount = 2
        dgvFPL.Rows(0).Cells(4).Value = 1000

        ' Without arguments args may hold a single entry.
        If args.Length > 1 AndAlso args(1) = "Flightplanner" Then
            ' Arguments after "Flightplanner" are joined with spaces, so a path split at its
            ' spaces is rebuilt, e.g. "My" and "Task.fpl" give "My Task.fpl".
            Dim s As String = args(2)
            Dim k As Integer
            If args.Length > 3 Then
                For k = 3 To args.Length - 1
                    s = s & " " & args(k)
                Next
            End If
            FPL_IGC.LoadDatei(s)
        End If

    End Sub
#End Region

#Region "ErfassungBerechnen"
    ''' <summary>
    ''' Changes only the displayed text; the stored cell value keeps full precision. Non-numeric
    ''' values such as the hh:mm:ss times pass through unchanged.
    ''' </summary>
    Private Sub dgvFPL_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvFPL.CellFormatting
        If Not IsNumeric(e.Value) Then Exit Sub

        Select Case e.ColumnIndex
            Case 1, 2, 4, 11, 12, 13, 17, 18 'Ballast, FL, Hoehe, tst, tgl, tges, R0, a
                ' Math.Round rounds halves to the even neighbour, so 2.5 shows as 2 and 3.5 as 4.
                e.Value = Math.Round(CDbl(e.Value), 0).ToString
            Case 5 'Dir
                e.Value = Math.Round(CDbl(e.Value), 1).ToString
            Case 3, 6, 7, 8, 9, 10, 14, 16 'Dist, CR, Vmet, MC, V, GN, VRG, metCR
                ' The "0.00" format keeps trailing zeros, e.g. 3 shows as 3.00.
                e.Value = Math.Round(CDbl(e.Value), 2).ToString("0.00")

        End Select

    End Sub
    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Call Berechnen()

    End Sub
    ''' <summary>
    ''' Gives every row that has a direction in cell 5 a CR, Vmet and MC (cells 6 to 8): row 1 gets
    ''' 1, 0 and 1 when empty, each later row copies the row above. Because rows are handled top
    ''' down, a value entered once flows into all following empty rows, e.g. CR 2 in row 1 fills
    ''' rows 2, 3 and 4.
    ''' </summary>
    Private Sub FillMissedValues()
        Dim i As Integer
        Dim k As Integer
        With dgvFPL
            For i = 1 To .RowCount - 1
                For k = 6 To 8
                    If Not IsNothing(.Rows(i).Cells(5).Value) Then
                        If .Rows(i).Cells(5).Value.ToString <> "" Then
                            If IsNothing(.Rows(i).Cells(k).Value) OrElse .Rows(i).Cells(k).Value.ToString = "" Then
                                ' Only row 1 gets fixed defaults; a later row copies whatever the
                                ' previous row holds, which may itself be empty when that row had
                                ' no direction.
                                If i = 1 Then
                                    'erste Zeile
                                    If k = 6 OrElse k = 8 Then
                                        .Rows(i).Cells(k).Value = 1
                                    ElseIf k = 7 Then
                                        .Rows(i).Cells(k).Value = 0
                                    End If
                                Else
                                    'nicht erste Zeile
                                    .Rows(i).Cells(k).Value = .Rows(i - 1).Cells(k).Value
                                End If
                            End If
                        End If
                    End If

                Next
            Next
        End With

    End Sub
    ''' <summary>
    ''' Recomputes the whole grid in three passes after reading plane, ballast, flight level and
    ''' wind from the controls: a backward pass for rows with a value in cell 15, a forward pass
    ''' that computes section rows and summarises Leg rows, and a totals pass over Leg rows. Any
    ''' exception ends the run with its message, leaving cells written so far in place.
    ''' </summary>
    Private Sub Berechnen()
        Dim Ballast As Double
        Dim FL As Double
        Dim s As Double
        Dim CR0 As Double
        Dim MC As Double
        Dim Vm As Double
        Dim H0 As Double
        Dim VRm As Double
        Dim v0 As Double
        Dim v1 As Double
        Dim Erg As Object
        Dim Wind As Double
        Dim wRi As Double
        Dim Richtung As Double
        Dim i As Integer
        Dim L As Integer
        Dim s1, s2 As String
        Dim tGes As Double
        Dim SumDist As Double
        Dim k As Integer
        Dim DeltaD, DeltaDir, DeltaDet, H0zu, GNDetCos, GNDetSin, DeltatGes, Distanz As Double

        Try
            ' CDbl follows the current culture, so the decimal separator in the combo boxes must
            ' match it.
            FL = CDbl(coFL.Text)
            Ballast = CDbl(coBallast.Text)
            For i = 0 To Planes.Length - 1
                If coPlane.Text = Planes(i).Name Then
                    Plane = Planes(i)
                    Exit For
                End If
            Next
            Me.FS.Plane = Plane
            Wind = CDbl(txtWind.Text)
            wRi = CDbl(txtWW.Text)

            ' Sets the base ballast and flight level; per-row values in cells 1 and 2 change them
            ' later, and such a change carries into all following rows because it is not reset.
            Plane.Ballast_FL(Ballast, FL)
            With dgvFPL
                ' Runs before the height check, so cells 6 and 8 are overwritten from lift data
                ' first and FillMissedValues then propagates them.
                If chkCRfromLift.Checked Then Call CalcCRfromLift()

                ' Row 0 must hold the start height; every section reads the height of the row
                ' above as its entry height.
                Erg = .Rows(0).Cells(4).Value
                If Not IsNumeric(Erg) Then
                    MessageBox.Show("First line must contain height!")
                    Exit Sub
                Else
                    H0zu = CDbl(Erg)
                End If
                ' Runs before both passes so each section row has CR, Vmet and MC when CalcSection
                ' reads cells 3 to 8.
                Call FillMissedValues()
                'letzte bis zur zweiten Zeile rückwärts (Höhe, CR variieren)
                For i = .RowCount - 2 To 1 Step -1
                    ' Only rows with a value in cell 15 take part; FS.FG is True just for this
                    ' CalcSection call and set back to False after it.
                    If Not IsNothing(.Rows(i).Cells(15).Value) Then
                        If .Rows(i).Cells(15).Value.ToString <> "" Then
                            'Sollte Höhe oder CR vorhanden sein
                            Me.FS.FG = True

                            For L = 3 To 8
                                Erg = .Rows(i).Cells(L).Value
                                If Not IsNumeric(Erg) Then
                                    MessageBox.Show("Cannot calculate " & .Rows(i).Cells(0).Value.ToString & ". Missing Distance, Height, CR, Vmet or MC.")
                                    Exit Sub
                                End If

                                Select Case L
                                    Case 3
                                        s = CDbl(Erg)
                                    Case 4
                                        H0 = CDbl(Erg)
                                    Case 5
                                        Richtung = CDbl(Erg)
                                    Case 6
                                        CR0 = CDbl(Erg)
                                    Case 7
                                        Vm = CDbl(Erg)
                                    Case 8
                                        MC = CDbl(Erg)
                                End Select
                            Next
                            ' The height of the row above is passed as entry height and is then
                            ' replaced by FS.H1 from this call.
                            Erg = .Rows(i - 1).Cells(4).Value
                            If Not IsNumeric(Erg) Then
                                Exit Sub
                            End If
                            H0zu = CDbl(Erg)
                            ' Arguments: distance, direction, entry height H0zu, row height H0,
                            ' wind speed and direction, Vmet, CR and MC; the same order is used in
                            ' every call below.
                            Me.FS.CalcSection(s, Richtung, H0zu, H0, Wind, wRi, Vm, CR0, MC)
                            .Rows(i - 1).Cells(4).Value = Me.FS.H1
                            Me.FS.FG = False

                        End If
                    End If
                Next

                ' Clearing row 0's name makes the previous-name test at row 1 see an empty string.
                .Rows(0).Cells(0).Value = ""

                ' Stops before the totals row; each row is either computed as a section or, for a
                ' Leg after unnamed rows, built from those rows.
                For i = 1 To .Rows.Count() - 2

                    If IsNothing(.Rows(i).Cells(0).Value) Then .Rows(i).Cells(0).Value = ""
                    Dim b1 As Boolean = False
                    Dim b2 As Boolean = False

                    s1 = .Rows(i).Cells(0).Value.ToString
                    ' Requires more than three characters, so "Leg1" counts as a Leg but a bare
                    ' "Leg" does not.
                    If s1.Length > 3 Then
                        If s1.Substring(0, 3) = "Leg" Then b1 = True
                    End If
                    s2 = .Rows(i - 1).Cells(0).Value.ToString
                    If s2.Length > 3 Then
                        If s2.Substring(0, 3) = "Leg" Then b2 = True
                    End If

                    ' Row 1, unnamed rows and a Leg directly after another Leg are computed as
                    ' sections; any other row (typically a Leg after unnamed rows) goes to the
                    ' summary branch.
                    If i = 1 Or .Rows(i).Cells(0).Value.ToString = "" OrElse (b1 And b2) Then

                        Erg = .Rows(i).Cells(1).Value
                        ' Changes ballast while keeping the current FL; the new ballast then
                        ' applies to every later row until another row sets one.
                        If IsNumeric(Erg) Then Plane.Ballast_FL(CDbl(Erg), Plane.FL)

                        Erg = .Rows(i).Cells(2).Value
                        ' Keeps the current GF and sets the FL from cell 2.
                        If IsNumeric(Erg) Then Plane.GF_FL(Plane.GF, CDbl(Erg))

                        For L = 3 To 8
                            Erg = .Rows(i).Cells(L).Value
                            If Not IsNumeric(Erg) Then
                                MessageBox.Show("Cannot calculate " & .Rows(i).Cells(0).Value.ToString & ". Missing Distance, Height, CR, Vmet or MC.")
                                Exit Sub
                            End If

                            Select Case L
                                Case 3 'Dist
                                    s = CDbl(Erg)
                                Case 4 'Hoehe
                                    H0 = CDbl(Erg)
                                Case 5 'Dir
                                    Richtung = CDbl(Erg)
                                Case 6 'CR
                                    CR0 = CDbl(Erg)
                                Case 7 'Vm
                                    Vm = CDbl(Erg)
                                Case 8 'MC
                                    MC = CDbl(Erg)
                            End Select
                        Next

                        Erg = .Rows(i - 1).Cells(4).Value
                        If Not IsNumeric(Erg) Then
                            Exit Sub
                        End If
                        H0zu = CDbl(Erg)

                        ' H0zu is the height reached at the end of the previous row, H0 the height
                        ' entered for this row.
                        Me.FS.CalcSection(s, Richtung, H0zu, H0, Wind, wRi, Vm, CR0, MC)
                        ' With CR 0 no climbing is planned, so the row's height is replaced by the
                        ' height FS.H2 computed for the end of the glide.
                        If CR0 = 0 Then .Rows(i).Cells(4).Value = Me.FS.H2

                        .Rows(i).Cells(9).Value = Me.FS.v
                        ' Divides FS.v / 3.6 by FS.vs minus this row's Vmet; e.g. v 144, vs 1.5
                        ' and Vmet 0.5 give 40 / 1.0 = 40.
                        .Rows(i).Cells(10).Value = Me.FS.v / 3.6 / (Me.FS.vs - CDbl(.Rows(i).Cells(7).Value))
                        ' CInt rounds the seconds to a whole number before they become hh:mm:ss
                        ' text.
                        .Rows(i).Cells(11).Value = SekToHHMMSS(CInt(Me.FS.tSt))
                        .Rows(i).Cells(12).Value = SekToHHMMSS(CInt(Me.FS.tGl))
                        .Rows(i).Cells(13).Value = SekToHHMMSS(CInt(Me.FS.tges))
                        .Rows(i).Cells(14).Value = Me.FS.Vavg
                        ' When no climbing time results, the MC cell is replaced by the MC value
                        ' FS ends with.
                        If Me.FS.tSt = 0 Then .Rows(i).Cells(8).Value = Me.FS.MC

                    Else
                        ' Walks up from the row above over empty names to find the first row of
                        ' the run; b records that at least one empty row was passed, and stopping
                        ' on a named row steps back one. Example: row 2 "Leg1", rows 3 to 5 empty,
                        ' i = 6: zeiZ goes 5, 4, 3, 2, then back to 3.
                        Dim zeiZ As Integer = i - 1
                        Dim b As Boolean = False
                        Do
                            'Zumindest die Höhe von einer Zeile wird verarbeitet!
                            If .Rows(zeiZ).Cells(0).Value.ToString <> "" Then
                                If b = False Then
                                    Exit Do
                                Else
                                    zeiZ += 1
                                    Exit Do
                                End If
                            Else
                                If zeiZ = 1 Then Exit Do
                                zeiZ -= 1
                                b = True
                            End If
                        Loop

                        ' The Leg starts at the height of the row above the run and ends at the
                        ' height of the run's last row.
                        H0zu = CDbl(.Rows(zeiZ - 1).Cells(4).Value) 'Höhe von erster Zeile, wenn Leg nachfolgt
                        H0 = CDbl(.Rows(i - 1).Cells(4).Value) 'Höhe von letzter Zeile, wenn Leg davor
                        DeltatGes = 0
                        GNDetCos = 0
                        GNDetSin = 0

                        ' Adds the hh:mm:ss times and splits each row into cos and sin components;
                        ' e.g. 10 km at 0 and 10 km at 90 give sums 10 and 10.
                        For L = zeiZ To i - 1
                            Dim ZuvorWZ As String = .Rows(L).Cells(13).Value.ToString()
                            DeltatGes += HHMMSStoSek(ZuvorWZ)
                            DeltaDir = CDbl(.Rows(L).Cells(5).Value)
                            DeltaD = CDbl(.Rows(L).Cells(3).Value)

                            DeltaDet = DeltaD * Math.Cos(DeltaDir * Pi / 180)
                            GNDetCos += DeltaDet

                            DeltaDet = DeltaD * Math.Sin(DeltaDir * Pi / 180)
                            GNDetSin += DeltaDet
                        Next
                        'Neue Werte in Formular
                        .Rows(i).Cells(13).Value = SekToHHMMSS(CInt(DeltatGes))

                        ' Straight-line length of the summed vector, e.g. sums 10 and 10 give
                        ' 14.14.
                        Distanz = Math.Sqrt(GNDetCos ^ 2 + GNDetSin ^ 2)
                        .Rows(i).Cells(3).Value = Distanz.ToString("0.00")

                        ' The Leg ends at the height of the last row it summarises.
                        .Rows(i).Cells(4).Value = .Rows(i - 1).Cells(4).Value

                        ' Atan only returns -90 to 90, so the signs of both sums pick the
                        ' quadrant: cos -10 and sin 10 give -45 + 180 = 135; cos -10 and sin -10
                        ' give 45 + 180 = 225; cos 10 and sin -10 give -45 + 360 = 315.
                        DeltaDir = Math.Atan(GNDetSin / GNDetCos) * 180 / Pi
                        If GNDetCos < 0 Then
                            If GNDetSin >= 0 Then
                                DeltaDir += 180
                            Else
                                DeltaDir = 180 + DeltaDir
                            End If
                        ElseIf GNDetSin < 0 Then
                            DeltaDir = 360 + DeltaDir
                        End If
                        ' Keeps the direction within 0 up to but not including 360.
                        If DeltaDir < 0 Then DeltaDir += 360
                        If DeltaDir >= 360 Then DeltaDir -= 360

                        .Rows(i).Cells(5).Value = DeltaDir.ToString("0.0")
                        ' Kilometres per second times 3600 gives km/h, e.g. 14.14 km in 1800 s
                        ' gives 28.28.
                        .Rows(i).Cells(14).Value = (Distanz / DeltatGes * 3600).ToString("0.00")
                        ' Cells that belong to single sections are cleared, since the Leg only
                        ' carries distance, direction, height, time, average speed and the climb
                        ' rate found below.
                        .Rows(i).Cells(7).Value = ""
                        .Rows(i).Cells(8).Value = ""
                        For L = 9 To 12
                            .Rows(i).Cells(L).Value = ""
                        Next

                        ' The target speed is read back from the formatted text, so it is rounded
                        ' to two decimals.
                        VRm = CDbl(.Rows(i).Cells(14).Value)
                        Richtung = DeltaDir
                        s = Distanz
                        Vm = 0
                        CR0 = 1
                        ' Searches for the CR that makes a single section over the Leg's distance
                        ' and direction reach the same average speed, with MC equal to CR and Vmet
                        ' 0. It stops when the speed is within 0.2 km/h, writing CR, or writes 99
                        ' when FS.v is 300 and -99 when the speed is negative.
                        Do
                            'Nur VR in Variable speichern
                            MC = CR0
                            Me.FS.CalcSection(s, Richtung, H0zu, H0, Wind, wRi, Vm, CR0, MC)
                            v0 = Me.FS.Vavg

                            'Es funktionieren nur sinnvolle Geschwindigkeiten
                            If Me.FS.v = 300 Then
                                .Rows(i).Cells(6).Value = 99
                                Exit Do
                            End If
                            If v0 < 0 Then
                                .Rows(i).Cells(6).Value = -99
                                Exit Do
                            End If

                            If Math.Abs(v0 - VRm) < 0.2 Then
                                .Rows(i).Cells(6).Value = CR0.ToString("0.00")
                                Exit Do
                            End If

                            CR0 += 0.001
                            MC = CR0
                            Me.FS.CalcSection(s, Richtung, H0zu, H0, Wind, wRi, Vm, CR0, MC)
                            v1 = Me.FS.Vavg
                            ' Half a secant step from two runs 0.001 apart: e.g. CR 1.001, v0 80,
                            ' v1 80.01, target 90 gives 1.001 - (-9.99 / 0.01) × 0.0005 = 1.5005.
                            CR0 -= (v1 - VRm) / (v1 - v0) * 0.001 * 0.5
                            MC = CR0
                        Loop
                    End If

                Next

                'Summen
                k = .RowCount - 1
                ' Only rows whose name starts with "Leg" are summed; here three characters are
                ' enough, so a bare "Leg" row also counts.
                SumDist = 0
                tGes = 0
                ' Skips row 0 and the totals row itself.
                For L = 1 To .RowCount - 2
                    s1 = .Rows(L).Cells(0).Value.ToString
                    If s1.Length >= 3 Then
                        If s1.Substring(0, 3) = "Leg" Then
                            SumDist = SumDist + CDbl(.Rows(L).Cells(3).Value)
                            tGes = tGes + HHMMSStoSek(.Rows(L).Cells(13).Value.ToString)
                        End If
                    End If
                Next

                ' The last row is always turned into the totals row, whatever it held before.
                .Rows(k).Cells(0).Value = "Total"
                .Rows(k).DefaultCellStyle.BackColor = Color.Cyan
                .Rows(k).Cells(3).Value = SumDist.ToString("0.00")

                .Rows(k).Cells(13).Value = SekToHHMMSS(CInt(tGes))
                .Rows(k).Cells(14).Value = (SumDist / tGes * 3600).ToString("0.00")

            End With

            ' The plots read the grid, so they are redrawn only after all values are written.
            picWind.Invalidate()
            picFPL.Invalidate()

        Catch ex As Exception
            ' Non-numeric text in the plane, ballast, FL or wind controls ends up here through
            ' CDbl.
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Column 0 accepts names starting with "Leg" after trimming, an empty name, or "Total"; any
    ''' other text cancels the edit and keeps the user in the cell. Accepted names recolour the row.
    ''' </summary>
    Private Sub dgvFPL_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvFPL.CellValidating
        If e.ColumnIndex = 0 Then
            Dim s As String = e.FormattedValue.ToString.Trim()
            If s.Length >= 3 Then
                If s.Substring(0, 3) = "Leg" Then
                    e.Cancel = False
                    GoTo Anfügen
                End If
            End If

            ' Only reached when the name does not start with "Leg"; the Leg case jumps past this
            ' block to the recolouring.
            Select Case s
                Case ""
                    e.Cancel = False
                Case "Total"
                    e.Cancel = False
                Case Else
                    e.Cancel = True
                    MessageBox.Show("Enter 'Leg' or ''!")
                    Exit Sub
            End Select
Anfügen:
            Call Zeilenfarbe(s, e.RowIndex)

        End If
    End Sub
    ''' <summary>
    ''' Sets the background of one row from its name; used after editing, loading and building rows
    ''' from task files.
    ''' </summary>
    Friend Sub Zeilenfarbe(ByVal s As String, ByVal rowindex As Integer)
        Dim f As Color
        Select Case s
            Case ""
                f = Color.White
            Case "Total"
                f = Color.Cyan
            Case Else
                f = Color.White

        End Select

        ' This test decides the final colour: empty gives white and any other text, "Total"
        ' included, gives yellow.
        If s = "" Then
            f = Color.White
        Else
            f = Color.Yellow
        End If
        dgvFPL.Rows(rowindex).DefaultCellStyle.BackColor = f

    End Sub

#End Region

#Region "Wind"
    ''' <summary>
    ''' Draws a centre dot, one to five rings each worth 10 wind units, and a red arrow whose length
    ''' scales with txtWind and whose angle comes from txtWW.
    ''' </summary>
    Private Sub picWind_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picWind.Paint
        Dim gr As System.Drawing.Graphics = e.Graphics
        Dim ym As Single
        Dim W, H As Single
        Dim br As Single
        ' Empty or non-numeric inputs become 0 so the conversions below have a number.
        If Not IsNumeric(txtWind.Text) Then txtWind.Text = "0"
        If Not IsNumeric(txtWW.Text) Then txtWW.Text = "0"
        Dim wind As Single = CSng(txtWind.Text)
        Dim wrTheta As Single = CSng(txtWW.Text)
        Dim bi As Integer
        Dim p0 As Pen
        Dim k As Integer
        Dim sr As Single
        Dim R As Single
        W = picWind.Width
        H = picWind.Height
        br = W / 2
        ym = H / 2
        gr.FillEllipse(Brushes.Black, br - 4, ym - 4, 8, 8)

        ' Ring count by wind: up to 10 gives 1, above 10 gives 2, above 20 gives 3, above 30 gives
        ' 5.
        bi = 1
        Select Case wind
            Case Is > 30
                bi = 5
            Case Is > 20
                bi = 3
            Case Is > 10
                bi = 2
        End Select

        ' Ring spacing so the outermost ring fits the box width minus 10 pixels; e.g. width 110
        ' and 3 rings give 100 / 6 ≈ 16.7 px.
        sr = (W - 10) / (2 * bi)
        For k = 1 To bi
            R = sr * k
            gr.DrawEllipse(Pens.Black, br - R, ym - R, 2 * R, 2 * R)
        Next

        ' W is reused as the arrow length: one ring per 10 units, so wind 25 with spacing 16.7
        ' gives about 41.7 px.
        W = wind / 10 * sr
        p0 = New Pen(Color.Red, 2)
        gr.ResetTransform()
        gr.TranslateTransform(br, ym)
        ' Rotates clockwise by the direction in degrees around the centre; the line is drawn along
        ' +Y, so 0 points straight down from the centre.
        gr.RotateTransform(wrTheta)
        gr.DrawLine(p0, 0, 0, 0, W)
        ' The two head strokes are drawn only when the arrow is at least one pixel long, and they
        ' point away from the centre.
        If Math.Abs(W) >= 1 Then
            gr.DrawLine(p0, 0, W, 3, W - 8)
            gr.DrawLine(p0, 0, W, -3, W - 8)
        End If
        wrTheta = wrTheta - 180
        If wrTheta < 0 Then wrTheta += 360
        p0.Dispose()

    End Sub
    Private Sub txtWind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWind.KeyPress
        ' Chr(13) is the Enter key, so the wind picture updates when Enter is pressed.
        If e.KeyChar = Chr(13) Then picWind.Invalidate()
    End Sub
    Private Sub txtWind_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWind.Validating
        picWind.Invalidate()
    End Sub
    Private Sub txtWW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWW.KeyPress
        If e.KeyChar = Chr(13) Then picWind.Invalidate()
    End Sub
    Private Sub txtWW_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWW.Validating
        picWind.Invalidate()
    End Sub
#End Region

#Region "Plot"
    ''' <summary>
    ''' Draws the course in two layers: a black line through every section row and a red dashed line
    ''' with dots through the Leg rows, both scaled to the first layer's range. A short line across
    ''' the start marks the first Leg's direction. Any error shows a message instead of the drawing.
    ''' </summary>
    Private Sub picFPL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picFPL.Paint
        Try
            Dim g As Graphics = e.Graphics
            Dim W0, H0 As Single
            ' W0 holds the usable width and H0 the usable height. They go to XtoP as xpmax and
            ' ypmax, giving a box from 10 to width-20 and from 10 to height-20.
            W0 = picFPL.Width - 20
            H0 = picFPL.Height - 20
            Dim xp0, yp0 As Single
            xp0 = 10
            yp0 = 10

            ' Slot 0 is filled from row 1 and the arrays grow by one for every later section row.
            Dim sDist(0) As String
            Dim sDir(0) As String
            Dim s1, s2 As String
            Dim theta As Double
            Dim i As Integer
            Dim j As Integer
            Dim p As Pen
            Dim x, y As Single
            Dim x1max, y1max, y1min, x1min As Single
            Dim s, k, z As Integer
            With dgvFPL
                Try
                    ' Includes the totals row; its name "Total" is neither empty nor a Leg name,
                    ' so it is not collected.
                    For i = 1 To .RowCount - 1
                        If i = 1 Then 'Erste Zeile (Abflugbasis bis 
                            sDist(0) = .Rows(i).Cells(3).Value.ToString
                            sDir(0) = .Rows(i).Cells(5).Value.ToString
                        Else
                            If IsNothing(.Rows(i).Cells(0).Value) Then
                                Exit Sub
                            End If

                            s1 = .Rows(i).Cells(0).Value.ToString
                            s2 = .Rows(i - 1).Cells(0).Value.ToString

                            If IsNothing(s1) Then s1 = ""
                            If IsNothing(s2) Then s2 = ""

                            ' Collects the same rows Berechnen treats as sections: unnamed rows
                            ' and a Leg directly after another Leg.
                            If s1 = "" OrElse (s1.Substring(0, 3) = "Leg" AndAlso s2.Length >= 3 AndAlso s2.Substring(0, 3) = "Leg") Then
                                ReDim Preserve sDist(sDist.Length)
                                ReDim Preserve sDir(sDir.Length)
                                sDist(sDist.Length - 1) = .Rows(i).Cells(3).Value.ToString
                                sDir(sDir.Length - 1) = .Rows(i).Cells(5).Value.ToString

                            End If
                        End If
                    Next
                Catch ex As Exception
                    ' A missing value in cell 3 or 5 ends painting here silently, leaving the box
                    ' blank.
                    Exit Sub
                End Try

                If sDist.Length < 1 Then Exit Sub

                ' One more point than sections: the origin plus the end of each section.
                Dim pnt(sDist.Length) As System.Drawing.PointF
                pnt(0).X = 0
                pnt(0).Y = 0

                ' Points are cumulative with X = d·sin and Y = d·cos, so 10 km at 90 leads from
                ' (0, 0) to (10, 0).
                For i = 1 To pnt.Length - 1
                    theta = CDbl(sDir(i - 1)) * Pi / 180
                    pnt(i).X = CSng(sDist(i - 1)) * Math.Sin(theta)
                    pnt(i).Y = CSng(sDist(i - 1)) * Math.Cos(theta)
                    If i > 0 Then
                        pnt(i).X += pnt(i - 1).X
                        pnt(i).Y += pnt(i - 1).Y
                    End If
                Next

                '1. Wertbereich
                x1min = 10000
                ' pnt(0) is the origin, so the range always contains (0, 0).
                y1min = 10000
                x1max = 0
                y1max = 0
                For j = 0 To pnt.Length - 1
                    If pnt(j).X < x1min Then x1min = pnt(j).X
                    If pnt(j).X > x1max Then x1max = pnt(j).X
                    If pnt(j).Y < y1min Then y1min = pnt(j).Y
                    If pnt(j).Y > y1max Then y1max = pnt(j).Y
                Next

                '2. Wertbereich
                For k = 0 To pnt.Length - 1
                    ' XtoP replaces each world coordinate by its pixel coordinate in place through
                    ' ByRef.
                    Call XtoP(pnt(k).X, pnt(k).Y, x1max, x1min, y1max, y1min, W0, xp0, H0, yp0)
                Next

                g.DrawLines(Pens.Black, pnt)

                ' The second layer reuses the first layer's range, so both lines share one scale.
                ReDim sDist(0)
                ReDim sDir(0)
                For s = 1 To .RowCount - 1
                    s1 = .Rows(s).Cells(0).Value.ToString
                    If IsNothing(s1) Then s1 = ""
                    If s1.Length >= 3 Then
                        If s1.Substring(0, 3) = "Leg" Then
                            ' The first Leg fills slot 0; each further Leg grows the arrays by
                            ' one.
                            If Not IsNothing(sDist(0)) Then
                                ReDim Preserve sDist(sDist.Length)
                                ReDim Preserve sDir(sDir.Length)
                            End If
                            sDist(sDist.Length - 1) = .Rows(s).Cells(3).Value.ToString
                            sDir(sDir.Length - 1) = .Rows(s).Cells(5).Value.ToString
                        End If
                    End If
                Next

                ' ReDim without Preserve discards the previous points before the Leg points are
                ' built.
                ReDim pnt(sDist.Length)
                pnt(0).X = 0
                pnt(0).Y = 0

                For k = 1 To pnt.Length - 1
                    theta = CDbl(sDir(k - 1)) * Pi / 180
                    pnt(k).X = CSng(sDist(k - 1)) * Math.Sin(theta)
                    pnt(k).Y = CSng(sDist(k - 1)) * Math.Cos(theta)
                    If k > 0 Then
                        pnt(k).X += pnt(k - 1).X
                        pnt(k).Y += pnt(k - 1).Y
                    End If
                Next

                For s = 0 To pnt.Length - 1
                    Call XtoP(pnt(s).X, pnt(s).Y, x1max, x1min, y1max, y1min, W0, xp0, H0, yp0)
                Next

                ' The pen starts black but is recoloured red before use.
                p = New Pen(Color.Black)
                p.DashStyle = Drawing2D.DashStyle.Dash
                p.Color = Color.Red
                g.DrawLines(p, pnt)

                '### Punkte
                For z = 0 To pnt.Length - 1
                    g.FillEllipse(Brushes.Red, pnt(z).X - 3, pnt(z).Y - 3, 6, 6)
                Next


                '##Richtung Gleitflug
                theta = (CDbl(sDir(0)) - 90) * Pi / 180
                x = CSng(Math.Sin(theta)) * 10
                y = CSng(Math.Cos(theta)) * 10
                p.DashStyle = Drawing2D.DashStyle.Solid
                ' The y offset is subtracted on one end because XtoP flips the Y axis.
                g.DrawLine(p, pnt(0).X + x, pnt(0).Y - y, pnt(0).X - x, pnt(0).Y + y)
                p.Dispose()
            End With

        Catch ex As Exception
            MessageBox.Show("Error in Paint!")
        End Try

    End Sub
    ''' <summary>
    ''' Maps one world point into the pixel box while keeping the aspect ratio. When the world box
    ''' is relatively wider, the width sets the scale and the picture is centred vertically by
    ''' lowering ypmax; otherwise the height sets the scale and xpmin moves right to centre it. Y is
    ''' flipped so larger Y values appear higher.
    ''' </summary>
    Private Sub XtoP(ByRef x As Single, ByRef y As Single, ByVal xmax As Single, ByVal xmin As Single, ByVal ymax As Single, ByVal ymin As Single, ByVal xpmax As Single, ByVal xpmin As Single, ByVal ypmax As Single, ByVal ypmin As Single)
        Dim smin, smax, fak As Single
        ' Example: world x 0..20 and y 0..10 into pixel 10..210 by 10..110 gives ratios 2 and 2,
        ' so the height branch runs with fak 10 and xpmin stays 10.
        smax = (xmax - xmin) / (ymax - ymin)
        smin = (xpmax - xpmin) / (ypmax - ypmin)
        If smax > smin Then
            fak = (xpmax - xpmin) / (xmax - xmin)
            ypmax = -(ypmax - ypmin - fak * (ymax - ymin)) / 2 + ypmax
        Else
            fak = (ypmax - ypmin) / (ymax - ymin)
            xpmin = (xpmax - xpmin - fak * (xmax - xmin)) / 2 + xpmin
        End If
        ' Continuing the example, x 20 maps to 10 + 10 × 20 = 210 and y 10 maps to 110 - 10 × 10 =
        ' 10, the top edge.
        x = xpmin + fak * (x - xmin)
        y = ypmax - fak * (y - ymin)
    End Sub
#End Region

#Region "Save/Load"
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Call Speichern()

    End Sub
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Call Laden()

    End Sub
    ''' <summary>
    ''' Writes thirteen header lines (plane, ballast, FL, wind, direction and the eight Shared
    ''' weather values) and then one comma line per grid row; Laden reads exactly this order.
    ''' </summary>
    Private Sub Speichern()
        Dim datei As String
        With SaveFileDia
            ' Uses the current directory if it is named Plans; otherwise, if no start directory is
            ' set yet, a Plans subfolder of the current directory is used when present.
            Dim s() As String = System.IO.Directory.GetCurrentDirectory.Split("\".ToCharArray)
            If s(s.Length - 1) = "Plans" Then
                .InitialDirectory = System.IO.Directory.GetCurrentDirectory
            ElseIf .InitialDirectory = "" Then
                Dim verzeichnis As String() = System.IO.Directory.GetDirectories(".")
                For Each V As String In verzeichnis
                    If V = ".\Plans" Then
                        .InitialDirectory = ".\Plans"
                        Exit For
                    End If
                Next
            End If
            .DefaultExt = "pln"
            .Filter = "Plans (*.pln)|*.pln|All (*.*)|*.*"
            If .ShowDialog() = DialogResult.Cancel Then Exit Sub
        End With

        datei = SaveFileDia.FileName
        If datei = "" Then Exit Sub

        ' False overwrites an existing file instead of appending.
        Dim sw As New System.IO.StreamWriter(datei, False)
        sw.WriteLine(coPlane.Text)
        sw.WriteLine(coBallast.Text)
        sw.WriteLine(coFL.Text)
        ' Str turns the text into a number and writes it with a period and a leading space for
        ' non-negative values, e.g. "12" is written as " 12".
        sw.WriteLine(Str(txtWind.Text))
        sw.WriteLine(Str(txtWW.Text))
        sw.WriteLine(Str(clsFPL_IGC.Basis))
        sw.WriteLine(Str(clsFPL_IGC.AbflugHoehe))
        sw.WriteLine(Str(clsFPL_IGC.ZielHoehe))
        sw.WriteLine(clsFPL_IGC.Thermikstaerke)
        sw.WriteLine(clsFPL_IGC.StaerkeVar)
        sw.WriteLine(clsFPL_IGC.Thermikweite)
        sw.WriteLine(clsFPL_IGC.WeiteVar)
        sw.WriteLine(clsFPL_IGC.ThermikAktivitaet)

        With dgvFPL
            Dim s As String
            Dim i, j, k As Integer
            For i = 0 To .Rows.Count - 1
                ' Each row line starts with the name and then holds twelve fields; non-numeric or
                ' empty cells become empty fields, e.g. "Leg1, 25.3, 1000, 90, 1.5, 0, 1.5"
                ' followed by commas.
                If IsNothing(.Rows(i).Cells(0).Value) Then s = Nothing Else s = .Rows(i).Cells(0).Value.ToString
                If IsNothing(s) Then s = ""
                ' Fields 1 to 8 come from cells 1 to 8 and fields 9 to 12 from cells 15 to 18, the
                ' same mapping as Variants; the result columns are not saved.
                For k = 1 To 12
                    If k <= 8 Then
                        j = k
                    Else
                        j = k + 6
                    End If
                    If IsNothing(.Rows(i).Cells(j).Value) Then
                        s = s & ","
                    ElseIf IsNumeric(.Rows(i).Cells(j).Value) Then
                        s = s & "," & Str(.Rows(i).Cells(j).Value)
                    Else
                        s = s & ","
                    End If
                Next
                sw.WriteLine(s)
            Next
        End With
        ' Closing flushes the buffered lines to the file.
        sw.Close()

    End Sub
    ''' <summary>
    ''' Reads the layout written by Speichern, rebuilds the grid from the row lines, recolours each
    ''' row by its name and recalculates.
    ''' </summary>
    Private Sub Laden()
        Dim j As Integer
        With OpenFileDia
            Dim sDir() As String = System.IO.Directory.GetCurrentDirectory.Split("\".ToCharArray)
            If sDir(sDir.Length - 1) = "Plans" Then
                .InitialDirectory = System.IO.Directory.GetCurrentDirectory
            ElseIf .InitialDirectory = "" Then
                Dim verzeichnis As String() = System.IO.Directory.GetDirectories(".")
                For Each V As String In verzeichnis
                    If V = ".\Plans" Then
                        .InitialDirectory = ".\Plans"
                        Exit For
                    End If
                Next
            End If
            .DefaultExt = "pln"
            .Filter = "Plans (*.pln)|*.pln|All (*.*)|*.*"
            .FileName = ""
            If .ShowDialog = DialogResult.Cancel Then Exit Sub
        End With

        Dim datei As String = OpenFileDia.FileName
        If datei = "" Then Exit Sub

        ' The False argument is the encoding-detection flag of this StreamReader overload.
        Dim sr As New System.IO.StreamReader(datei, False)
        Dim s As String

        ' The thirteen header lines are read in a fixed order, so a file with a different header
        ' count shifts every later value.
        s = sr.ReadLine
        coPlane.Text = s
        coBallast.Text = sr.ReadLine
        coFL.Text = sr.ReadLine
        ' Val reads the leading number and ignores the space Str added.
        txtWind.Text = Val(sr.ReadLine).ToString
        txtWW.Text = sr.ReadLine
        ' The Shared Integer fields take the line text through implicit conversion, which accepts
        ' the leading space, e.g. " 1250".
        clsFPL_IGC.Basis = sr.ReadLine
        clsFPL_IGC.AbflugHoehe = sr.ReadLine
        clsFPL_IGC.ZielHoehe = sr.ReadLine
        clsFPL_IGC.Thermikstaerke = sr.ReadLine
        clsFPL_IGC.StaerkeVar = sr.ReadLine
        clsFPL_IGC.Thermikweite = sr.ReadLine
        clsFPL_IGC.WeiteVar = sr.ReadLine
        clsFPL_IGC.ThermikAktivitaet = sr.ReadLine


        s = sr.ReadLine

        ' A file without row lines leaves the grid untouched and skips the recalculation.
        If s = "" Then
            sr.Close()
            Exit Sub
        End If

        Dim Zeilen(0) As String
        Zeilen(0) = s

        ' Collects lines until an empty line or the end of the file, since a Nothing from ReadLine
        ' also compares equal to "".
        Do
            s = sr.ReadLine
            If s = "" Then Exit Do
            ReDim Preserve Zeilen(Zeilen.Length)
            Zeilen(Zeilen.Length - 1) = s
        Loop
        sr.Close()

        With dgvFPL
            .Rows.Clear()
            .RowCount = Zeilen.Length
            Dim i As Integer
            Dim z As Integer
            For i = 0 To Zeilen.Length - 1
                s = Zeilen(i)
                ' Each row line needs at least 13 comma fields, since fields 0 to 12 are read.
                Dim Felder() As String = s.Split(",".ToCharArray)

                For z = 0 To 12
                    If z <= 8 Then
                        j = z
                    Else
                        j = z + 6
                    End If
                    ' Numbers are parsed with Val, which always expects a period, and stored as
                    ' Double; other fields, including empty ones, are stored as text.
                    If Not IsNumeric(Felder(z)) Then .Rows(i).Cells(j).Value = Felder(z) Else .Rows(i).Cells(j).Value = Val(Felder(z))
                    ' Field 0 is the row name, so the row colour follows it.
                    If z = 0 Then Call Zeilenfarbe(Felder(z), i)
                Next
            Next
        End With

        picWind.Invalidate()
        picFPL.Invalidate()

        'Berechnen
        Call Berechnen()

    End Sub
#End Region

#Region "Clear"
    ''' <summary>
    ''' Leaves an empty start row and the totals row, so there is no start height until one is
    ''' entered.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing and adding two rows drops all heights, so Berechnen stops at its start-height
        ' check until one is entered.
        With dgvFPL
            .Rows.Clear()
            .Rows.Add(2)
        End With
        picFPL.Invalidate()
    End Sub
#End Region

#Region "Copy/Paste"
    Private Sub ZeileLoeschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileLoeschenToolStripMenuItem.Click
        'Löscht eine Zeile
        With dgvFPL
            ' The last row is the totals row and cannot be deleted here.
            Dim zei As Integer = .CurrentRow.Index
            If zei >= .RowCount - 1 Then Exit Sub
            .Rows.Remove(.CurrentRow)
        End With

    End Sub
    Private Sub ZeileHinzufuegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileHinzufuegenToolStripMenuItem.Click
        Try
            With dgvFPL
                ' Inserts an empty row above the current one; with no current row the exception
                ' leads to the message.
                .Rows.Insert(.CurrentRow.Index)
            End With
        Catch ex As Exception
            MessageBox.Show("Select Row!")
        End Try
    End Sub

    Private Sub btnClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClipboard.Click
        Call Zwischenablage()

    End Sub
    ''' <summary>
    ''' Reads clipboard text of the form "dist/dir/dist/dir…" and inserts one row per pair above the
    ''' current row. Height, CR, MC and Vmet are copied from the row above the inserted block, with
    ''' defaults 0, 1, 1 and 0 when those cells are not numeric.
    ''' </summary>
    Private Sub Zwischenablage()
        Dim dataObj As IDataObject
        Dim strText As String
        Dim ss() As String
        dataObj = Clipboard.GetDataObject()
        If dataObj.GetDataPresent(DataFormats.Text) Then
            strText = dataObj.GetData(DataFormats.Text)
            ' Example: "12.5/90/8/180" gives two rows, 12.5 at 90 and 8 at 180.
            ss = strText.Split("/".ToCharArray)
        Else
            MessageBox.Show("Clipboard empty!")
            Exit Sub
        End If
        ' IndexOf returns -1 when no row is current.
        Dim zei As Integer = dgvFPL.Rows.IndexOf(dgvFPL.CurrentRow)
        If zei = -1 Then
            MessageBox.Show("Select the row, where the datas should be inserted!")
            Exit Sub
        End If
        Dim o As Object
        Dim H0 As String
        Dim CR As String
        Dim MC As String
        Dim Vm As String
        Dim i As Integer

        Try
            ' The current row and everything below it move down by the number of pairs.
            dgvFPL.Rows.Insert(zei, ss.Length \ 2)
            ' This is the row just above the inserted block, because the insert happened at zei.
            With dgvFPL.Rows(zei - 1)

                o = .Cells(4).Value
                If IsNumeric(o) Then
                    H0 = o.ToString()
                Else
                    H0 = "0"
                End If

                o = .Cells(6).Value
                If IsNumeric(o) Then
                    CR = o.ToString()
                Else
                    CR = "1"
                End If

                o = .Cells(8).Value
                If IsNumeric(o) Then
                    MC = o.ToString()
                Else
                    MC = "1"
                End If

                o = .Cells(7).Value
                If IsNumeric(o) Then
                    Vm = o.ToString()
                Else
                    Vm = "0"
                End If

            End With

            ' Pair i and i + 1 goes to row zei + i \ 2, so pairs fill the new rows top down.
            For i = 0 To ss.Length - 1 Step 2
                With dgvFPL.Rows(zei + i \ 2)
                    ' Val expects a period as decimal separator regardless of culture.
                    .Cells(3).Value = Val(ss(i))
                    .Cells(5).Value = Val(ss(i + 1))
                    .Cells(4).Value = H0
                    .Cells(6).Value = CR
                    .Cells(7).Value = Vm
                    .Cells(8).Value = MC
                End With
            Next
        Catch ex As Exception
            MessageBox.Show("Check clipboard!")

        End Try
    End Sub

    ''' <summary>
    ''' Fills the current row so that the rows between two Legs add up to the Leg below: it finds
    ''' the next Leg under the current row, the first row after the previous Leg above it, then
    ''' writes the Leg's vector minus the sum of the other rows into the current row.
    ''' </summary>
    Private Sub CloseGapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseGapToolStripMenuItem.Click
        'Füllt/schließt die Lücke, indem Leg geändert wird
        Dim AktuelleZeile As Integer = dgvFPL.CurrentRow.Index
        Dim unten As Integer
        Dim oben As Integer
        Dim sleg As String
        Dim i As Integer
        Dim k As Integer
        Dim alpha, D, X, Y, DY, DX, XG, YG, DXneu, DYneu As Double

        With dgvFPL
            ' The search starts one row below the current row and gives up on reaching the totals
            ' row.
            i = AktuelleZeile
            Do
                i += 1
                If i = .RowCount - 1 Then
                    MessageBox.Show("No 'Leg' found!")
                    Exit Sub
                End If

                If IsNothing(.Rows(i).Cells(0).Value) Then
                    sleg = ""
                Else
                    sleg = .Rows(i).Cells(0).Value.ToString
                End If

                If sleg.Length >= 3 Then
                    If sleg.Substring(0, 3) = "Leg" Then
                        unten = i
                        Exit Do
                    End If
                End If
            Loop
            ' Searching up from the found Leg; the range starts after the previous Leg, or at row
            ' 1 when none is found.
            i = unten
            Do
                i -= 1
                If i = 0 Then
                    oben = 1
                    Exit Do
                End If

                If IsNothing(.Rows(i).Cells(0).Value) Then
                    sleg = ""
                Else
                    sleg = .Rows(i).Cells(0).Value.ToString
                End If

                If sleg.Length >= 3 Then
                    If sleg.Substring(0, 3) = "Leg" Then
                        oben = i + 1
                        Exit Do
                    End If
                End If
            Loop

            ' Every row in the range except the current one must have numeric distance and
            ' direction, the Leg row included.
            For k = oben To unten
                If k <> AktuelleZeile Then
                    If Not IsNumeric(.Rows(k).Cells(3).Value) OrElse Not IsNumeric(.Rows(k).Cells(5).Value) Then
                        MessageBox.Show("Check Datas!")
                        Exit Sub
                    End If
                End If
            Next
            ' XG, YG is the Leg's own vector; DX, DY sum the other section rows, using X = d·sin
            ' and Y = d·cos.
            DX = 0
            DY = 0
            alpha = CDbl(.Rows(unten).Cells(5).Value) * Pi / 180
            D = CDbl(.Rows(unten).Cells(3).Value)
            XG = D * Math.Sin(alpha)
            YG = D * Math.Cos(alpha)
            For k = oben To unten - 1
                If k <> AktuelleZeile Then
                    alpha = CDbl(.Rows(k).Cells(5).Value) * Pi / 180
                    D = CDbl(.Rows(k).Cells(3).Value)
                    X = D * Math.Sin(alpha)
                    Y = D * Math.Cos(alpha)
                    DX += X
                    DY += Y
                End If
            Next

            ' Example: a Leg of 20 at 90 and one other row of 10 at 90 leave a remainder of about
            ' (10, 0), i.e. 10 at 90.
            DXneu = XG - DX
            DYneu = YG - DY

            ' Atan of X over Y gives the bearing between -90 and 90; X below 0 with Y at least 0
            ' adds 360 (-45 becomes 315), both negative add 180 (45 becomes 225), Y below 0 with X
            ' at least 0 adds 180 (-45 becomes 135).
            alpha = Math.Atan(DXneu / DYneu) * 180 / Pi
            If DXneu < 0 Then
                If DYneu >= 0 Then
                    alpha += 360
                Else
                    alpha = 180 + alpha
                End If
            ElseIf DYneu < 0 Then
                alpha += 180
            End If
            ' The remaining distance is the length of the leftover vector.
            D = Math.Sqrt(DXneu ^ 2 + DYneu ^ 2)

            'Neue Werte in Formular
            .Rows(AktuelleZeile).Cells(3).Value = D.ToString("0.00")
            ' The results are written as text with two and one decimals.
            .Rows(AktuelleZeile).Cells(5).Value = alpha.ToString("0.0")

        End With
    End Sub
#End Region

#Region "Varianten"
    ''' <summary>
    ''' Adds a variant holding the form as it stands now, without recalculating; its list text also
    ''' shows the totals row's time and average speed.
    ''' </summary>
    Private Sub btnAddVariants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVariants.Click
        If IsNothing(VList) Then
            ReDim VList(0)
        Else
            ReDim Preserve VList(VList.Length)
        End If

        nVar = nVar + 1

        Dim i As Integer = VList.Length - 1
        Dim zei As Integer = dgvFPL.Rows.Count - 1
        Dim s As String = ""
        ' Reads the totals row; when its time cell is empty the list text is only the variant
        ' number.
        If Not IsNothing(dgvFPL.Rows(zei).Cells(13).Value) Then
            s = "Tt: " & dgvFPL.Rows(zei).Cells(13).Value.ToString & " sec_"
            s = s & " Vavg: " & dgvFPL.Rows(zei).Cells(14).Value.ToString & " km/h"
        End If

        ' Example: nVar 2 with totals "01:30:00" and "85.20" gives "V2_Tt: 01:30:00 sec_ Vavg:
        ' 85.20 km/h".
        s = "V" & nVar.ToString & "_" & s

        liVariants.Items.Add(s)
        liVariants.SelectedIndex = i
        txtDescription.Text = s

        ' The variant's own Name is only "V" plus the number, while the list shows the longer text
        ' until RenameVariant sets both alike.
        VList(i) = New Variants("V" & nVar.ToString)
    End Sub

    Private Sub liVariants_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles liVariants.Click
        ' SelectedIndex is -1 when the click lands on no item.
        Dim Zei As Integer = liVariants.SelectedIndex
        If Zei < 0 Then Exit Sub

        ' Clearing first lets Load set the row count on an empty grid.
        dgvFPL.Rows.Clear()
        VList(Zei).Load()

    End Sub

    Private Sub liVariants_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles liVariants.SelectedIndexChanged

    End Sub

    Private Sub btnDeleteVariant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteVariant.Click
        ' The list item and the VList entry share one index, so both are removed at that position.
        Dim Zei As Integer = liVariants.SelectedIndex
        If Zei < 0 Then Exit Sub

        liVariants.Items.Remove(liVariants.Items(Zei))
        Dim i As Integer
        ' Shifts later entries down one place before the array shrinks.
        For i = Zei To VList.Length - 2
            VList(i) = VList(i + 1)
        Next

        ' With a single entry this leaves an empty array of length 0, which the next add grows to
        ' one element again.
        ReDim Preserve VList(VList.Length - 2)
        nVar = nVar - 1

    End Sub
#End Region

#Region "ClearSelectedCells"
    Private Sub ClearSelectedCellsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearSelectedCellsToolStripMenuItem.Click
        Dim Zei As Integer
        ' Nothing counts as empty for FillMissedValues and for the IsNothing checks in Berechnen.
        For Zei = 0 To dgvFPL.SelectedCells.Count - 1
            dgvFPL.SelectedCells(Zei).Value = Nothing
        Next

    End Sub
#End Region

#Region "FPL_IGCPlaner"
    ''' <summary>
    ''' Asks for a task file and fills the form from it; the grid is not recalculated until
    ''' Berechnen runs.
    ''' </summary>
    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        FPL_IGC.LadeFPL_IGC()
    End Sub
#End Region

#Region "SpecialDatas"
    Private Sub btnSpecial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpecial.Click
        Dim k As Boolean
        ' Text starting with "Show" means the special columns are hidden, so this click shows 15
        ' to 18 and hides results 9 to 14.
        If btnSpecial.Text.StartsWith("Show") Then
            btnSpecial.Text = "Hide Special"
            k = True
        Else
            btnSpecial.Text = "Show Special"
            k = False
        End If

        For z As Integer = 9 To 14
            dgvFPL.Columns(z).Visible = Not k
        Next
        For z As Integer = 15 To 18
            dgvFPL.Columns(z).Visible = k
        Next
    End Sub
#End Region

#Region "CRuL/D"
    Private Sub chkCRfromLift_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCRfromLift.CheckedChanged
        ' Ballast optimisation and the speed diagram are only offered while climb rates come from
        ' lift data.
        btnOptBallast.Enabled = chkCRfromLift.Checked
        chkVR.Enabled = chkCRfromLift.Checked

    End Sub
    ''' <summary>
    ''' Sets CR and MC (cells 6 and 8) of every section row from the plane's climb computation. The
    ''' lift values are always read from row 1, cells 16 to 18, and optSteigen runs again for each
    ''' section row that has a value in cell 16; rows without one receive the value from the last
    ''' computation.
    ''' </summary>
    Private Sub CalcCRfromLift()
        With dgvFPL
            ' Without lift data in row 1 the existing CR values are kept and the calculation goes
            ' on with them.
            If IsNothing(.Rows(1).Cells(16).Value) Then
                MessageBox.Show("First Flight Section must contain lift datas! Calculation uses set values!")
                Exit Sub
            End If
            Dim i As Integer

            ' Stops before the totals row, as in Berechnen.
            For i = 1 To .RowCount - 2
                If IsNothing(.Rows(i).Cells(0).Value) Then .Rows(i).Cells(0).Value = ""

                Dim b1 As Boolean = False
                Dim b2 As Boolean = False
                Dim s As String = .Rows(i).Cells(0).Value.ToString
                If s.Length > 3 Then
                    If s.Substring(0, 3) = "Leg" Then b1 = True
                End If
                ' Row 1 has no previous row to test here, so b2 stays False.
                If i > 1 Then
                    s = .Rows(i - 1).Cells(0).Value.ToString
                    If s.Length > 3 Then
                        If s.Substring(0, 3) = "Leg" Then b2 = True
                    End If
                End If

                ' Chooses the same section rows as the forward pass in Berechnen.
                If i = 1 Or .Rows(i).Cells(0).Value.ToString = "" OrElse (b1 And b2) Then
                    If Not IsNothing(.Rows(i).Cells(16).Value) Then
                        'Höhe und CR best.
                        CalcLift = True

                        ' These cell values reach the Thermik fields through implicit conversion.
                        Plane.Thermik.mStmax = .Rows(1).Cells(16).Value
                        Plane.Thermik.R0 = .Rows(1).Cells(17).Value
                        Plane.Thermik.n = .Rows(1).Cells(18).Value
                        Plane.optSteigen()

                    End If
                    ' Both CR and MC receive the same climb value.
                    .Rows(i).Cells(6).Value = Plane.SteigWerte.St
                    .Rows(i).Cells(8).Value = Plane.SteigWerte.St
                End If
            Next

        End With

    End Sub

#End Region

#Region "OptBallast"
    Private Sub btnOptBallast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptBallast.Click
        OptBallast()

    End Sub
    ''' <summary>
    ''' Tries ballast from 0 to 100 percent in n + 1 steps, runs a full Berechnen for each and keeps
    ''' the step with the highest average speed in the totals row; the best ballast is then set,
    ''' recalculated and plotted.
    ''' </summary>
    Private Sub OptBallast()
        Dim b As Double
        Dim i As Integer
        Dim imax As Integer = 0

        ' ReDim without Preserve starts the speed list fresh on each run.
        ReDim VR(n)
        For i = 0 To n
            ' With n 20 the step is 5 percent, e.g. i = 7 gives 35.
            b = i * 100 / n
            coBallast.Text = b.ToString
            Berechnen()
            ' Cell 14 of the totals row holds formatted text, converted to Double on assignment.
            VR(i) = dgvFPL.Rows(dgvFPL.RowCount - 1).Cells(14).Value
            If VR(i) > VR(imax) Then imax = i
        Next

        ' Strict greater-than keeps the first step when several reach the same highest speed.
        coBallast.Text = (imax * 100 / n).ToString
        Berechnen()

        Call ShowDia()

    End Sub
    ''' <summary>
    ''' Plots average speed against ballast, choosing the y range and tick spacing from the smallest
    ''' and largest speeds.
    ''' </summary>
    Private Sub ShowDia()
        VRSet.Ueberschrift = "Average Speed"
        VRSet.xoben = False
        VRSet.xAchse = "Water Ballast [%]"
        VRSet.yAchse = "Vavg [km/h]"
        VRSet.xa = 0
        VRSet.xe = 100
        VRSet.dx = 10
        VRSet.dxx = 5
        Dim i As Integer

        Dim VRmax As Single = 0
        Dim VRmin As Single = 100000
        For i = 0 To n
            If VR(i) > VRmax Then VRmax = VR(i)
            If VR(i) < VRmin Then VRmin = VR(i)
        Next
        ' Rounds the range outward to whole numbers, e.g. 82.3 to 95.6 becomes 82 to 96.
        VRmin = Int(VRmin)
        VRmax = Int(VRmax) + 1

        If VRmax - VRmin <= 10 Then
            VRSet.ya = VRmin
            VRSet.ye = VRmax
            VRSet.dy = 1
            VRSet.dyy = 0.5
        ElseIf VRmax - VRmin <= 30 Then
            VRSet.ya = VRmin
            VRSet.ye = VRmax
            VRSet.dy = 2
            VRSet.dyy = 1
            If Math.Abs((VRSet.ye - VRSet.ya) / 2 - Int((VRSet.ye - VRSet.ya) / 2)) > 0.1 Then VRSet.ye += 1
        Else
            VRSet.ya = VRmin
            VRSet.ye = VRmax
            VRSet.dy = 5
            VRSet.dyy = 5
            ' Ranges above 30 use steps of 5 and add 5 to the top when the range is not a multiple
            ' of 5.
            If Math.Abs((VRSet.ye - VRSet.ya) / 5 - Int((VRSet.ye - VRSet.ya) / 5)) > 0.1 Then VRSet.ye += 5
        End If

        VRSet.xFormat = "0"
        VRSet.yFormat = "0.00"
        UserDia.RemoveAllDatas()
        UserDia.SetSetting(VRSet)
        Dim data As UserDiagramm.UserDiagramm.Daten = UserDia.NewDatas(Color.Black, 2, Drawing2D.DashStyle.Solid)

        For i = 0 To n
            ' The x values are the ballast percentages used in OptBallast, so point i sits at i /
            ' n × 100.
            data.Nextxy(i / n * 100, VR(i))
        Next
        UserDia.Invalidate()

        ' Setting Checked raises CheckedChanged only when the value changes; that handler makes
        ' the diagram visible.
        chkVR.Checked = True

    End Sub

    Private Sub chkVR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVR.CheckedChanged
        ' Shows or hides the diagram with the check box.
        UserDia.Visible = chkVR.Checked

    End Sub

#End Region

#Region "TaskData"
    Private Sub btnTaskData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskData.Click
        Dim frm As New TaskData
        frm.ShowDialog()

    End Sub
#End Region

#Region "Description"
    Private Sub txtDescription_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescription.KeyDown
        ' Handled stops the textbox from processing the Enter key itself.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call RenameVariant()
        End If

    End Sub
    ''' <summary>
    ''' Renames the first selected variant to the text in txtDescription and updates its list item
    ''' to match.
    ''' </summary>
    Private Sub RenameVariant()
        Dim coll As ListBox.SelectedIndexCollection = liVariants.SelectedIndices
        If coll.Count = 0 Then Exit Sub

        Dim Zei As Integer = coll(0)
        VList(Zei).Name = txtDescription.Text
        ' After renaming, the list text and the variant's Name are the same string.
        liVariants.Items(Zei) = VList(Zei).Name

    End Sub
#End Region

    ''' <summary>
    ''' Passes this form and the current plane, ballast and flight level text to frmTool, then shows
    ''' it modally.
    ''' </summary>
    Private Sub ToolTSMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolTSMenuItem.Click
        FlightPlan = Me
        PlaneData.Name = coPlane.Text
        PlaneData.Ballast = coBallast.Text
        PlaneData.FL = coFL.Text
        frmTool.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads task files made of key=value lines. Turnpoint coordinates go into instance arrays,
    ''' while weather values go into Shared fields so Variants, Speichern and Laden can reach them
    ''' without an instance. After parsing, it fills the wind fields, plane, ballast, flight level
    ''' and one Leg row per turnpoint pair in the form.
    ''' </summary>
    Public Class clsFPL_IGC
        Private x() As Double
        Private y() As Double
        Private z() As Double
        Private s() As Double
        Private k() As Double
        Private n As Integer
        ''' <summary>
        ''' Shared, so the last loaded file's values stay visible to every user of the class.
        ''' </summary>
        Public Shared WindSpeed As Double
        Public Shared WindDir As Double
        Private PlaneName As String
        Private Ballast As Double
        ''' <summary>
        ''' Basis and the two heights are Integers; other classes exchange them as strings through
        ''' GetValues or implicit conversion.
        ''' </summary>
        Public Shared Basis As Integer
        Public Shared AbflugHoehe As Integer
        Public Shared ZielHoehe As Integer
        Public Shared Thermikstaerke As String
        Public Shared StaerkeVar As String
        Public Shared Thermikweite As String
        Public Shared WeiteVar As String
        Public Shared ThermikAktivitaet As String
        Public Shared Scenery As String
        Private FL As Integer

        ''' <summary>
        ''' Returns the Shared values as strings through ByRef parameters.
        ''' </summary>
        Public Sub GetValues(ByRef Ba As String, ByRef AHoehe As String, ByRef ZHoehe As String, ByRef ThStaerke As String, ByRef StVar As String, ByRef THWeite As String, ByRef WVar As String, ByRef ThAct As String)
            Ba = Basis.ToString
            AHoehe = AbflugHoehe.ToString
            ZHoehe = ZielHoehe.ToString
            ThStaerke = Thermikstaerke
            StVar = StaerkeVar
            THWeite = Thermikweite
            WVar = WeiteVar
            ThAct = ThermikAktivitaet
        End Sub

        ''' <summary>
        ''' Asks before overwriting filled data, finds a start directory, lets the user choose a
        ''' file, then parses it and fills the form. The grid is filled but not recalculated here.
        ''' </summary>
        Friend Sub LadeFPL_IGC()
            Dim datei, zeile As String
            Dim gefunden As Boolean = False
            Dim sr As System.IO.StreamReader
            Dim Taupunkt, Temperatur As Double
            ' Asks before overwriting only when row 1 exists and already has a CR.
            If My.Forms.frmFlightplan.dgvFPL.RowCount > 1 AndAlso Not IsNothing(My.Forms.frmFlightplan.dgvFPL.Rows(1).Cells(6).Value) Then
                If MessageBox.Show("Actual datas are overwritten. Sure?", "Load FPL/IGC", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            End If

            ' The install directory is looked up only while the shared path is empty; the current
            ' user's registry key is tried before the machine-wide one.
            Dim Schluessel As Microsoft.Win32.RegistryKey
            If CondorPath = "" Then
                Schluessel = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Condor", False)
                If Schluessel Is Nothing Then Schluessel = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Condor", False)
                If Schluessel IsNot Nothing Then CondorPath = Schluessel.GetValue("InstallDir", False).ToString
            End If

            Dim Wert, iTP, iPlane As Integer
            Dim GFBereich As Double
            Dim sCR As String
            Dim iLeg As Integer
            With My.Forms.frmFlightplan.OpenFileFPL
                ' The start directory is set only once, so later dialogs open where the user last
                ' navigated.
                If .InitialDirectory = "" Then
                    If CondorPath <> "" Then
                        .InitialDirectory = CondorPath
                    Else
                        .InitialDirectory = CurDir()
                    End If
                End If
                .DefaultExt = "fpl"
                .Filter = "FPL (*.fpl)|*.fpl|IGC (*.igc)|*.igc|All (*.*)|*.*"
                ' Index 3 selects the "All" filter.
                .FilterIndex = 3
                .FileName = ""
                If .ShowDialog = DialogResult.Cancel Then Exit Sub
            End With

            datei = My.Forms.frmFlightplan.OpenFileFPL.FileName
            If datei = "" Then Exit Sub

            ' Every line is tested against each key, so keys may appear in any order in the file.
            sr = New System.IO.StreamReader(datei, False)
            Do While Not sr.EndOfStream
                zeile = sr.ReadLine
                ' Removes a "LCONFPL" prefix so both file kinds match the same keys, e.g.
                ' "LCONFPLCount=5" becomes "Count=5".
                If zeile.StartsWith("LCONFPL") Then zeile = zeile.Substring(7)
                If zeile.StartsWith("Landscape=") Then Scenery = zeile.Substring(10)
                ' Count sizes the arrays; turnpoint lines are only matched for indices below the
                ' last Count read.
                If zeile.StartsWith("Count=") Then
                    n = CInt(zeile.Substring(6))
                    ReDim x(n - 1)
                    ReDim y(n - 1)
                    ReDim z(n - 1)
                    ReDim s(n - 1)
                    ReDim k(n - 1)
                End If
                ' Val reads the leading number, so trailing text after the value is ignored.
                If zeile.StartsWith("TPHeight1=") Then AbflugHoehe = CInt(Val(zeile.Substring(10)))

                ' The value starts after "TPPosX", the index and "=", e.g. "TPPosX12=" has 6 + 2 +
                ' 1 = 9 characters, which is 7 + 2.
                For iTP = 0 To n - 1
                    If zeile.StartsWith("TPPosX" & iTP.ToString & "=") Then
                        x(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                    ElseIf zeile.StartsWith("TPPosY" & iTP.ToString & "=") Then
                        y(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                    ElseIf zeile.StartsWith("TPPosZ" & iTP.ToString & "=") Then
                        z(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                        ' Updated at every Z line, so after parsing it holds the last turnpoint's
                        ' Z value.
                        ZielHoehe = CInt(z(n - 1))
                    End If
                Next

                If zeile.StartsWith("WindDir=") Then WindDir = Val(zeile.Substring(8))
                ' The factor 3.6 converts m/s to km/h, the unit the wind box shows.
                If zeile.StartsWith("WindSpeed=") Then WindSpeed = Val(zeile.Substring(10)) * 3.6
                If zeile.StartsWith("ThermalsTemp=") Then Temperatur = Val(zeile.Substring(13))
                If zeile.StartsWith("ThermalsDew=") Then Taupunkt = Val(zeile.Substring(12))
                If zeile.StartsWith("Name=") Then PlaneName = zeile.Substring(5)
                If zeile.StartsWith("Water=") Then Ballast = Val(zeile.Substring(6))

                ' The longer keys do not match the shorter ones because "ThermalsStrength=" needs
                ' "=" where "ThermalsStrengthVariation=" has "V", so the chain order does not
                ' matter. Codes outside each listed range leave the previous label.
                If zeile.StartsWith("ThermalsStrength=") Then
                    Wert = CInt(zeile.Substring(17))
                    Select Case Wert
                        Case 0
                            Thermikstaerke = "Very Weak"
                        Case 1
                            Thermikstaerke = "Weak"
                        Case 2
                            Thermikstaerke = "Moderate"
                        Case 3
                            Thermikstaerke = "Strong"
                        Case 4
                            Thermikstaerke = "Very Strong"
                    End Select
                ElseIf zeile.StartsWith("ThermalsStrengthVariation=") Then
                    Wert = CInt(zeile.Substring(26))
                    Select Case Wert
                        Case 0
                            StaerkeVar = "None"
                        Case 1
                            StaerkeVar = "Low"
                        Case 2
                            StaerkeVar = "Medium"
                        Case 3
                            StaerkeVar = "High"
                    End Select
                ElseIf zeile.StartsWith("ThermalsWidth=") Then
                    Wert = CInt(zeile.Substring(14))
                    Select Case Wert
                        Case 0
                            Thermikweite = "Very Narrow"
                        Case 1
                            Thermikweite = "Narrow"
                        Case 2
                            Thermikweite = "Normal"
                        Case 3
                            Thermikweite = "Wide"
                        Case 4
                            Thermikweite = "Very Wide"
                    End Select
                ElseIf zeile.StartsWith("ThermalsWidthVariation=") Then
                    Wert = CInt(zeile.Substring(23))
                    Select Case Wert
                        Case 0
                            WeiteVar = "None"
                        Case 1
                            WeiteVar = "Low"
                        Case 2
                            WeiteVar = "Medium"
                        Case 3
                            WeiteVar = "High"
                    End Select
                ElseIf zeile.StartsWith("ThermalsActivity=") Then
                    Wert = CInt(zeile.Substring(17))
                    Select Case Wert
                        Case 0
                            ThermikAktivitaet = "None"
                        Case 1
                            ThermikAktivitaet = "Very Low"
                        Case 2
                            ThermikAktivitaet = "Low"
                        Case 3
                            ThermikAktivitaet = "Normal"
                        Case 4
                            ThermikAktivitaet = "High"
                    End Select
                End If
            Loop
            sr.Close()

            ' CInt rounds halves to even: temperature 21 and dew point 10 give 11 × 2.5 = 27.5,
            ' then 28 × 50 = 1400.
            Basis = CInt((Temperatur - Taupunkt) * 125 / 50) * 50
            ' A start height of exactly 5000 is replaced by turnpoint 1's Z plus Basis, e.g. 300 +
            ' 1250 = 1550.
            If AbflugHoehe = 5000 Then AbflugHoehe = CInt(z(1)) + Basis
            ' Averages turnpoint 1 and the last turnpoint, each raised by two thirds of Basis, and
            ' rounds to hundreds: 300, 500 and 1200 give (1100 + 1300) / 2 = 1200.
            FL = CInt((z(1) + 2 / 3 * Basis + z(n - 1) + 2 / 3 * Basis) / 2 / 100) * 100

            With My.Forms.frmFlightplan
                .txtWind.Text = WindSpeed.ToString("0.00")
                .txtWW.Text = WindDir.ToString("0")
                .picWind.Invalidate()

                ' The loop does not stop at a match, so the last plane with that name is selected.
                For iPlane = 0 To Planes.Length - 1
                    If Planes(iPlane).Name = PlaneName Then
                        gefunden = True
                        .coPlane.SelectedIndex = iPlane
                        ' The file's water amount becomes a percentage of this range, e.g. 100
                        ' with a range of 200 gives 50.
                        GFBereich = (Planes(iPlane).GFmax - Planes(iPlane).GFmin) * Planes(iPlane).FF
                        If GFBereich = 0 Then
                            Ballast = 0
                        Else
                            Ballast = Math.Round(Ballast / GFBereich * 100, 0)
                        End If
                        .coBallast.Text = Ballast.ToString
                    End If
                Next

                .coFL.Text = FL.ToString
                .dgvFPL.Rows.Clear()
                ' Rows: 0 is the start row, 1 to n - 2 hold the legs, n - 1 becomes the totals
                ' row. With Count 5, turnpoints 1→2, 2→3 and 3→4 become Leg1 to Leg3.
                .dgvFPL.RowCount = n
                .dgvFPL.Rows(0).Cells(4).Value = AbflugHoehe.ToString

                For iLeg = 2 To n - 1
                    .dgvFPL.Rows(iLeg - 1).Cells(0).Value = "Leg" & (iLeg - 1).ToString
                    DistKurs(iLeg)
                    .dgvFPL.Rows(iLeg - 1).Cells(3).Value = s(iLeg)
                    .dgvFPL.Rows(iLeg - 1).Cells(5).Value = k(iLeg).ToString("0")
                    ' Only the last leg takes the final turnpoint's height; the others take the
                    ' start height.
                    If iLeg = n - 1 Then
                        .dgvFPL.Rows(iLeg - 1).Cells(4).Value = CInt(z(iLeg))
                    Else
                        .dgvFPL.Rows(iLeg - 1).Cells(4).Value = AbflugHoehe
                    End If
                    ' CR and MC both get the suggestion for the thermal strength label; Vmet is
                    ' set to "0".
                    sCR = CRVorschlag(Thermikstaerke)
                    .dgvFPL.Rows(iLeg - 1).Cells(6).Value = sCR
                    .dgvFPL.Rows(iLeg - 1).Cells(7).Value = "0"
                    .dgvFPL.Rows(iLeg - 1).Cells(8).Value = sCR
                    .Zeilenfarbe("Leg", iLeg - 1)
                Next
            End With

            ' When no plane matched, plane and ballast keep their previous selection.
            If Not gefunden Then MessageBox.Show(PlaneName & " doesn't exist in plane list! Select manually!")

        End Sub

        ''' <summary>
        ''' Unknown labels give 0.5. (1.5).ToString and (0.5).ToString follow the current culture,
        ''' as does CDbl in Berechnen.
        ''' </summary>
        Private Function CRVorschlag(ByVal TS As String) As String
            Select Case TS
                Case "Very Weak"
                    Return "1"
                Case "Weak"
                    Return (1.5).ToString
                Case "Moderate"
                    Return "2"
                Case "Strong"
                    Return "3"
                Case "Very Strong"
                    Return "4"
            End Select
            Return (0.5).ToString
        End Function

        ''' <summary>
        ''' Parses a given path the same way as LadeFPL_IGC but with no dialog, no overwrite
        ''' question and no message for an unknown plane; the form's Load calls it with a
        ''' command-line path.
        ''' </summary>
        Friend Sub LoadDatei(ByVal f As String)
            If Not System.IO.File.Exists(f) Then
                MessageBox.Show("'" & f & "' doesn't exist!")
                Exit Sub
            End If

            Dim zeile As String
            Dim sr As New System.IO.StreamReader(f, False)
            Dim Taupunkt, Temperatur As Double
            Dim Wert, iTP, iPlane As Integer
            Dim GFBereich As Double
            Dim sCR As String
            Dim iLeg As Integer

            ' Same key handling as in LadeFPL_IGC, so a change to the file format has to be made
            ' in both methods.
            Do While Not sr.EndOfStream
                zeile = sr.ReadLine
                If zeile.StartsWith("LCONFPL") Then zeile = zeile.Substring(7)
                If zeile.StartsWith("Landscape=") Then Scenery = zeile.Substring(10)
                If zeile.StartsWith("Count=") Then
                    n = CInt(zeile.Substring(6))
                    ReDim x(n - 1)
                    ReDim y(n - 1)
                    ReDim z(n - 1)
                    ReDim s(n - 1)
                    ReDim k(n - 1)
                End If
                If zeile.StartsWith("TPHeight1=") Then AbflugHoehe = CInt(Val(zeile.Substring(10)))

                For iTP = 0 To n - 1
                    If zeile.StartsWith("TPPosX" & iTP.ToString & "=") Then
                        x(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                    ElseIf zeile.StartsWith("TPPosY" & iTP.ToString & "=") Then
                        y(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                    ElseIf zeile.StartsWith("TPPosZ" & iTP.ToString & "=") Then
                        z(iTP) = Val(zeile.Substring(7 + iTP.ToString.Length))
                        ZielHoehe = CInt(z(n - 1))
                    End If
                Next

                If zeile.StartsWith("WindDir=") Then WindDir = Val(zeile.Substring(8))
                If zeile.StartsWith("WindSpeed=") Then WindSpeed = Val(zeile.Substring(10)) * 3.6
                If zeile.StartsWith("ThermalsTemp=") Then Temperatur = Val(zeile.Substring(13))
                If zeile.StartsWith("ThermalsDew=") Then Taupunkt = Val(zeile.Substring(12))
                If zeile.StartsWith("Name=") Then PlaneName = zeile.Substring(5)
                If zeile.StartsWith("Water=") Then Ballast = Val(zeile.Substring(6))

                If zeile.StartsWith("ThermalsStrength=") Then
                    Wert = CInt(zeile.Substring(17))
                    Select Case Wert
                        Case 0
                            Thermikstaerke = "Very Weak"
                        Case 1
                            Thermikstaerke = "Weak"
                        Case 2
                            Thermikstaerke = "Moderate"
                        Case 3
                            Thermikstaerke = "Strong"
                        Case 4
                            Thermikstaerke = "Very Strong"
                    End Select
                ElseIf zeile.StartsWith("ThermalsStrengthVariation=") Then
                    Wert = CInt(zeile.Substring(26))
                    Select Case Wert
                        Case 0
                            StaerkeVar = "None"
                        Case 1
                            StaerkeVar = "Low"
                        Case 2
                            StaerkeVar = "Medium"
                        Case 3
                            StaerkeVar = "High"
                    End Select
                ElseIf zeile.StartsWith("ThermalsWidth=") Then
                    Wert = CInt(zeile.Substring(14))
                    Select Case Wert
                        Case 0
                            Thermikweite = "Very Narrow"
                        Case 1
                            Thermikweite = "Narrow"
                        Case 2
                            Thermikweite = "Normal"
                        Case 3
                            Thermikweite = "Wide"
                        Case 4
                            Thermikweite = "Very Wide"
                    End Select
                ElseIf zeile.StartsWith("ThermalsWidthVariation=") Then
                    Wert = CInt(zeile.Substring(23))
                    Select Case Wert
                        Case 0
                            WeiteVar = "None"
                        Case 1
                            WeiteVar = "Low"
                        Case 2
                            WeiteVar = "Medium"
                        Case 3
                            WeiteVar = "High"
                    End Select
                ElseIf zeile.StartsWith("ThermalsActivity=") Then
                    Wert = CInt(zeile.Substring(17))
                    Select Case Wert
                        Case 0
                            ThermikAktivitaet = "None"
                        Case 1
                            ThermikAktivitaet = "Very Low"
                        Case 2
                            ThermikAktivitaet = "Low"
                        Case 3
                            ThermikAktivitaet = "Normal"
                        Case 4
                            ThermikAktivitaet = "High"
                    End Select
                End If
            Loop
            sr.Close()

            ' Same derivations as in LadeFPL_IGC: Basis, start height and flight level.
            Basis = CInt((Temperatur - Taupunkt) * 125 / 50) * 50
            If AbflugHoehe = 5000 Then AbflugHoehe = CInt(z(1)) + Basis
            FL = CInt((z(1) + 2 / 3 * Basis + z(n - 1) + 2 / 3 * Basis) / 2 / 100) * 100

            With My.Forms.frmFlightplan
                .txtWind.Text = WindSpeed.ToString("0.00")
                .txtWW.Text = WindDir.ToString("0")
                .picWind.Invalidate()

                ' The last matching plane wins and ballast becomes a percentage of its range.
                For iPlane = 0 To Planes.Length - 1
                    If Planes(iPlane).Name = PlaneName Then
                        .coPlane.SelectedIndex = iPlane
                        GFBereich = (Planes(iPlane).GFmax - Planes(iPlane).GFmin) * Planes(iPlane).FF
                        If GFBereich = 0 Then
                            Ballast = 0
                        Else
                            Ballast = Math.Round(Ballast / GFBereich * 100, 0)
                        End If
                        .coBallast.Text = Ballast.ToString
                    End If
                Next

                .coFL.Text = FL.ToString
                .dgvFPL.Rows.Clear()
                ' Same row layout: start row, one Leg per turnpoint pair from turnpoint 1 on, then
                ' the totals row.
                .dgvFPL.RowCount = n
                .dgvFPL.Rows(0).Cells(4).Value = AbflugHoehe.ToString

                For iLeg = 2 To n - 1
                    .dgvFPL.Rows(iLeg - 1).Cells(0).Value = "Leg" & (iLeg - 1).ToString
                    DistKurs(iLeg)
                    .dgvFPL.Rows(iLeg - 1).Cells(3).Value = s(iLeg)
                    .dgvFPL.Rows(iLeg - 1).Cells(5).Value = k(iLeg).ToString("0")
                    If iLeg = n - 1 Then
                        .dgvFPL.Rows(iLeg - 1).Cells(4).Value = CInt(z(iLeg))
                    Else
                        .dgvFPL.Rows(iLeg - 1).Cells(4).Value = AbflugHoehe
                    End If
                    sCR = CRVorschlag(Thermikstaerke)
                    .dgvFPL.Rows(iLeg - 1).Cells(6).Value = sCR
                    .dgvFPL.Rows(iLeg - 1).Cells(7).Value = "0"
                    .dgvFPL.Rows(iLeg - 1).Cells(8).Value = sCR
                    .Zeilenfarbe("Leg", iLeg - 1)
                Next
            End With

        End Sub

        ''' <summary>
        ''' Fills s(i) and k(i) for the leg from turnpoint i - 1 to turnpoint i.
        ''' </summary>
        Private Sub DistKurs(ByVal i As Integer)
            Dim dx As Double = x(i) - x(i - 1)
            Dim dy As Double = y(i) - y(i - 1)
            ' Dividing by 1000 gives the distance shown in the grid, e.g. dx 3000 and dy 4000 give
            ' 5.
            s(i) = Math.Sqrt(dx ^ 2 + dy ^ 2) / 1000
            ' Branches one and three, and two and four, use the same formula, so the sign of dx
            ' decides: dx 1000, dy 0 gives 270; dx -1000 gives 90; dx 1000, dy 1000 gives 315; dx
            ' 0, dy 1000 gives 270 + 90 = 360; dx 0, dy -1000 gives 180.
            If dx >= 0 And dy >= 0 Then
                k(i) = 270 + Math.Atan(dy / dx) * 180 / Pi
            ElseIf dx <= 0 And dy >= 0 Then
                k(i) = 90 + Math.Atan(dy / dx) * 180 / Pi
            ElseIf dx >= 0 And dy <= 0 Then
                k(i) = 270 + Math.Atan(dy / dx) * 180 / Pi
            ElseIf dx <= 0 And dy <= 0 Then
                k(i) = 90 + Math.Atan(dy / dx) * 180 / Pi
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Carries plane name, ballast and flight level as text to frmTool.
    ''' </summary>
    Public Structure strPlaneData
        Dim Name As String
        Dim Ballast As String
        Dim FL As String
    End Structure


End Class
