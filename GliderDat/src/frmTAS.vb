''' <summary>
''' Plots true air speed against flight level for a fan of indicated speeds, scaling each speed by
''' the square root of the sea-level to altitude density ratio. Load fixes the axes and draws. Any
''' change to the chart settings redraws the curves from the chart's current ranges and steps.
''' </summary>
Public Class frmTAS
  Private TASSet As UserDiagramm.UserDiagramm.diaSet

  Private Sub TAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    TASSet.Ueberschrift = "True Air Speed (TAS) and Flight Level (FL)"
    TASSet.xoben = False
    TASSet.xAchse = "V [km/h]"
    TASSet.yAchse = "FL [m]"
    TASSet.xa = 60
    TASSet.xe = 300
    TASSet.dx = 20
    TASSet.dxx = 10
    TASSet.ya = 0
    TASSet.ye = 5000
    TASSet.dy = 500
    TASSet.dyy = 100
    TASSet.xFormat = "0"
    TASSet.yFormat = "#,##0"
    UserDia.SetSetting(TASSet)
    AktualisiereTAS()

  End Sub

  Private Sub AktualisiereTAS()

    UserDia.RemoveAllDatas()
    TASSet = UserDia.GetSetting()

    Dim TASBd, LevelBd As UserDiagramm.UserDiagramm.Daten
    Dim V, Vx As Single, H As Double
    ' With xa 60, xe 300 and dx 20, Nx is 11, which gives twelve curves at 60, 80 … 280 km/h.
    Dim Nx As Integer = CInt((TASSet.xe - TASSet.xa) / TASSet.dx) - 1


    Dim dRhoNull As Single = CSng(clsPlane.rho(0))

    For n As Integer = 0 To Nx

      TASBd = UserDia.NewDatas(Color.Red, 2, System.Drawing.Drawing2D.DashStyle.Solid)
      LevelBd = UserDia.NewDatas(Color.Red, 2, System.Drawing.Drawing2D.DashStyle.Solid)
      V = UserDia.xa + n * UserDia.dx
      For H = UserDia.ya To UserDia.ye Step UserDia.dyy
        ' If the density at H is a quarter of the sea-level value, the factor is 2, so 100 km/h
        ' plots at 200.
        Vx = V * CSng(Math.Sqrt(dRhoNull / clsPlane.Rho_FL(CSng(H))))
        TASBd.Nextxy(Vx, H)
      Next
    Next
    UserDia.Invalidate()

  End Sub

  Private Sub UserDia_SettingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UserDia.SettingChanged
    AktualisiereTAS()
  End Sub
End Class
