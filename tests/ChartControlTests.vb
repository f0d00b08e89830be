Imports UserDiagramm

''' <summary>The chart control: what Init draws, the settings, legends, symbols and series.</summary>
Public Class ChartControlTests

    Private Shared Function Dark(ByVal bmp As Bitmap, ByVal r As RectangleF) As Integer
        Dim n As Integer
        For x As Integer = CInt(Math.Max(r.Left, 0)) To CInt(Math.Min(r.Right, bmp.Width - 1))
            For y As Integer = CInt(Math.Max(r.Top, 0)) To CInt(Math.Min(r.Bottom, bmp.Height - 1))
                If bmp.GetPixel(x, y).GetBrightness() < 0.4 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Function Settings(ByVal xOben As Boolean) As UserDiagramm.UserDiagramm.diaSet
        Dim ds As UserDiagramm.UserDiagramm.diaSet
        ds.Ueberschrift = "Title" : ds.xAchse = "X" : ds.yAchse = "Y"
        ds.xa = 0 : ds.xe = 100 : ds.dx = 20 : ds.dxx = 10
        ds.ya = 0 : ds.ye = 10 : ds.dy = 2 : ds.dyy = 1
        ds.xFormat = "0" : ds.yFormat = "0" : ds.xoben = xOben
        Return ds
    End Function

    ''' <summary>A chart filling a shown form.</summary>
    Private Shared Function Hosted() As UserDiagramm.UserDiagramm
        Dim f As New Form With {.Width = 600, .Height = 450}
        Dim dia As New UserDiagramm.UserDiagramm With {.Dock = DockStyle.Fill}
        f.Controls.Add(dia)
        f.Show()
        dia.SetSetting(Settings(False))
        Return dia
    End Function

    <Fact>
    Public Sub PaintDrawsFrameGridTitleAndLabelsBelow()
        Dim dia As New UserDiagramm.UserDiagramm
        dia.SetSetting(Settings(False))
        Dim bmp As Bitmap = Painted(dia)
        Dim p As RectangleF = dia.pxy
        Assert.True(p.Width > 0 AndAlso p.Height > 0 AndAlso p.Right < dia.Width AndAlso p.Bottom < dia.Height)
        ' frame
        Assert.True(bmp.GetPixel(CInt(p.Left), CInt(p.Top + p.Height / 3)).GetBrightness() < 0.4)
        Assert.True(bmp.GetPixel(CInt(p.Right), CInt(p.Top + p.Height / 3)).GetBrightness() < 0.4)
        ' grid line at x = 20 (a fifth of the plot), light but not white
        Dim g As Color = bmp.GetPixel(CInt(p.Left + p.Width / 5), CInt(p.Top + p.Height / 3))
        Assert.True(g.GetBrightness() < 1 AndAlso g.GetBrightness() > 0.5)
        ' title in the top band, x labels below the plot and none above it
        Assert.True(Dark(bmp, New RectangleF(0, 0, dia.Width, p.Top / 2)) > 20)
        Assert.True(Dark(bmp, New RectangleF(p.Left, p.Bottom + 3, p.Width, 15)) > 20)
        Assert.Equal(0, Dark(bmp, New RectangleF(p.Left + 20, p.Top - 15, p.Width - 40, 12)))
        ' y labels left of the plot
        Assert.True(Dark(bmp, New RectangleF(0, p.Top, p.Left - 2, p.Height)) > 20)
    End Sub

    <Fact>
    Public Sub XObenPutsXLabelsOnTopAndYDownward()
        Dim dia As New UserDiagramm.UserDiagramm
        dia.SetSetting(Settings(True))
        Dim d As UserDiagramm.UserDiagramm.Daten = dia.NewDatas(Color.Blue, 3, Drawing2D.DashStyle.Solid)
        d.Nextxy(0, 0)
        d.Nextxy(100, 0)
        Dim bmp As Bitmap = Painted(dia)
        Dim p As RectangleF = dia.pxy
        Assert.True(Dark(bmp, New RectangleF(p.Left, p.Top - 15, p.Width, 12)) > 20)
        Assert.Equal(0, Dark(bmp, New RectangleF(p.Left + 20, p.Bottom + 3, p.Width - 40, 12)))
        ' y = 0 lies at the top edge of the plot
        Dim c As Color = bmp.GetPixel(CInt(p.Left + p.Width / 2), CInt(p.Top + 1))
        Assert.True(c.B > 200 AndAlso c.R < 100)
    End Sub

    <Fact>
    Public Sub PaintsWithDefaultsBeforeSetSetting()
        Dim dia As New UserDiagramm.UserDiagramm
        Assert.Equal(1.0F, dia.xe)
        Assert.Equal(0.2F, dia.dx)
        Dim d As UserDiagramm.UserDiagramm.Daten = dia.NewDatas(Color.Blue, 2, Drawing2D.DashStyle.Solid)
        d.Nextxy(0.1, 0.1)
        d.Nextxy(0.9, 0.9)
        dia.NewLegende(Color.Yellow, 0, 0).Eintrag(Color.Blue, 2, Drawing2D.DashStyle.Solid, "Line")
        ' A curve of a single point has no line to draw.
        dia.NewDatas(Color.Red, 2, Drawing2D.DashStyle.Solid).Nextxy(0.5, 0.5)
        Painted(dia)
        Assert.False(dia.pxy.IsEmpty)
    End Sub

    <Fact>
    Public Sub NoneAndNennPlacePointsWithoutDrawing()
        Dim dia As New UserDiagramm.UserDiagramm
        dia.SetSetting(Settings(False))
        For Each sy As UserDiagramm.UserDiagramm.Daten.Symbol In {UserDiagramm.UserDiagramm.Daten.Symbol.None, UserDiagramm.UserDiagramm.Daten.Symbol.nenn}
            dia.NewDatas(Color.Red, sy, 20).Nextxy(50, 5)
        Next
        dia.NewLegende(Color.White, 0, 0).Eintrag(Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.nenn, 10, "n")
        Dim bmp As Bitmap = Painted(dia)
        Dim p As RectangleF = dia.pxy
        Dim c As Color = bmp.GetPixel(CInt(p.Left + p.Width / 2 + 3), CInt(p.Top + p.Height / 2 + 3))
        Assert.False(c.R > 200 AndAlso c.G < 80)
    End Sub

    <Fact>
    Public Sub NextxyGrowsPastElevenPointsAndRemoveAllEmpties()
        Dim dia As New UserDiagramm.UserDiagramm
        Dim d As UserDiagramm.UserDiagramm.Daten = dia.NewDatas(Color.Red, 1, Drawing2D.DashStyle.Solid)
        For i As Integer = 0 To 24
            d.Nextxy(i, i * i)
        Next
        Assert.Equal(25, d.Count)
        Assert.Equal(New PointF(11, 121), d.P(11))
        Assert.Equal(New PointF(24, 576), d.P(24))
        dia.NewDatas(Color.Red, UserDiagramm.UserDiagramm.Daten.Symbol.Kreis, 4)
        dia.NewLegende(Color.Yellow, 0, 0)
        dia.NewLegende(Color.Yellow, 1, 1)
        dia.RemoveAllDatas()
        Assert.Empty(dia.Dat)
        Assert.Empty(dia.LegList)
    End Sub

    <Fact>
    Public Sub SettingsDialogChangesTitleAndRange()
        Ui(Sub()
               Dim dia As UserDiagramm.UserDiagramm = Hosted()
               Dim raised As Boolean
               AddHandler dia.SettingChanged, Sub() raised = True
               Answering(Sub() dia.SettingsToolStripMenuItem.PerformClick(),
                         Sub(dlg)
                             Dim s As frmDiaSettings = CType(dlg, frmDiaSettings)
                             s.txtHeadline.Text = "New"
                             s.txtXE.Text = "250"
                             s.btnOK.PerformClick()
                         End Sub)
               Assert.True(raised)
               Assert.Equal("New", dia.GetSetting().Ueberschrift)
               Assert.Equal(250.0F, dia.GetSetting().xe)
               dia.FindForm().Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub LegendDragStaysInsidePlotArea()
        Ui(Sub()
               Dim dia As UserDiagramm.UserDiagramm = Hosted()
               Dim leg As UserDiagramm.UserDiagramm.Legende = dia.NewLegende(Color.Yellow, 0, 0)
               leg.Eintrag(Color.Red, 2, Drawing2D.DashStyle.Solid, "Curve")
               Painted(dia)
               Dim x0 As Integer = CInt(leg.x + leg.w / 2), y0 As Integer = CInt(leg.y + leg.h / 2)
               dia.UserDiagramm_MouseDown(dia, New MouseEventArgs(MouseButtons.Left, 1, x0, y0, 0))
               dia.UserDiagramm_MouseMove(dia, New MouseEventArgs(MouseButtons.Left, 0, x0 + 100, y0 + 80, 0))
               Assert.True(leg.xr > 0 AndAlso leg.yr > 0)
               ' Past the right edge the legend stops at the plot border.
               dia.UserDiagramm_MouseMove(dia, New MouseEventArgs(MouseButtons.Left, 0, CInt(dia.pxy.Right) - 2, y0 + 80, 0))
               dia.UserDiagramm_MouseMove(dia, New MouseEventArgs(MouseButtons.Left, 0, dia.Width + 50, y0 + 80, 0))
               dia.userdiagramm_MouseUp(dia, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               Assert.Equal(1.0F, leg.xr)
               Painted(dia)
               Assert.True(leg.x + leg.w <= dia.pxy.Right + 1)
               Assert.False(leg.Aktiv)
               dia.FindForm().Close()
           End Sub)
    End Sub

End Class
