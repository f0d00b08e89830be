''' <summary>
''' A Windows Forms dialog for configuring up to four comparison curves. For each curve it picks a
''' glider from the shared Planes list, with ballast and FL values, a legend text and a pen colour,
''' width and dash style. Curve 1 is always active. Curves 2 to 4 are switched on in order by
''' chained checkboxes that show or hide their rows. Preview boxes draw the current pen, and
''' clicking a curve box copies the selected pen settings into the Co, Wi and Sty arrays. OK writes
''' everything into the shared Curves array, hides the dialog and tells each known MDI chart window
''' to redraw.
''' </summary>
Public Class frmCurves
    ''' <summary>
    ''' Colour picked from the palette. It drives the width and style previews and is copied into a
    ''' curve when its preview box is clicked.
    ''' </summary>
    Private Farbe As Color = Color.Black
    ''' <summary>
    ''' Pen colour per curve, indexed 1 to 4 to match the control-name digits and Curves. Slot 0 is
    ''' never used.
    ''' </summary>
    Private Co(4) As Color
    Private Wi(4) As Single
    Private Sty(4) As System.Drawing.Drawing2D.DashStyle

    Private Sub frmCurves_Load(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ' Setting SelectedIndex raises coClass_SelectedIndexChanged, which fills the matching
        ' coPlane list before the descriptions below are built.
        coClass1.SelectedIndex = 0
        coClass2.SelectedIndex = 0
        coClass3.SelectedIndex = 0
        coClass4.SelectedIndex = 0
        coBallast1.SelectedIndex = 0
        coBallast2.SelectedIndex = 0
        coBallast3.SelectedIndex = 0
        coBallast4.SelectedIndex = 0
        coFL1.SelectedIndex = 0
        coFL2.SelectedIndex = 0
        coFL3.SelectedIndex = 0
        coFL4.SelectedIndex = 0
        ' Builds the initial legend text for each row from the plane, ballast and FL combos
        ' selected above.
        txtBeschr_DoubleClick(txtBeschr1, e)
        txtBeschr_DoubleClick(txtBeschr2, e)
        txtBeschr_DoubleClick(txtBeschr3, e)
        txtBeschr_DoubleClick(txtBeschr4, e)
        ' Default pen per curve: distinct colours, width 2 and solid. These apply until a curve
        ' box is clicked with other settings framed.
        Co(1) = Color.Red
        Co(2) = Color.Blue
        Co(3) = Color.DarkGreen
        Co(4) = Color.DarkMagenta
        Wi(1) = 2
        Wi(2) = 2
        Wi(3) = 2
        Wi(4) = 2
        Sty(1) = Drawing2D.DashStyle.Solid
        Sty(2) = Drawing2D.DashStyle.Solid
        Sty(3) = Drawing2D.DashStyle.Solid
        Sty(4) = Drawing2D.DashStyle.Solid
    End Sub

    Private Sub chk_CheckedChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
    Handles chk2.CheckedChanged, chk3.CheckedChanged, chk4.CheckedChanged
        Dim CtlName As String
        Dim I As Integer
        Dim Aktiv As Boolean
        Dim Ctrl As Control

        ' The row number is the fourth character of the name, so "chk3" gives 3.
        CtlName = CType(sender, CheckBox).Name
        I = CInt(CtlName.Substring(3, 1))
        Aktiv = CType(sender, CheckBox).Checked
        'Status der Completeboxen einstellen
        If Aktiv Then
            If I = 3 Then
                If Not chk2.Checked Then
                    ' Unchecking here raises this handler again with Aktiv False, and that second
                    ' call hides row 3's controls.
                    chk3.Checked = False
                    Exit Sub
                End If
            ElseIf I = 4 Then
                If Not chk2.Checked OrElse Not chk3.Checked Then
                    chk4.Checked = False
                    Exit Sub
                End If
            End If
        Else
            ' Unchecking cascades downward. Clearing chk2 clears chk3, whose own event then clears
            ' chk4.
            If I = 2 Then
                chk3.Checked = False
            ElseIf I = 3 Then
                chk4.Checked = False
            End If
        End If
        'Enables der Controls setzen, die zur Completebox gehören
        For Each Ctrl In Me.Panel1.Controls
            If TypeOf (Ctrl) Is ComboBox Then
                If Ctrl.Name.LastIndexOf(I.ToString) > -1 Then Ctrl.Visible = Aktiv
            End If
            If TypeOf (Ctrl) Is TextBox Then
                If Ctrl.Name.LastIndexOf(I.ToString) > -1 Then Ctrl.Visible = Aktiv
            End If
            If TypeOf (Ctrl) Is PictureBox Then
                If Ctrl.Name.LastIndexOf(I.ToString) > -1 Then Ctrl.Visible = Aktiv
            End If
        Next
    End Sub

    Private Sub coClass_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
    Handles coClass1.SelectedIndexChanged, coClass2.SelectedIndexChanged, _
    coClass3.SelectedIndexChanged, coClass4.SelectedIndexChanged
        Dim ctrl As Control
        Dim Klasse, CtlName As String
        Dim cbo As ComboBox
        Dim J As Integer

        ' The chosen class filters Planes into the plane combo of the same row. "All" lists every
        ' plane.
        Klasse = CType(sender, ComboBox).Text
        CtlName = CType(sender, ComboBox).Name
        ' The last character of the sender's name is the row digit, which pairs coClass2 with
        ' coPlane2.
        CtlName = CtlName.Substring(CtlName.Length - 1)
        For Each ctrl In Me.Panel1.Controls
            If TypeOf ctrl Is ComboBox Then
                If ctrl.Name = "coPlane" + CtlName Then
                    cbo = CType(ctrl, ComboBox)
                    cbo.Items.Clear()
                    For J = 0 To Planes.Length - 1
                        If Klasse = "All" Then
                            cbo.Items.Add(Planes(J).Name)
                        ElseIf Planes(J).PlaneClass = Klasse Then
                            cbo.Items.Add(Planes(J).Name)
                        End If
                        ' Runs inside the loop, so the first plane added gets selected. If no
                        ' plane matches, the list stays empty with nothing selected.
                        If cbo.Items.Count = 1 Then cbo.SelectedIndex = 0
                    Next
                    ' Only one combo has the matching name, so the search stops once it is filled.
                    Exit Sub
                End If
            End If
        Next
    End Sub

    Private Sub picWidth_Paint(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles picWidthOne.Paint, picWidthTwo.Paint, _
            picWidthThree.Paint, picWidthFour.Paint
        Dim ctrlName As String
        Dim MyPen As Pen
        Dim Ho, Br As Single
        Dim P As Drawing.Graphics

        ctrlName = CType(sender, PictureBox).Name
        MyPen = New Pen(Color.Black, 1)
        ' Each width preview draws a line in the current palette colour, with its width taken from
        ' the box name (1 to 4).
        Select Case ctrlName
            Case "picWidthOne"
                MyPen.Color = Farbe : MyPen.Width = 1
            Case "picWidthTwo"
                MyPen.Color = Farbe : MyPen.Width = 2
            Case "picWidthThree"
                MyPen.Color = Farbe : MyPen.Width = 3
            Case "picWidthFour"
                MyPen.Color = Farbe : MyPen.Width = 4
        End Select
        With CType(sender, PictureBox)
            Ho = .Height
            Br = .Width
        End With
        P = e.Graphics
        ' The line runs from x=5 to 8 pixels short of the right edge, at half height. In a 100 by
        ' 20 box it runs from (5,10) to (92,10).
        P.DrawLine(MyPen, 5, Ho / 2, Br - 8, Ho / 2)
        MyPen.Dispose()
    End Sub

    Private Sub picWidth_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles picWidthOne.Click, picWidthTwo.Click, _
            picWidthThree.Click, picWidthFour.Click
        ' Only one width box carries a FixedSingle border at a time. picCurve_Click reads that
        ' border as the current width selection.
        picWidthOne.BorderStyle = BorderStyle.None
        picWidthTwo.BorderStyle = BorderStyle.None
        picWidthThree.BorderStyle = BorderStyle.None
        picWidthFour.BorderStyle = BorderStyle.None
        CType(sender, PictureBox).BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub picStyleSolid_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
    Handles picStyleSolid.Click, picStyleDash.Click, _
            picStyleDashDot.Click, picStyleDot.Click
        ' Same single-selection scheme as the width boxes. The framed style box is the one
        ' picCurve_Click applies.
        picStyleSolid.BorderStyle = BorderStyle.None
        picStyleDash.BorderStyle = BorderStyle.None
        picStyleDot.BorderStyle = BorderStyle.None
        picStyleDashDot.BorderStyle = BorderStyle.None
        CType(sender, PictureBox).BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub picStyle_Paint(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles picStyleSolid.Paint, picStyleDash.Paint, _
            picStyleDashDot.Paint, picStyleDot.Paint
        Dim ctrlName As String
        Dim MyPen As Pen
        Dim Ho, Br As Single
        Dim P As System.Drawing.Graphics

        ctrlName = CType(sender, PictureBox).Name
        MyPen = New Pen(Farbe, 2)
        Select Case ctrlName
            Case "picStyleSolid"
                MyPen.DashStyle = Drawing2D.DashStyle.Solid
            Case "picStyleDash"
                MyPen.DashStyle = Drawing2D.DashStyle.Dash
            Case "picStyleDot"
                MyPen.DashStyle = Drawing2D.DashStyle.Dot
            Case "picStyleDashDot"
                MyPen.DashStyle = Drawing2D.DashStyle.DashDot
        End Select
        With CType(sender, PictureBox)
            Ho = .Height
            Br = .Width
        End With
        P = e.Graphics
        P.DrawLine(MyPen, 5, Ho / 2, Br - 8, Ho / 2)
        MyPen.Dispose()
    End Sub

    Private Sub picColor_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles picColorOne.Click, picColorTwo.Click, picColorThree.Click, _
            picColorFour.Click, picColorFive.Click
        Dim C As Control

        ' The clicked swatch's background colour becomes the current colour.
        Farbe = CType(sender, PictureBox).BackColor
        ' The width and style previews in Panel2 paint with Farbe, so they are invalidated to
        ' repaint in the new colour.
        For Each C In Panel2.Controls
            C.Invalidate()
        Next
    End Sub

    Private Sub txtBeschr_DoubleClick(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) _
    Handles txtBeschr1.DoubleClick, txtBeschr2.DoubleClick, _
            txtBeschr3.DoubleClick, txtBeschr4.DoubleClick
        ' Builds the legend text for one row as plane, ", B=" ballast and ", FL=" FL.
        ' Double-clicking restores this default over any manual edit.
        Dim Ctrl, S, I As String
        Ctrl = CType(sender, TextBox).Name
        I = Ctrl.Substring(Ctrl.Length - 1)
        S = ""
        Select Case I
            Case "1"
                ' Uses the combos' displayed text as is, so an empty plane combo gives a text that
                ' starts with ", B=".
                S = coPlane1.Text + ", B=" + coBallast1.Text + ", FL=" + coFL1.Text
            Case "2"
                S = coPlane2.Text + ", B=" + coBallast2.Text + ", FL=" + coFL2.Text
            Case "3"
                S = coPlane3.Text + ", B=" + coBallast3.Text + ", FL=" + coFL3.Text
            Case "4"
                S = coPlane4.Text + ", B=" + coBallast4.Text + ", FL=" + coFL4.Text
        End Select
        CType(sender, TextBox).Text = S
    End Sub

    Private Sub picCurve_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
    Handles picCurve1.Click, picCurve2.Click, _
            picCurve3.Click, picCurve4.Click
        Dim S As String
        Dim I As Integer

        ' The last character of the clicked box's name selects the curve slot, so picCurve2 writes
        ' index 2.
        S = CType(sender, PictureBox).Name
        I = CInt(S.Substring(S.Length - 1))
        Co(I) = Farbe
        ' The framed width box decides the width. With none framed, the Else branches fall back to
        ' width 4 here and DashDot below.
        If picWidthOne.BorderStyle = BorderStyle.FixedSingle Then
            Wi(I) = 1
        ElseIf picWidthTwo.BorderStyle = BorderStyle.FixedSingle Then
            Wi(I) = 2
        ElseIf picWidthThree.BorderStyle = BorderStyle.FixedSingle Then
            Wi(I) = 3
        Else
            Wi(I) = 4
        End If
        If picStyleSolid.BorderStyle = BorderStyle.FixedSingle Then
            Sty(I) = Drawing2D.DashStyle.Solid
        ElseIf picStyleDash.BorderStyle = BorderStyle.FixedSingle Then
            Sty(I) = Drawing2D.DashStyle.Dash
        ElseIf picStyleDot.BorderStyle = BorderStyle.FixedSingle Then
            Sty(I) = Drawing2D.DashStyle.Dot
        Else
            Sty(I) = Drawing2D.DashStyle.DashDot
        End If
        ' Forces picCurve_Paint to redraw this curve's sample with the stored pen.
        CType(sender, PictureBox).Invalidate()
    End Sub

    Private Sub picCurve_Paint(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles picCurve1.Paint, picCurve2.Paint, _
            picCurve3.Paint, picCurve4.Paint
        Dim S As String
        Dim I As Integer
        Dim Ho, Br As Single
        Dim MyPen As Pen
        Dim P As System.Drawing.Graphics

        S = CType(sender, PictureBox).Name
        I = CInt(S.Substring(S.Length - 1))
        P = e.Graphics
        With CType(sender, PictureBox)
            Ho = .Height
            Br = .Width
            MyPen = New Pen(Co(I), Wi(I))
            MyPen.DashStyle = Sty(I)
            P.DrawLine(MyPen, 5, Ho / 2, Br - 8, Ho / 2)
            MyPen.Dispose()
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
    Handles btnOK.Click
        Dim I As Integer
        Dim J As Integer
        Dim Ctrl As Control
        Dim S As String
        Dim A As Form
        Dim gefunden As Boolean

        ' Curve 1 is always active. The others follow their checkboxes, and inactive curves keep
        ' their previous field values.
        Curves(1).Aktiv = True
        Curves(2).Aktiv = chk2.Checked
        Curves(3).Aktiv = chk3.Checked
        Curves(4).Aktiv = chk4.Checked

        For I = 1 To 4
            If Curves(I).Aktiv Then
                gefunden = False
                ' Finds the plane combo of row I, then takes the first Planes entry with that
                ' exact name. If none matches, Curves(I).Plane keeps its old value but PlaneName
                ' is still updated.
                For Each Ctrl In Me.Panel1.Controls
                    If Ctrl.Name = "coPlane" + CStr(I) Then
                        Curves(I).PlaneName = CType(Ctrl, ComboBox).Text
                        For J = 0 To Planes.Length - 1
                            If Planes(J).Name = Curves(I).PlaneName Then
                                Curves(I).Plane = Planes(J)
                                gefunden = True
                                Exit For
                            End If
                        Next
                    End If
                    If gefunden Then Exit For
                Next
                gefunden = False
                For Each Ctrl In Me.Panel1.Controls
                    If Ctrl.Name = "coBallast" + CStr(I) Then
                        S = Ctrl.Text
                        ' The last character of the combo text is dropped before CDbl, so the list
                        ' entries must be a number followed by one suffix character.
                        S = S.Substring(0, S.Length - 1)
                        Curves(I).Ballast = CDbl(S)
                    End If
                Next
                For Each Ctrl In Me.Panel1.Controls
                    If Ctrl.Name = "coFL" + CStr(I) Then
                        S = Ctrl.Text
                        S = S.Substring(0, S.Length - 1)
                        Curves(I).FL = CDbl(S)
                    End If
                Next
                Select Case I
                    Case 1 : Curves(I).Leg = txtBeschr1.Text
                    Case 2 : Curves(I).Leg = txtBeschr2.Text
                    Case 3 : Curves(I).Leg = txtBeschr3.Text
                    Case 4 : Curves(I).Leg = txtBeschr4.Text
                End Select
                Curves(I).Farbe = Co(I)
                Curves(I).Width = Wi(I)
                Curves(I).Style = Sty(I)
            End If
        Next
        ' The dialog is hidden, not closed, so its selections stay in place for the next time it
        ' is shown.
        Me.Visible = False
        ' Each open MDI child whose Name is one of the listed chart forms is told to recompute
        ' from the updated Curves. Other children are skipped.
        For Each A In Me.ParentForm.MdiChildren
            If A.Name = "frmSpeedPolar" Then
                CType(A, frmSpeedPolar).AktualisiereSpeedPolar()
            ElseIf A.Name = "frmGlidingNumber" Then
                CType(A, frmGlidingNumber).AktualisiereGlidingNumber()
            ElseIf A.Name = "frmVavgVopt" Then
                CType(A, frmVavgVopt).AktualisiereVavgVopt()
            ElseIf A.Name = "frmVavg_CR_V" Then
                CType(A, frmVavg_CR_V).AktualisiereVavgCRV()
            ElseIf A.Name = "frmVavgVoptVmet" Then
                CType(A, frmVavgVoptVmet).AktualisiereVavgVopt()
            ElseIf A.Name = "frmDetour" Then
                CType(A, frmDetour).AktualisiereDetour()
            ElseIf A.Name = "frmCirclePolar" Then
                CType(A, frmCirclePolar).AktualisiereCirclePolar()
            ElseIf A.Name = "frmClimbRate" Then
                CType(A, frmClimbRate).AktualisiereClimbRate()
            ElseIf A.Name = "frmCRAnalysis" Then
                CType(A, frmCRAnalysis).AktualisiereCRAnalysis()
            ElseIf A.Name = "frmBallastResearch" Then
                CType(A, frmBallastResearch).AktualisiereBallastResearch()
            End If
        Next

    End Sub

    Private Sub coPlane_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
    Handles coPlane1.SelectedIndexChanged, coBallast1.SelectedIndexChanged, coFL1.SelectedIndexChanged, _
            coPlane2.SelectedIndexChanged, coBallast2.SelectedIndexChanged, coFL2.SelectedIndexChanged, _
            coPlane3.SelectedIndexChanged, coBallast3.SelectedIndexChanged, coFL3.SelectedIndexChanged, _
            coPlane4.SelectedIndexChanged, coBallast4.SelectedIndexChanged, coFL4.SelectedIndexChanged

        ' Any change to a row's plane, ballast or FL rebuilds that row's legend text, replacing
        ' manual edits.
        Select Case CType(sender, ComboBox).Name
            Case "coPlane1", "coBallast1", "coFL1"
                Call txtBeschr_DoubleClick(txtBeschr1, e)
            Case "coPlane2", "coBallast2", "coFL2"
                Call txtBeschr_DoubleClick(txtBeschr2, e)
            Case "coPlane3", "coBallast3", "coFL3"
                Call txtBeschr_DoubleClick(txtBeschr3, e)
            Case "coPlane4", "coBallast4", "coFL4"
                Call txtBeschr_DoubleClick(txtBeschr4, e)
        End Select
    End Sub

End Class
