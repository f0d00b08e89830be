' Edits a glider's speed polar, meaning a grid of measured points plus header fields. It saves and
' loads them as a .pol text file and shows curves from a clsPlane built from the form, either as a
' diagram or as a table. Loading fills the fields and the grid, and AktualisierePolare then builds
' a new clsPlane from Me and redraws. Editing a grid cell recomputes its partner column in the
' same row, with speed taken from column 1. The three diaSet fields keep separate axis ranges per
' view, and the arrow pictures pan or zoom UserDia and copy ranges back into PolSet or VoptSet.
Imports UserDiagramm

Public Class EditGlider

    ''' <summary>
    ''' Replaced by a new clsPlane(Me) on every refresh, so it always reflects the form's current
    ''' contents.
    ''' </summary>
    Dim Plane As clsPlane

    ''' <summary>
    ''' PolSet holds the axis ranges for the speed polar view and VoptSet those for the Vopt view;
    ''' both are refreshed from the diagram after a pan or a setting change. mstrSet is filled only
    ''' in Load, so the Steigung view always starts from those ranges.
    ''' </summary>
    Dim PolSet As UserDiagramm.UserDiagramm.diaSet
    Dim VoptSet As UserDiagramm.UserDiagramm.diaSet
    Dim mstrSet As UserDiagramm.UserDiagramm.diaSet

    ''' <summary>
    ''' Right-aligns both grids, makes polar cells editable on entry and fixes their sizes, then
    ''' fills the three axis settings and shows the speed polar one first. For example PolSet spans
    ''' 50 to 300 km/h with major ticks every 50 and minor every 10, and 0 to 3.5 m/s in steps of
    ''' 0.5 and 0.1.
    ''' </summary>
    Private Sub EditGlider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim j As Integer

        With dgvPolare
            For i = 0 To .Columns.Count - 1
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next i
            .EditMode = DataGridViewEditMode.EditOnEnter
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False

        End With

        With dgvTabelle
            For j = 0 To .Columns.Count - 1
                .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next j

        End With

        PolSet.xa = 50
        PolSet.xe = 300
        PolSet.dx = 50
        PolSet.dxx = 10
        PolSet.ya = 0
        PolSet.ye = 3.5
        PolSet.dy = 0.5
        PolSet.dyy = 0.1
        PolSet.xoben = True
        PolSet.Ueberschrift = "Speed Polar"
        PolSet.xAchse = " V [km/h]"
        PolSet.yAchse = "Vs [m/s]"
        PolSet.yFormat = "0.00"
        VoptSet.Ueberschrift = "Vopt"
        VoptSet.xAchse = "Vopt [km/h]"
        VoptSet.yAchse = "CR [m/s]"
        VoptSet.xoben = False
        VoptSet.xa = 50
        VoptSet.xe = 300
        VoptSet.dx = 50
        VoptSet.dxx = 10
        VoptSet.ya = 0
        VoptSet.ye = 5
        VoptSet.dy = 0.5
        VoptSet.dyy = 0.1
        mstrSet.Ueberschrift = "Steigung"
        mstrSet.xAchse = "V [km/h]"
        mstrSet.yAchse = "Steigung [-]"
        mstrSet.xoben = False
        mstrSet.xa = 50
        mstrSet.xe = 150
        mstrSet.dx = 50
        mstrSet.dxx = 10
        mstrSet.ya = -0.05
        mstrSet.ye = 0.05
        mstrSet.dy = 0.05
        mstrSet.dyy = 0.01


        UserDia.SetSetting(PolSet)
    End Sub


    ''' <summary>
    ''' Grid columns are 0 row number, 1 speed V in km/h, 2 sink in m/s, 3 glide ratio, 4 Steigung
    ''' and 5 average speed. An edit in columns 2 to 5 rewrites its partner column, while an edit in
    ''' column 1 changes nothing else.
    ''' </summary>
    Private Sub dgvPolare_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPolare.CellEndEdit
        Dim Wert As Double
        Dim Steigung As Double
        Dim GN As Double
        Dim V As Double
        Dim Vsink As Double
        Dim Avg As Double

        With dgvPolare

            ' Every derived value needs the row's speed, so a row without one is left untouched.
            If IsNothing(.Rows(e.RowIndex).Cells(1).Value) Then Exit Sub

            If IsNothing(.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then Exit Sub
            If .Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString = "" Then Exit Sub

            ' Wert is the value of the edited cell, whichever column that is. The implicit
            ' conversion needs numeric text in the cell.
            Wert = .Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            V = .Rows(e.RowIndex).Cells(1).Value

            ' The glide ratio is V/3.6/sink, with V in km/h turned into m/s. For example V=100 and
            ' sink 0.8 give 27.78/0.8 = 34.72, and editing the ratio back to 34.72 gives the sink
            ' as 0.8.
            If (e.ColumnIndex = 2) Then
                GN = V / Wert / 3.6
                .Rows(e.RowIndex).Cells(3).Value = GN.ToString
            ElseIf (e.ColumnIndex = 3) Then
                Vsink = V / 3.6 / Wert
                .Rows(e.RowIndex).Cells(2).Value = Vsink.ToString
            ElseIf (e.ColumnIndex = 4) Then
                If IsNothing(.Rows(e.RowIndex).Cells(2).Value) Then Exit Sub
                Vsink = .Rows(e.RowIndex).Cells(2).Value
                If IsNothing(.Rows(e.RowIndex).Cells(4).Value) Then Exit Sub
                Steigung = .Rows(e.RowIndex).Cells(4).Value
                ' Steigung equal to minus the sink would make the denominator zero, so a fixed
                ' marker is written instead.
                If Vsink = (-Steigung) Then
                    Avg = 999.99
                Else
                    ' Average speed is V*Steigung/(Steigung+sink). For example V=100, Steigung 2
                    ' and sink 0.8 give 200/2.8 = 71.43.
                    Avg = V * Steigung / (Steigung + Vsink)
                End If
                .Rows(e.RowIndex).Cells(5).Value = Avg.ToString
            ElseIf (e.ColumnIndex = 5) Then
                If IsNothing(.Rows(e.RowIndex).Cells(2).Value) Then Exit Sub
                Vsink = .Rows(e.RowIndex).Cells(2).Value
                If IsNothing(.Rows(e.RowIndex).Cells(5).Value) Then Exit Sub
                Avg = .Rows(e.RowIndex).Cells(5).Value
                ' The inverse of the average speed formula. With sink 0.8, Avg 71.43 and V 100 it
                ' gives 0.8*71.43/28.57 = 2.0.
                Steigung = Vsink * Avg / (V - Avg)
                .Rows(e.RowIndex).Cells(4).Value = Steigung.ToString

            End If
        End With

    End Sub

    ''' <summary>
    ''' Changes only what is displayed. Non-numeric values show blank, speed and average speed show
    ''' two decimals, and sink, glide ratio and Steigung show three.
    ''' </summary>
    Private Sub dgvPolare_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvPolare.CellFormatting

        If IsNumeric(e.Value) = False Then
            e.Value = Nothing
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case 1, 5
                e.Value = Math.Round(CDbl(e.Value), 2)

            Case 2, 3, 4
                e.Value = Math.Round(CDbl(e.Value), 3)
        End Select


    End Sub

    ''' <summary>
    ''' Writes the row count into the number cell of the last row, so with five rows the last one
    ''' shows 5.
    ''' </summary>
    Private Sub dgvPolare_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvPolare.RowsAdded
        With dgvPolare
            .Rows(.RowCount - 1).Cells(0).Value = .RowCount
            .Rows(.RowCount - 1).Height = 18
        End With
    End Sub

    ''' <summary>
    ''' The last row is never removed; the save and plot loops also skip it as the entry row.
    ''' Remaining rows are renumbered afterwards.
    ''' </summary>
    Private Sub ZeileLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileLöschenToolStripMenuItem.Click
        With dgvPolare
            If .CurrentRow.Index < .RowCount - 1 Then
                .Rows.Remove(.CurrentRow)
                AktuelleZeilennummern()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Renumbers column 0 from 1 upward so the numbers stay consecutive after an insert, a delete
    ''' or a load.
    ''' </summary>
    Private Sub AktuelleZeilennummern()
        Dim i As Integer

        With dgvPolare
            For i = 0 To .RowCount - 1
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Height = 20
            Next i

        End With

    End Sub

    ''' <summary>
    ''' Inserts an empty row above the current row, which shifts later rows down, so all rows are
    ''' renumbered.
    ''' </summary>
    Private Sub ZeileEinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeileEinfügenToolStripMenuItem.Click
        With dgvPolare
            .Rows.Insert(.CurrentRow.Index)
        End With
        AktuelleZeilennummern()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SavePolare()
    End Sub

    ''' <summary>
    ''' Writes seven header lines (name, class, index, min GF, max GF, ref GF, FluFl) and then one
    ''' "V,sink,Steigung" line per grid row. LoadPolare reads exactly this order.
    ''' </summary>
    Private Sub SavePolare()
        Dim Dateiname As String
        Dim sVerzeichnisse() As String
        Dim sw As IO.StreamWriter
        Dim bekannt As Boolean
        Dim cDirectories() As String
        Dim cDirectory As String

        With SaveFileDialogPolare

            ' Default Directory
            sVerzeichnisse = IO.Directory.GetCurrentDirectory.Split("\".ToCharArray)
            ' If the working directory is itself named Datas it is used. Otherwise, only when no
            ' directory was set before, .\Datas is used and created if absent.
            If sVerzeichnisse(sVerzeichnisse.Length - 1) = "Datas" Then
                .InitialDirectory = IO.Directory.GetCurrentDirectory
            ElseIf .InitialDirectory = "" Then
                cDirectories = IO.Directory.GetDirectories(".")
                bekannt = False
                For Each cDirectory In cDirectories
                    If cDirectory = ".\Datas" Then
                        .InitialDirectory = ".\Datas"
                        bekannt = True
                        Exit For
                    End If
                Next cDirectory
                If bekannt = False Then
                    IO.Directory.CreateDirectory(".\Datas")
                    .InitialDirectory = ".\Datas"
                End If
            End If

            ' Offers the glider name as the default file name.
            If txtName.Text <> "" Then
                .FileName = txtName.Text & ".pol"  ' Standard Dateiname
            End If
            .DefaultExt = "pol"
            .Filter = "Polar (*.pol)|*.pol|All (*.*)|*.*"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Dateiname = .FileName
            If Dateiname = "" Then Exit Sub


            ' False overwrites any existing file rather than appending to it.
            sw = New IO.StreamWriter(Dateiname, False)
            ' A field that does not convert ends the save with a message; the file is closed
            ' either way.
            Try
                sw.WriteLine(txtName.Text)
                sw.WriteLine(coClass.Text)
                sw.WriteLine(txtIndex.Text)
                ' Str writes numbers with a period as decimal point and a leading space for
                ' non-negative values; Val on loading reads that form back.
                sw.WriteLine(Str(txtminGF.Text))
                sw.WriteLine(Str(txtmaxGF.Text))
                sw.WriteLine(Str(txtrefGF.Text))
                sw.WriteLine(Str(txtFluFl.Text))

                Dim V As Double
                Dim Vsink As Double
                Dim Steigung As Double
                With dgvPolare
                    Dim i As Integer
                    ' Stops one row short, leaving out the last grid row. Glide ratio and average
                    ' speed are not stored because loading derives them again.
                    For i = 0 To (.Rows.Count - 1) - 1
                        V = .Rows(i).Cells(1).Value
                        Vsink = .Rows(i).Cells(2).Value
                        Steigung = .Rows(i).Cells(4).Value
                        sw.WriteLine(Str(V) & "," & Str(Vsink) & "," & Str(Steigung))
                    Next i

                End With
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                sw.Close()
            End Try
        End With



    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        LoadPolare()
        AktualisierePolare()
    End Sub

    ''' <summary>
    ''' Reads the format written by SavePolare and replaces the whole grid. The directory choice
    ''' matches saving, except that .\Datas is never created here.
    ''' </summary>
    Private Sub LoadPolare()
        Dim Dateiname As String
        Dim sr As IO.StreamReader
        Dim Zeile As String
        Dim Polarenline() As String
        Dim i As Integer
        Dim sVerzeichnisse() As String
        Dim cDirectories() As String
        Dim cDirectory As String

        With OpenFileDialogPolare

            ' Default Directory
            sVerzeichnisse = IO.Directory.GetCurrentDirectory.Split("\".ToCharArray)
            If sVerzeichnisse(sVerzeichnisse.Length - 1) = "Datas" Then
                .InitialDirectory = IO.Directory.GetCurrentDirectory
            ElseIf .InitialDirectory = "" Then
                cDirectories = IO.Directory.GetDirectories(".")
                For Each cDirectory In cDirectories
                    If cDirectory = ".\Datas" Then
                        .InitialDirectory = ".\Datas"
                        Exit For
                    End If
                Next cDirectory
            End If
            .DefaultExt = "pol"
            .Filter = "Polar (*.pol)|*.pol|All (*.*)|*.*"
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            Dateiname = .FileName
            If Dateiname = "" Then Exit Sub
        End With

        ' False turns off encoding detection from byte order marks.
        sr = New IO.StreamReader(Dateiname, False)

        Zeile = sr.ReadLine()
        txtName.Text = Zeile
        Zeile = sr.ReadLine()
        coClass.Text = Zeile
        Zeile = sr.ReadLine()
        txtIndex.Text = Zeile
        Zeile = sr.ReadLine()
        ' Header numbers are read with Val and shown with two decimals.
        Zeile = Val(Zeile).ToString("0.00")
        txtminGF.Text = Zeile
        Zeile = sr.ReadLine()
        Zeile = Val(Zeile).ToString("0.00")
        txtmaxGF.Text = Zeile
        Zeile = sr.ReadLine()
        Zeile = Val(Zeile).ToString("0.00")
        txtrefGF.Text = Zeile
        Zeile = sr.ReadLine()
        Zeile = Val(Zeile).ToString("0.00")
        txtFluFl.Text = Zeile

        i = 0
        Dim DGVzeile(5) As String

        ' Existing rows are cleared first, so the file replaces and does not add to the grid.
        dgvPolare.Rows.Clear()

        Do While Not sr.EndOfStream
            Zeile = sr.ReadLine
            ' Blank lines, such as one at the end of the file, hold no point.
            If Zeile.Trim = "" Then Continue Do

            ' Each point line needs at least three comma-separated fields: speed, sink and
            ' Steigung.
            Polarenline = Zeile.Split(",".ToCharArray)
            With dgvPolare
                DGVzeile(0) = (i + 1).ToString
                ' Columns 3 and 5 are derived with the same formulas as in CellEndEdit. For
                ' example the line "100,0.8,2" gives 100.00, 0.800, 34.722, 2.000 and 71.43.
                DGVzeile(1) = Val(Polarenline(0)).ToString("0.00")
                DGVzeile(2) = Val(Polarenline(1)).ToString("0.000")
                DGVzeile(4) = Val(Polarenline(2)).ToString("0.000")
                DGVzeile(3) = (Val(Polarenline(0)) / 3.6 / Val(Polarenline(1))).ToString("0.000")
                ' The check uses the values already rounded to three decimals, so nearly opposite
                ' values also take the marker.
                If Val(DGVzeile(4)) = -Val(DGVzeile(2)) Then
                    DGVzeile(5) = 9999.99.ToString
                Else
                    DGVzeile(5) = (Val(Polarenline(0)) * Val(Polarenline(2)) / (Val(Polarenline(2)) + Val(Polarenline(1)))).ToString("0.00")
                End If
                .Rows.Add(DGVzeile)
            End With

            i += 1
        Loop
        sr.Close()
        AktuelleZeilennummern()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        AktualisierePolare()
    End Sub

    ''' <summary>
    ''' Does nothing until the glider has a name. Otherwise it builds a new clsPlane from the form,
    ''' fills either the table or the diagram, and redraws according to the selected option.
    ''' </summary>
    Private Sub AktualisierePolare()
        Dim dtaPolar As UserDiagramm.UserDiagramm.Daten
        Dim dtaVopt As UserDiagramm.UserDiagramm.Daten
        Dim Vs As Double
        Dim Steigung As Double
        Dim Avg As Double
        Dim Vopt As Double
        Dim i As Double
        Dim V As Double
        Dim rowTabelle(4) As String


        If txtName.Text = "" Then Exit Sub

        Plane = New clsPlane(Me)

        If (optTabelle.Checked = True) Then
            UserDia.Visible = False
            dgvTabelle.Visible = True
            dgvTabelle.Rows.Clear()
            ' The table steps i from -3 to 5 by 0.1. Each row holds i, the Vopt returned for it,
            ' Vs, V = Vopt/3.6/Vs and Avg = Vopt*i/(i+Vs), the same formulas as the grid. The
            ' diagram data below are rebuilt too, while the diagram stays hidden.
            i = -3
            Do
                Vopt = Plane.Vopt_St_vm(i, 0.0, Vs)
                V = Vopt / 3.6 / Vs
                Avg = Vopt * i / (i + Vs)
                rowTabelle(0) = i.ToString("0.0")
                rowTabelle(1) = Vopt.ToString("0.00")
                rowTabelle(2) = Vs.ToString("0.000")
                rowTabelle(3) = V.ToString("0.000")
                rowTabelle(4) = Avg.ToString("0.00")
                dgvTabelle.Rows.Add(rowTabelle)
                i += 0.1
            Loop While (i <= 5)

        Else
            UserDia.Visible = True
            dgvTabelle.Visible = False
        End If

        UserDia.RemoveAllDatas()

        ' dtaPolar holds the computed curve as a red line, and dtaVopt holds points from the grid
        ' drawn with the Dreieck symbol.
        dtaPolar = UserDia.NewDatas(Color.Red, 2, Drawing2D.DashStyle.Solid)
        dtaVopt = UserDia.NewDatas(Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.Dreieck, 8)


        If (optSpeedPolar.Checked = True) Then

            UserDia.SetSetting(PolSet)

            With dgvPolare

                ' The computed polar runs from the first row's speed to 300 km/h in steps of 0.25,
                ' so at least one row must exist. The measured sinks of all rows except the last
                ' are drawn on top.
                V = Val(.Rows(0).Cells(1).Value)
                For i = V To 300 Step 0.25
                    Vs = Plane.Vs_V(i)
                    dtaPolar.Nextxy(i, Vs)
                Next

                For i = 0 To .Rows.Count - 2

                    V = .Rows(i).Cells(1).Value
                    Vs = .Rows(i).Cells(2).Value
                    dtaVopt.Nextxy(V, Vs)
                Next
            End With
        ElseIf optVopt.Checked Then
            UserDia.SetSetting(VoptSet)

            Dim Gamma As Double
            Dim Gamma0 As Double
            Dim V0 As Double ' First_V
            ' Gamma is Gamma0 times the speed in m/s minus the sink, from First_V to 300 km/h in
            ' steps of 1. Points with negative Gamma are left out, and the grid's Steigung values
            ' are drawn as points.
            V0 = Plane.First_V()
            For V = V0 To 300
                Vs = Plane.Vs_V(V, Gamma0)
                Gamma = Gamma0 * V / 3.6 - Vs
                If Gamma >= 0 Then
                    dtaPolar.Nextxy(V, Gamma)
                End If

            Next

            With dgvPolare
                For i = 0 To .Rows.Count - 2

                    V = .Rows(i).Cells(1).Value
                    Gamma = .Rows(i).Cells(4).Value
                    dtaVopt.Nextxy(V, Gamma)
                Next


            End With

        ElseIf (optmstr.Checked = True) Then
            UserDia.SetSetting(mstrSet)

            Dim m As Double
            Dim V0 As Double ' First_V
            V0 = Plane.First_V()
            ' Plots m from Vs_V against speed from First_V to 300 km/h in steps of 0.1.
            For V = V0 To 300 Step 0.1
                Vs = Plane.Vs_V(V, Steigung, m)
                dtaPolar.Nextxy(V, m)

            Next
        End If


        ' Forces the diagram to repaint with the new data and settings.
        UserDia.Invalidate()

    End Sub


    ''' <summary>
    ''' Only the option that became checked triggers a refresh, so a change from one option to
    ''' another redraws once.
    ''' </summary>
    Private Sub optVopt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVopt.CheckedChanged
        If optVopt.Checked Then
            AktualisierePolare()
        End If
    End Sub

    Private Sub optSpeedPolar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSpeedPolar.CheckedChanged
        If optSpeedPolar.Checked Then
            AktualisierePolare()
        End If
    End Sub

    ''' <summary>
    ''' Uses Click, not CheckedChanged, but still refreshes only when the table option ends up
    ''' checked.
    ''' </summary>
    Private Sub optTabelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTabelle.Click
        If optTabelle.Checked Then
            AktualisierePolare()
        End If
    End Sub


    ''' <summary>
    ''' Stores the diagram's new ranges in the active view's setting so switching back restores
    ''' them. The Steigung view is not stored and restarts from mstrSet.
    ''' </summary>
    Private Sub UserDia_SettingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserDia.SettingChanged
        If (optSpeedPolar.Checked = True) Then
            PolSet = UserDia.GetSetting
        ElseIf (optVopt.Checked = True) Then
            VoptSet = UserDia.GetSetting
        End If
    End Sub

    ''' <summary>
    ''' coSetStatus picks the action: 0 moves, 1 zooms in and 2 zooms out. Moving adds dx to both xa
    ''' and xe. Zoom in raises xa by dx only if 1.5 dx of range would remain: with xa=50, xe=150 and
    ''' dx=50 it raises xa to 100, and a second click stops because 175 is not below 150. Zoom out
    ''' lowers xa by dx. Only a move is copied back into PolSet or VoptSet.
    ''' </summary>
    Private Sub picLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLinks.Click
        Select Case (coSetStatus.SelectedIndex)
            Case 0 ' Move
                With UserDia
                    .xa = .xa + UserDia.dx
                    .xe = .xe + UserDia.dx
                End With
                If (optSpeedPolar.Checked = True) Then
                    PolSet = UserDia.GetSetting
                ElseIf (optVopt.Checked = True) Then
                    VoptSet = UserDia.GetSetting
                End If
                UserDia.Invalidate()
            Case 1 ' Zoom In
                With UserDia
                    If (.xa + 1.5 * .dx < .xe) Then
                        .xa = .xa + .dx
                    End If
                End With
                UserDia.Invalidate()
            Case 2 ' Zoom Out
                With UserDia
                    .xa = .xa - .dx
                End With
                UserDia.Invalidate()

        End Select

    End Sub

    ''' <summary>
    ''' Mirrors picLinks. A move subtracts dx from both ends, and zooming changes xe with the same
    ''' 1.5 dx limit.
    ''' </summary>
    Private Sub picRechts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRechts.Click
        Select Case (coSetStatus.SelectedIndex)
            Case 0 ' Move
                With UserDia
                    .xa = .xa - UserDia.dx
                    .xe = .xe - UserDia.dx
                End With
                If (optSpeedPolar.Checked = True) Then
                    PolSet = UserDia.GetSetting
                ElseIf (optVopt.Checked = True) Then
                    VoptSet = UserDia.GetSetting
                End If
                UserDia.Invalidate()
            Case 1 ' Zoom In
                With UserDia
                    If .xe - 1.5 * .dx > .xa Then
                        .xe = .xe - .dx
                    End If
                End With
                UserDia.Invalidate()
            Case 2 ' Zoom Out
                With UserDia
                    .xe = .xe + .dx
                End With
                UserDia.Invalidate()
        End Select

    End Sub

    ''' <summary>
    ''' The y direction depends on xOben: with the x axis on top, a move adds dy and zoom works on
    ''' ya, otherwise a move subtracts dy and zoom works on ye. Zoom in keeps at least 1.5 dy of
    ''' range.
    ''' </summary>
    Private Sub picOben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picOben.Click
        Select Case (coSetStatus.SelectedIndex)
            Case 0 ' Move
                With UserDia
                    If .xOben = True Then
                        .ya = .ya + UserDia.dy
                        .ye = .ye + UserDia.dy
                    Else
                        .ya = .ya - UserDia.dy
                        .ye = .ye - UserDia.dy
                    End If

                End With
                If (optSpeedPolar.Checked = True) Then
                    PolSet = UserDia.GetSetting
                ElseIf (optVopt.Checked = True) Then
                    VoptSet = UserDia.GetSetting
                End If
                UserDia.Invalidate()
            Case 1 ' Zoom In
                With UserDia
                    If .xOben = True Then
                        If (.ya + 1.5 * .dy < .ye) Then
                            .ya = .ya + .dy
                        End If
                    Else
                        If (.ye - 1.5 * .dy > .ya) Then
                            .ye = .ye - .dy
                        End If
                    End If

                End With
                UserDia.Invalidate()
            Case 2 ' Zoom Out
                With UserDia
                    If .xOben = True Then
                        .ya = .ya - .dy
                    Else
                        .ye = .ye + .dy
                    End If
                End With
                UserDia.Invalidate()
        End Select

    End Sub

    ''' <summary>
    ''' Opposite of picOben. With the x axis on top, a move subtracts dy and zoom works on ye,
    ''' otherwise it adds dy and zoom works on ya, with the same 1.5 dy limit.
    ''' </summary>
    Private Sub picUnten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUnten.Click
        Select Case (coSetStatus.SelectedIndex)
            Case 0 ' Move
                With UserDia
                    If .xOben = True Then
                        .ya = .ya - UserDia.dy
                        .ye = .ye - UserDia.dy
                    Else
                        .ya = .ya + UserDia.dy
                        .ye = .ye + UserDia.dy
                    End If

                End With
                If (optSpeedPolar.Checked = True) Then
                    PolSet = UserDia.GetSetting
                ElseIf (optVopt.Checked = True) Then
                    VoptSet = UserDia.GetSetting
                End If
                UserDia.Invalidate()
            Case 1 ' Zoom In
                With UserDia
                    If .xOben = True Then
                        If (.ye - 1.5 * .dy > .ya) Then
                            .ye = .ye - .dy
                        End If
                    Else
                        If (.ya + 1.5 * .dy < .ye) Then
                            .ya = .ya + .dy
                        End If
                    End If

                End With
                UserDia.Invalidate()
            Case 2 ' Zoom Out
                With UserDia
                    If .xOben = True Then

                        .ye = .ye + .dy
                    Else
                        .ya = .ya - .dy
                    End If
                End With
                UserDia.Invalidate()
        End Select
    End Sub

End Class
