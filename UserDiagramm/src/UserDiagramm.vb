' A WinForms user control that plots data series as lines or symbol markers inside a framed,
' gridded coordinate area and overlays draggable legend boxes. Callers create series with NewDatas
' and fill them through Daten.Nextxy, and add legends with NewLegende and Legende.Eintrag. Every
' Paint runs Zeichnen, which calls Init to compute the plot rectangle pxa..pxe, pya..pye from the
' control size and font. It then maps each point through XtoP/YtoP and finally lays out and fills
' the legends. The mouse handlers share MAktiv and each legend's Aktiv, dx and dy to drag a
' legend, storing its place as the relative xr/yr that the next paint turns back into pixels.
' ShowSettings, GetSetting and SetSetting read and write the axis ranges, steps, formats and
' captions.
Partial Public Class UserDiagramm

    Public Class Legende

        ''' <summary>
        ''' One legend row; the Linie, Symbol and Farbe flags tell legInhalt which samples to draw,
        ''' and each constructor sets its own combination of them.
        ''' </summary>
        Friend Structure Item
            Friend Sub New(ByVal lf As Color, ByVal lbr As Integer, ByVal lst As Drawing2D.DashStyle, ByVal t As String)
                Symbol = False
                Linie = True
                Farbe = False
                LiFa = lf
                LiBr = lbr
                LiStil = lst
                Text = t
            End Sub

            Friend Sub New(ByVal sf As Color, ByVal symb As Daten.Symbol, ByVal sgro As Integer, ByVal t As String)
                Symbol = True
                Linie = False
                Farbe = False
                SyFa = sf
                SySymbol = symb
                SyGro = sgro
                Text = t
            End Sub

            ''' <summary>
            ''' Sets both Linie and Symbol, so legInhalt draws the line sample and then the marker
            ''' centred on top of it.
            ''' </summary>
            Friend Sub New(ByVal lf As Color, ByVal lbr As Integer, ByVal lst As Drawing2D.DashStyle, ByVal sf As Color, ByVal symb As Daten.Symbol, ByVal sgro As Integer, ByVal t As String)
                Symbol = True
                Linie = True
                Farbe = False
                LiFa = lf
                LiBr = lbr
                LiStil = lst
                SyFa = sf
                SySymbol = symb
                SyGro = sgro
                Text = t
            End Sub

            Friend Sub New(ByVal f As Color, ByVal t As String)
                Symbol = False
                Linie = False
                Farbe = True
                Fa = f
                Text = t
            End Sub


            Public LiFa As Color
            Public LiBr As Integer
            Public LiStil As Drawing2D.DashStyle
            'Sy
            Public SyFa As Color
            Public SySymbol As Daten.Symbol
            Public SyGro As Integer
            'Grundlegendes
            Public Text As String
            Public Linie As Boolean
            Public Symbol As Boolean
            Public Farbe As Boolean
            Public Fa As Color
        End Structure

        ''' <summary>
        ''' Horizontal room reserved at the left of every row for the sample; MaxW adds it to the
        ''' text width and legInhalt places the text just after it.
        ''' </summary>
        Public Const liSpace As Integer = 30
        ' Legenden Position und Größe
        Public x As Single = 0.0
        ''' <summary>
        ''' x, y, w and h are the legend box in pixels; LegendeZeichnen recomputes all four on every
        ''' paint from the item count, text widths and xr/yr.
        ''' </summary>
        Public y As Single = 0.0
        Public w As Single = 0.0
        Public h As Single = 0.0
        ' Legenden Dauer-Change-Eigenschaften
        Public dx, dy As Single
        ''' <summary>
        ''' Aktiv marks the legend being dragged between MouseDown and MouseUp; dx and dy hold the
        ''' grab point's offset from the box centre.
        ''' </summary>
        Public Aktiv As Boolean
        ' Hintergrundfarbe
        Public HiGr As Color
        ' Item-Liste 
        Friend ItemList As New ArrayList
        'Positionierung
        Friend Linie, Symbol As Boolean
        Friend xPos, ypos As Single
        ''' <summary>
        ''' Relative position inside the plot area, 0 to 1; 0 puts the box against the left or top
        ''' edge, 1 against the right or bottom edge.
        ''' </summary>
        Public xr, yr As Single

        ' Public Konstruktor 
        Public Sub New(ByVal HG As Color, ByVal xrel As Single, ByVal yrel As Single)
            HiGr = HG
            xr = xrel
            yr = yrel
        End Sub


        ' Add Item 
        Public Sub Eintrag(ByVal Lfa As Color, ByVal LBr As Integer, ByVal LSt As Drawing2D.DashStyle, ByVal t As String)
            ' Each Eintrag overload appends one row; rows are drawn top to bottom in the order
            ' they were added.
            ItemList.Add(New Item(Lfa, LBr, LSt, t))
        End Sub

        Public Sub Eintrag(ByVal SFa As Color, ByVal Symbol As Daten.Symbol, ByVal SyGro As Integer, ByVal t As String)
            ItemList.Add(New Item(SFa, Symbol, SyGro, t))
        End Sub

        Public Sub Eintrag(ByVal LFa As Color, ByVal LBr As Integer, ByVal LSt As Drawing2D.DashStyle, ByVal Sfa As Color, ByVal symbol As Daten.Symbol, ByVal SyGro As Integer, ByVal t As String)
            ItemList.Add(New Item(LFa, LBr, LSt, Sfa, symbol, SyGro, t))
        End Sub

        Public Sub Eintrag(ByVal fa As Color, ByVal t As String)
            ItemList.Add(New Item(fa, t))
        End Sub
    End Class


    ''' <summary>
    ''' One data series: P holds the points in data coordinates, and Typ decides whether Zeichnen
    ''' draws them as a polyline with DatPen or as markers with DatBrush.
    ''' </summary>
    Public Class Daten
        Public Enum Symbol
            Kreis
            Quadrat
            Raute
            Dreieck
            KeinSymbol
            None
            nenn
        End Enum

        Public Enum m_Typ
            Kurve
            Punkte
        End Enum


        ''' <summary>
        ''' Number of valid entries in P; P is kept larger than needed, so only indices 0 to Count-1
        ''' are drawn.
        ''' </summary>
        Friend Count As Integer
        Public P() As PointF
        ' Kurve
        Public DatPen As Pen
        ' Punkte
        Public DatBrush As Brush
        Public groesse As Single
        'Darstellungstyp 
        Public Typ As m_Typ
        Public Symb As Symbol

        ''' <summary>
        ''' Curve series: only DatPen is created, so DatBrush stays Nothing, and Zeichnen never uses
        ''' it for this Typ.
        ''' </summary>
        Public Sub New(ByVal fa As Color, ByVal width As Single, ByVal style As Drawing2D.DashStyle)
            ReDim P(10)
            DatPen = New Pen(fa, width)
            DatPen.DashStyle = style
            Typ = m_Typ.Kurve
        End Sub

        ''' <summary>
        ''' Marker series: only DatBrush is created; groesse is the marker size in pixels passed to
        ''' the Draw helpers.
        ''' </summary>
        Public Sub New(ByVal fa As Color, ByVal sy As Symbol, ByVal gr As Single)
            ReDim P(10)
            DatBrush = New SolidBrush(fa)
            Symb = sy
            Typ = m_Typ.Punkte
            groesse = gr
        End Sub

        ''' <summary>
        ''' Appends one point, growing P in steps of ten; e.g. with Count = 11 and P.Length = 11 the
        ''' array is resized to P(21), 22 slots, and the point goes into index 11.
        ''' </summary>
        Public Sub Nextxy(ByVal x As Single, ByVal y As Single)
            If P.Length <= Count Then
                ReDim Preserve P(Count + 10)
            End If
            P(Count).X = x
            P(Count).Y = y
            Count += 1
        End Sub
    End Class
    '##############################################################
    Public Enum LegPosX
        Links
        Mitte
        Rechts
    End Enum
    Public Enum LegPosY
        Oben
        Mitte
        Unten
    End Enum
    ''' <summary>
    ''' Drag state kept in MAktiv: MouseDown sets Legende, MouseUp resets to Inaktiv, and MouseMove
    ''' acts only while it is Legende.
    ''' </summary>
    Friend Enum Mouseaktiv
        Inaktiv
        Legende
        KoMove
        xMove
        yMove
    End Enum
    ' #############################################################
    Friend gr As Graphics
    ''' <summary>
    ''' Control width and height in pixels, copied by Zeichnen before Init so the margins follow the
    ''' current size.
    ''' </summary>
    Friend br, ho As Single
    Friend fnt As Font

    ' Gr = Koordinaten 
    Private pxa, pxe, pya, pye As Single

    ' Settings
    Public Ueberschrift, xAchse, yAchse As String
    ''' <summary>
    ''' Axis ranges run from xa to xe and ya to ye; dx/dy are the spacing of labelled grid lines and
    ''' dxx/dyy the spacing of tick marks, and a value of 0 or less switches that set off.
    ''' </summary>
    Public xa, ya, xe, ye, dx, dy, dxx, dyy As Single
    ' TickFormat
    Public xFormat, yFormat As String
    Public xOben As Boolean
    ' Listen
    Friend Dat As New ArrayList
    Friend LegList As New ArrayList
    'ChangeReadzins
    Private siChange As Boolean
    Private PrintOn As Boolean
    'Positionen
    Friend pxy, oxy As RectangleF
    'Resize
    Private ResizeAktiv As Boolean
    'Eventhandler
    Public Event SettingChanged(ByVal sender As Object, ByVal e As EventArgs)
    'Maus
    Friend MAktiv As Mouseaktiv

    ' Zeichnefunktionen ############################################################################################################################

    'Zeichenfunktionen für die Daten
    Private Sub DrawKreis(ByVal da As Daten, ByVal p As PointF, ByVal gro As Single)
        ' All marker helpers centre the shape on the given point, with gro as diameter, side or
        ' diagonal, and draw on the field gr, so they are only usable while Zeichnen has set it.
        gr.FillEllipse(da.DatBrush, p.X - (gro / 2), p.Y - (gro / 2), gro, gro)
    End Sub

    Private Sub DrawKreis(ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal gro As Single)
        gr.FillEllipse(b, x - (gro / 2), y - (gro / 2), gro, gro)
    End Sub
    Private Sub DrawQuadrat(ByVal da As Daten, ByVal p As PointF, ByVal gro As Single)
        gr.FillRectangle(da.DatBrush, p.X - (gro / 2), p.Y - (gro / 2), gro, gro)
    End Sub

    Private Sub DrawQuadrat(ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal gro As Single)
        gr.FillRectangle(b, x - (gro / 2), y - (gro / 2), gro, gro)
    End Sub

    ''' <summary>
    ''' Diamond whose diagonals are both gro long, with vertices left, top, right and bottom of the
    ''' centre.
    ''' </summary>
    Private Sub DrawRaute(ByVal da As Daten, ByVal p As PointF, ByVal gro As Single)
        Dim pkt(3) As PointF
        pkt(0).X = p.X - (gro / 2)
        pkt(0).Y = p.Y
        pkt(1).X = p.X
        pkt(1).Y = p.Y - (gro / 2)
        pkt(2).X = p.X + (gro / 2)
        pkt(2).Y = p.Y
        pkt(3).X = p.X
        pkt(3).Y = p.Y + (gro / 2)
        gr.FillPolygon(da.DatBrush, pkt)
    End Sub

    Private Sub DrawRaute(ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal gro As Single)
        Dim pkt(3) As PointF
        pkt(0).X = x - (gro / 2)
        pkt(0).Y = y
        pkt(1).X = x
        pkt(1).Y = y - (gro / 2)
        pkt(2).X = x + (gro / 2)
        pkt(2).Y = y
        pkt(3).X = x
        pkt(3).Y = y + (gro / 2)
        gr.FillPolygon(b, pkt)
    End Sub

    ''' <summary>
    ''' Triangle with base gro/3 below and apex 2·gro/3 above the point, so the point is its
    ''' centroid: (gro/3 + gro/3 − 2·gro/3) / 3 = 0.
    ''' </summary>
    Private Sub DrawDreieck(ByVal da As Daten, ByVal p As PointF, ByVal gro As Single)
        Dim pkt(2) As PointF
        pkt(0).X = p.X - (gro / 2)
        pkt(0).Y = p.Y + (gro / 3)
        pkt(1).X = p.X
        pkt(1).Y = p.Y - (gro / 3) * 2
        pkt(2).X = p.X + (gro / 2)
        pkt(2).Y = p.Y + (gro / 3)
        gr.FillPolygon(da.DatBrush, pkt)
    End Sub

    Private Sub DrawDreieck(ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal gro As Single)
        Dim pkt(2) As PointF
        pkt(0).X = x - (gro / 2)
        pkt(0).Y = y + (gro / 3)
        pkt(1).X = x
        pkt(1).Y = y - (gro / 3) * 2
        pkt(2).X = x + (gro / 2)
        pkt(2).Y = y + (gro / 3)
        gr.FillPolygon(b, pkt)
    End Sub
    ''' <summary>
    ''' Stores the Graphics and size for the helpers, lets Init draw the axes and set the clip, then
    ''' draws each series and finally the legends; Init must run first because it sets fnt and the
    ''' pxa..pye bounds that every later step reads.
    ''' </summary>
    Public Sub Zeichnen(ByVal g As Graphics)
        Dim p() As PointF
        gr = g
        br = Me.Width
        ho = Me.Height
        Init()
        ' Series are drawn in the order they were added, so later ones cover earlier ones.
        For Each d As Daten In Dat
            If d.Count > 0 Then
                ReDim p(d.Count - 1)
                For i As Integer = 0 To d.Count - 1
                    ' Converts each point to pixels into the local array p; marker series draw
                    ' immediately at the converted point.
                    p(i).X = XtoP(d.P(i).X)
                    p(i).Y = YtoP(d.P(i).Y)
                    If d.Typ = Daten.m_Typ.Punkte Then
                        Select Case d.Symb
                            Case Daten.Symbol.Kreis
                                DrawKreis(d, p(i), d.groesse)
                            Case Daten.Symbol.Quadrat
                                DrawQuadrat(d, p(i), d.groesse)
                            Case Daten.Symbol.Raute
                                DrawRaute(d, p(i), d.groesse)
                            Case Daten.Symbol.Dreieck
                                DrawDreieck(d, p(i), d.groesse)
                        End Select
                    End If
                Next
                ' The curve is drawn after the loop because DrawLines needs the whole converted
                ' array of at least two points.
                If d.Typ = Daten.m_Typ.Kurve AndAlso p.Length > 1 Then
                    gr.DrawLines(d.DatPen, p)
                End If
            End If
        Next
        ' Legends come last so they lie above the data; with xr and yr within 0 to 1 they are
        ' placed inside the plot area, where Init's clip still applies.
        LegendeZeichnen(gr)
    End Sub

    Private Sub LegendeZeichnen(ByVal g As Graphics)
        Dim xpos, ypos As Single
        For Each leg As Legende In LegList
            ' Height is 1.5 font heights per row; e.g. three rows with a 13-pixel font give 58.5,
            ' and the width is the widest row rounded to an integer.
            leg.h = leg.ItemList.Count * fnt.Height * 1.5
            leg.w = CInt(MaxW(g, leg))
            ' Centres the box so xr = 0 puts leg.x at pxa and xr = 1 puts its right edge at pxe;
            ' e.g. pxa = 50, pxe = 450, w = 100, xr = 0.5 gives xpos = 250 and leg.x = 200.
            xpos = pxa + (leg.w / 2) + (leg.xr * (pxe - pxa - leg.w))
            ypos = pya + (leg.h / 2) + (leg.yr * (pye - pya - leg.h))
            leg.x = xpos - (leg.w / 2)
            leg.y = ypos - (leg.h / 2)
            Using b As New SolidBrush(leg.HiGr)
                g.FillRectangle(b, leg.x, leg.y, leg.w, leg.h)
            End Using
            g.DrawRectangle(Pens.Black, leg.x, leg.y, leg.w, leg.h)
        Next
        ' All boxes are filled before any contents are drawn, so an overlapping box does not hide
        ' the text of one drawn earlier in the same pass.
        For Each leg As Legende In LegList
            legInhalt(g, leg)
        Next
    End Sub

    ''' <summary>
    ''' Maps the legend's x from rectangle oxy to rectangle pxy and picks an anchor: if the box
    ''' centre lies in the left quarter of oxy the left edge is mapped, in the middle half the
    ''' centre, otherwise the right edge; e.g. oxy 0..400, pxy 0..800, x = 20, w = 60 gives centre
    ''' 50 ≤ 100, so 20 maps to 40.
    ''' </summary>
    Private Function xPr(ByVal leg As Legende) As Integer
        Dim i As Single
        i = leg.x + leg.w / 2
        If i - oxy.X <= 0.25 * oxy.Width Then
            i = leg.x
            i = pxy.X + (i - oxy.X) * pxy.Width / oxy.Width
        ElseIf i - oxy.X <= 0.75 * oxy.Width Then
            i = pxy.X + (i - oxy.X) * pxy.Width / oxy.Width
            i -= leg.w / 2
        Else
            i = leg.x + leg.w
            i = pxy.X + (i - oxy.X) * pxy.Width / oxy.Width
            If i > pxy.X + pxy.Width Then
                ' This reduces to pxy.X + pxy.Width − 3, pulling a right edge that maps past pxy
                ' back to 3 pixels inside it before the width is subtracted.
                i = i - (i - (pxy.X + pxy.Width)) - 3
            End If
            i -= leg.w

        End If
        Return CInt(i)
    End Function

    ''' <summary>
    ''' Same mapping as xPr applied to y and h, anchoring the top edge, the centre or the bottom
    ''' edge by the centre's position within oxy's height.
    ''' </summary>
    Private Function yPr(ByVal leg As Legende) As Integer
        Dim i As Single
        i = leg.y + leg.h / 2
        If i - oxy.Y <= 0.25 * oxy.Height Then
            i = leg.y
            i = pxy.Y + (i - oxy.Y) * pxy.Height / oxy.Height
        ElseIf i - oxy.Y <= 0.75 * oxy.Height Then
            i = pxy.Y + (i - oxy.Y) * pxy.Height / oxy.Height
            i -= leg.h / 2
        Else
            i = leg.y + leg.h
            i = pxy.Y + (i - oxy.Y) * pxy.Height / oxy.Height
            If i > pxy.Y + pxy.Height Then
                i = i - (i - (pxy.Y + pxy.Height)) - 3
            End If
            i -= leg.h

        End If
        Return CInt(i)
    End Function

    Private Sub legInhalt(ByVal g As Graphics, ByVal leg As Legende)
        Dim spalLi, spalTex As Single
        ' Rows start a quarter font height below the box top and i is half a font height, the
        ' vertical middle of a row used for line and marker samples; e.g. fh = 13 puts the first
        ' text at y + 3.25 and its sample at y + 9.75.
        Dim acty As Single = leg.y + 0.25 * fnt.Height
        Dim i As Single = fnt.Height * 0.5
        spalLi = leg.x + 3
        ' Sample column runs from x + 3 to x + liSpace − 2, 25 pixels wide, and the text starts 2
        ' pixels after it at x + liSpace.
        spalTex = leg.x + Legende.liSpace - 2

        For Each li As Legende.Item In leg.ItemList
            g.DrawString(li.Text, fnt, Brushes.Black, spalTex + 2, acty)
            If li.Linie Then
                Dim p As Pen
                p = New Pen(li.LiFa)
                p.Width = li.LiBr
                p.DashStyle = li.LiStil
                ' Line sample spans the whole sample column at the row's mid height, using the
                ' series' colour, width and dash style.
                g.DrawLine(p, spalLi, acty + i, spalTex, acty + i)
                p.Dispose()
            End If
            If li.Symbol Then
                Dim b As New SolidBrush(li.SyFa)
                Select Case li.SySymbol
                    Case Daten.Symbol.Dreieck
                        DrawDreieck(b, (spalLi + spalTex) / 2, acty + i, li.SyGro)
                    Case Daten.Symbol.Kreis
                        DrawKreis(b, (spalLi + spalTex) / 2, acty + i, li.SyGro)
                    Case Daten.Symbol.Quadrat
                        DrawQuadrat(b, (spalLi + spalTex) / 2, acty + i, li.SyGro)
                    Case Daten.Symbol.Raute
                        DrawRaute(b, (spalLi + spalTex) / 2, acty + i, li.SyGro)
                End Select
                b.Dispose()
            End If
            If li.Farbe Then
                Dim p As New SolidBrush(li.Fa)
                ' Colour rows fill the sample column over one font height from the row's top.
                g.FillRectangle(p, spalLi, acty, spalTex - spalLi, 2 * i)
                p.Dispose()
            End If
            ' Same 1.5 font-height step used for leg.h in LegendeZeichnen, so the rows fill the
            ' box exactly.
            acty += 1.5 * fnt.Height
        Next
    End Sub

    ' Grundfunktionen  ###########################################################################################################################

    Private Function MaxW(ByVal g As Graphics, ByVal leg As Legende) As Single
        Dim bre, maxbre As Single
        Dim li As Legende.Item
        For Each li In leg.ItemList
            If PrintOn Then
                ' Row width is liSpace plus the measured text; e.g. a text of 70 pixels gives 100,
                ' and the maximum over all rows is returned, or 0 when there are none.
                bre = Legende.liSpace + g.MeasureString(li.Text, fnt).Width
            Else
                bre = Legende.liSpace + g.MeasureString(li.Text, fnt).Width
            End If
            If bre > maxbre Then
                maxbre = bre
            End If
        Next
        Return maxbre
    End Function

    ''' <summary>
    ''' The defaults of InitSetting are set at creation, so a chart painted before its form calls
    ''' SetSetting still has a drawable range.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        InitSetting()
    End Sub

    ''' <summary>
    ''' Called by Zeichnen on every paint: sets the font and the plot area pxa..pxe, pya..pye (and
    ''' pxy), then draws background, grid with labels, ticks, frame, title and axis names. The x
    ''' labels sit below the plot, or above it with xOben. Data drawn afterwards is clipped to the
    ''' plot area.
    ''' </summary>
    Private Sub Init()
        Dim fh, lw As Single
        Dim k, n As Integer
        Dim v, p As Single
        Dim s As String
        Dim sz As SizeF
        Dim grid As New Pen(Color.LightGray)
        Dim txt As New SolidBrush(Color.Black)

        fnt = Me.Font
        fh = fnt.Height
        ' Resets any clip from an earlier Init call on the same Graphics so Clear and the margins
        ' are drawn over the full control.
        gr.ResetClip()
        gr.Clear(Me.BackColor)
        ' The widest y label decides the left margin.
        lw = Math.Max(gr.MeasureString(ya.ToString(yFormat), fnt).Width, gr.MeasureString(ye.ToString(yFormat), fnt).Width)
        ' The 10 pixels leave room for the y labels, which are drawn 4 pixels left of pxa.
        pxa = lw + 10
        pxe = br - 25
        ' With xOben the x labels and axis name sit above the plot, so the top margin is larger
        ' and the bottom smaller.
        If xOben Then
            pya = 4 * fh + 6
            pye = ho - 2 * fh - 6
        Else
            pya = 3 * fh
            pye = ho - 3 * fh - 6
        End If
        pxy = New RectangleF(pxa, pya, pxe - pxa, pye - pya)
        gr.FillRectangle(Brushes.White, pxy)

        ' x grid with labels every dx, ticks every dxx
        If dx > 0 Then
            ' The 0.001 guards against rounding that would drop the last label; e.g. xa = 0, xe =
            ' 1, dx = 0.2 may give 4.9999 in Single, yet floor yields 5 and labels appear at 0,
            ' 0.2, … 1.0.
            n = CInt(Math.Floor((xe - xa) / dx + 0.001))
            For k = 0 To n
                v = xa + k * dx
                p = XtoP(v)
                gr.DrawLine(grid, p, pya, p, pye)
                s = v.ToString(xFormat)
                sz = gr.MeasureString(s, fnt)
                If xOben Then
                    gr.DrawString(s, fnt, txt, p - sz.Width / 2, pya - fh - 4)
                Else
                    gr.DrawString(s, fnt, txt, p - sz.Width / 2, pye + 4)
                End If
            Next
        End If
        ' Ticks are 4 pixels long and point into the plot from the edge carrying the x labels.
        If dxx > 0 Then
            n = CInt(Math.Floor((xe - xa) / dxx + 0.001))
            For k = 0 To n
                p = XtoP(xa + k * dxx)
                If xOben Then
                    gr.DrawLine(Pens.Black, p, pya, p, pya + 4)
                Else
                    gr.DrawLine(Pens.Black, p, pye - 4, p, pye)
                End If
            Next
        End If
        ' y grid with labels every dy, ticks every dyy
        If dy > 0 Then
            n = CInt(Math.Floor((ye - ya) / dy + 0.001))
            For k = 0 To n
                v = ya + k * dy
                p = YtoP(v)
                gr.DrawLine(grid, pxa, p, pxe, p)
                s = v.ToString(yFormat)
                sz = gr.MeasureString(s, fnt)
                gr.DrawString(s, fnt, txt, pxa - sz.Width - 4, p - sz.Height / 2)
            Next
        End If
        If dyy > 0 Then
            n = CInt(Math.Floor((ye - ya) / dyy + 0.001))
            For k = 0 To n
                p = YtoP(ya + k * dyy)
                gr.DrawLine(Pens.Black, pxa, p, pxa + 4, p)
            Next
        End If
        gr.DrawRectangle(Pens.Black, pxa, pya, pxe - pxa, pye - pya)

        ' Title at the top, axis names beside their labels
        Dim tf As New Font(fnt.FontFamily, fnt.Size * 1.3F, FontStyle.Bold)
        sz = gr.MeasureString(Ueberschrift, tf)
        gr.DrawString(Ueberschrift, tf, txt, (br - sz.Width) / 2, 2)
        sz = gr.MeasureString(xAchse, fnt)
        ' With xOben the y axis grows downward, so the y caption goes to the bottom-left where the
        ' large values are; otherwise it sits above the plot at the top-left.
        If xOben Then
            gr.DrawString(xAchse, fnt, txt, (pxa + pxe - sz.Width) / 2, pya - 2 * fh - 4)
            gr.DrawString(yAchse, fnt, txt, 4, pye + 4)
        Else
            gr.DrawString(xAchse, fnt, txt, (pxa + pxe - sz.Width) / 2, pye + fh + 6)
            gr.DrawString(yAchse, fnt, txt, 4, pya - fh - 4)
        End If
        ' The clip reaches one unit past pxe and pye, so data lying exactly on the right or bottom
        ' frame line is still drawn.
        gr.SetClip(New RectangleF(pxa, pya, pxe - pxa + 1, pye - pya + 1))
        tf.Dispose() : txt.Dispose() : grid.Dispose()
    End Sub

    ''' <summary>
    ''' Defaults: both axes 0 to 1, labels every 0.2, ticks every 0.1, two-decimal formats.
    ''' </summary>
    Private Sub InitSetting()
        Ueberschrift = "Überschrift"
        xAchse = "X-Achse"
        yAchse = "Y-Achse"
        xa = 0.0
        xe = 1.0
        dx = 0.2
        dxx = 0.1
        ya = 0.0
        ye = 1.0
        dy = 0.2
        dyy = 0.1
        xFormat = "0.00"
        yFormat = "0.00"
    End Sub

    ''' <summary>
    ''' With xOben, ya is at the top and values grow downward; e.g. pya = 40, pye = 240, ya = 0, ye
    ''' = 1, y = 0.25 gives 90, and without xOben 240 − 50 = 190.
    ''' </summary>
    Private Function YtoP(ByVal y As Single) As Single
        Dim ordi As Single
        If xOben Then
            ordi = pya + (pye - pya) * (y - ya) / (ye - ya)
        Else
            ordi = pye - (pye - pya) * (y - ya) / (ye - ya)
        End If
        Return ordi
    End Function

    ''' <summary>
    ''' Linear map of xa..xe onto pxa..pxe; e.g. pxa = 50, pxe = 450, xa = 0, xe = 1, x = 0.25 gives
    ''' 150.
    ''' </summary>
    Private Function XtoP(ByVal x As Single) As Single
        Return pxa + (pxe - pxa) * (x - xa) / (xe - xa)
    End Function

    Public Function NewDatas(ByVal fa As Color, ByVal width As Single, ByVal style As Drawing2D.DashStyle) As Daten
        Dim da As New Daten(fa, width, style)
        Dat.Add(da)
        Return da
    End Function

    ''' <summary>
    ''' Here gr is the marker size and hides the Graphics field inside this method.
    ''' </summary>
    Public Function NewDatas(ByVal fa As Color, ByVal sy As Daten.Symbol, ByVal gr As Single) As Daten
        Dim da As New Daten(fa, sy, gr)
        Dat.Add(da)
        Return da
    End Function

    Public Sub RemoveDatas(ByVal datas As Daten)
        ' ArrayList.Remove deletes the first matching reference and does nothing when the series
        ' is absent.
        Dat.Remove(datas)
    End Sub

    Public Sub RemoveAllDatas()
        ' Each inner For Each removes one element and leaves at once, so the enumerator is never
        ' advanced after the list changed; the While repeats until the list is empty.
        While Dat.Count > 0
            For Each da As Daten In Dat
                RemoveDatas(da)
                Exit For
            Next
        End While
        While LegList.Count > 0
            For Each leg As Legende In LegList
                RemoveLeg(leg)
                Exit For
            Next
        End While
    End Sub

    ''' <summary>
    ''' Creates and registers a legend; xrel and yrel take the 0 to 1 meaning of Legende.xr and yr.
    ''' </summary>
    Public Function NewLegende(ByVal HG As Color, ByVal xrel As Single, ByVal yrel As Single) As Legende
        Dim leg As New Legende(HG, xrel, yrel)
        LegList.Add(leg)
        Return leg
    End Function

    Public Sub RemoveLeg(ByVal leg As Legende)
        LegList.Remove(leg)
    End Sub

    '#########################################################################################################################################

    'Maus und Mouseüberwachung und Sonstiges
    Private Sub UserDiagramm_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub

    ''' <summary>
    ''' Hit test is against the boxes laid out by the last paint; dx and dy store the cursor's
    ''' offset from the box centre for MouseMove.
    ''' </summary>
    Sub UserDiagramm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            For Each leg As Legende In LegList
                leg.dx = e.X - leg.x - leg.w / 2
                leg.dy = e.Y - leg.y - leg.h / 2
                ' Strict comparisons, so a click exactly on the border does not start a drag.
                If leg.dx > -leg.w / 2 And leg.dx < leg.w / 2 And leg.dy > -leg.h / 2 And leg.dy < leg.h / 2 Then
                    leg.Aktiv = True
                    MAktiv = Mouseaktiv.Legende
                    ' Only the first hit legend in LegList order becomes active.
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves the active legend by keeping the stored grab offset under the cursor.
    ''' </summary>
    Sub UserDiagramm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Select Case MAktiv
            Case Mouseaktiv.Legende
                Dim bx, by As Boolean
                For Each leg As Legende In LegList
                    bx = False
                    by = False
                    If leg.Aktiv Then
                        ' Each axis is updated only while the cursor is within the plot rectangle
                        ' on that axis, so dragging past an edge leaves that coordinate where it
                        ' was.
                        If e.X >= pxy.X And e.X <= pxy.X + pxy.Width Then
                            leg.x = e.X - leg.dx
                            bx = True
                        End If
                        If e.Y >= pxy.Y And e.Y <= pxy.Y + pxy.Height Then
                            leg.y = e.Y - leg.dy
                            by = True
                        End If
                        With leg
                            If bx Then
                                ' The new relative position is clamped to 0 to 1; the next paint
                                ' rebuilds leg.x and leg.y from xr and yr, overriding the values
                                ' set just above.
                                .xr = (.x - pxa - .w / 2) / (pxe - pxa - .w)
                                If .xr < 0 Then
                                    .xr = 0
                                ElseIf .xr > 1 Then
                                    .xr = 1
                                End If
                            End If
                            If by Then
                                .yr = (.y - pya - .h / 2) / (pye - pya - .h)
                                If .yr < 0 Then
                                    .yr = 0
                                ElseIf .yr > 1 Then
                                    .yr = 1
                                End If
                            End If
                        End With
                        ' Repaint on every move so the legend follows the cursor.
                        Me.Invalidate()
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Ends any drag for all legends whatever the button.
    ''' </summary>
    Sub userdiagramm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        For Each leg As Legende In LegList
            leg.Aktiv = False
        Next
        MAktiv = Mouseaktiv.Inaktiv
    End Sub

    Private Sub UserDiagramm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Double buffering with all painting in WM_PAINT keeps the frequent repaints from dragging
        ' and resizing from flickering.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
    End Sub

    Private Sub UserDiagramm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Zeichnen(e.Graphics)
    End Sub

    ''' <summary>
    ''' Copies the current settings into the dialog and writes them back only on OK, then notifies
    ''' listeners before repainting.
    ''' </summary>
    Friend Sub ShowSettings(ByVal sender As Object)
        Dim myD As frmDiaSettings = New frmDiaSettings()
        With myD
            .txtHeadline.Text = Ueberschrift
            .txtXAchse.Text = xAchse
            .txtYAchse.Text = yAchse
            .txtXA.Text = xa.ToString
            .txtYA.Text = ya.ToString
            .txtXE.Text = xe.ToString
            .txtYE.Text = ye.ToString
            .txtDX.Text = dx.ToString
            .txtDY.Text = dy.ToString
            .txtDXX.Text = dxx.ToString
            .txtDYY.Text = dyy.ToString
            .txtXFormat.Text = xFormat
            .txtYFormat.Text = yFormat
            .chkXOben.Checked = xOben
        End With

        If myD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Ueberschrift = myD.txtHeadline.Text
            xAchse = myD.txtXAchse.Text
            yAchse = myD.txtYAchse.Text
            ' CSng throws on text it cannot convert; the fields are set one after another, so a
            ' failure leaves the earlier ones already changed and skips the event and repaint.
            xa = CSng(myD.txtXA.Text)
            ya = CSng(myD.txtYA.Text)
            ye = CSng(myD.txtYE.Text)
            xe = CSng(myD.txtXE.Text)
            dx = CSng(myD.txtDX.Text)
            dy = CSng(myD.txtDY.Text)
            dxx = CSng(myD.txtDXX.Text)
            dyy = CSng(myD.txtDYY.Text)
            xFormat = myD.txtXFormat.Text
            yFormat = myD.txtYFormat.Text
            xOben = myD.chkXOben.Checked
            ' Event aufrufen
            RaiseEvent SettingChanged(Me, New EventArgs)
            ' In Nutzerdiagramm neu zeichen
            ' The sender must be a UserDiagramm; the menu handler passes Me.
            CType(sender, UserDiagramm).Invalidate()

        End If
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        myD.Dispose()
    End Sub

    Private Sub UserDiagramm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Margins and mapping depend on Width and Height, so any size change needs a full repaint.
        Me.Invalidate()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        ShowSettings(Me)
    End Sub

    ''' <summary>
    ''' Value snapshot of all chart settings that GetSetting fills and SetSetting applies, e.g. to
    ''' save and restore a configuration.
    ''' </summary>
    Structure diaSet
        Public Ueberschrift, xAchse, yAchse, xFormat, yFormat As String
        Public xoben As Boolean
        Public xa, xe, dx, dxx As Single
        Public ya, ye, dy, dyy As Single
    End Structure
    Public Function GetSetting() As diaSet
        Dim ds As diaSet
        ds.Ueberschrift = Ueberschrift
        ds.xAchse = xAchse
        ds.yAchse = yAchse
        ds.xFormat = xFormat
        ds.yFormat = yFormat

        ds.xa = xa
        ds.xe = xe
        ds.dx = dx
        ds.dxx = dxx

        ds.ya = ya
        ds.ye = ye
        ds.dy = dy
        ds.dyy = dyy

        ds.xoben = xOben
        Return ds
    End Function
    ''' <summary>
    ''' Assigns the fields only; it neither raises SettingChanged nor invalidates, so the values
    ''' show at the next paint.
    ''' </summary>
    Public Sub SetSetting(ByVal ds As diaSet)
        Ueberschrift = ds.Ueberschrift
        xAchse = ds.xAchse
        yAchse = ds.yAchse
        xFormat = ds.xFormat
        yFormat = ds.yFormat
        xa = ds.xa
        xe = ds.xe
        dx = ds.dx
        dxx = ds.dxx
        ya = ds.ya
        ye = ds.ye
        dy = ds.dy
        dyy = ds.dyy
        xOben = ds.xoben
    End Sub
End Class
