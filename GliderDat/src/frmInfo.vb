''' <summary>
''' Shows the product name, file version and folder that GetInfo gives.
''' </summary>
Public Class frmInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The label is docked to fill the 420 by 90 client area, less 10 pixels of padding on each
    ''' side.
    ''' </summary>
    Friend WithEvents lblInfo As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}

    Public Sub New()
        Me.Name = "frmInfo"
        Me.Text = "Info"
        Me.ClientSize = New Size(420, 90)
        Me.Controls.Add(lblInfo)
    End Sub

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim GliderDat, Dateiversion, Ort As String
        GliderDat = ""
        Dateiversion = ""
        Ort = ""
        GetInfo(GliderDat, Dateiversion, Ort)
        ' The label shows three lines: the name, the version after "Version ", then the folder.
        lblInfo.Text = GliderDat & vbCrLf & "Version " & Dateiversion & vbCrLf & Ort
    End Sub

End Class
