''' <summary>
''' Values shared by all forms: the loaded planes, the four chart curves, the command line and the
''' results that one form hands to another.
''' </summary>
Public Module Allgemein

    ''' <summary>
    ''' One chart curve. Ballast is the percent between GFmin and GFmax, FL the flight level in m.
    ''' </summary>
    Public Structure Curve
        Public Plane As clsPlane
        Public PlaneName As String
        Public Ballast As Double
        Public FL As Double
        Public Style As Drawing2D.DashStyle
        Public Width As Integer
        Public Farbe As Color
        Public Aktiv As Boolean
        Public Leg As String
    End Structure

    ''' <summary>Curves 1 to 4; index 0 is not used.</summary>
    Public Curves(4) As Curve
    Public Planes() As clsPlane
    Public args() As String
    ''' <summary>Optimal climb rates of curves 1 and 2, from the Climb Rate chart.</summary>
    Public CR1, CR2 As Double
    Public CondorPath As String = ""
    Public FlightPlan As frmFlightplan

    ''' <summary>
    ''' Product name, file version of the executable and the folder it runs from.
    ''' </summary>
    Public Sub GetInfo(ByRef GliderDat As String, ByRef Dateiversion As String, ByRef Ort As String)
        GliderDat = My.Application.Info.ProductName
        Dateiversion = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileVersion
        Ort = My.Application.Info.DirectoryPath
    End Sub

    ''' <summary>3725 gives "01:02:05".</summary>
    Public Function SekToHHMMSS(ByVal Sekunden As Integer) As String
        Return (Sekunden \ 3600).ToString("00") & ":" & ((Sekunden Mod 3600) \ 60).ToString("00") & ":" & (Sekunden Mod 60).ToString("00")
    End Function

    ''' <summary>"01:02:05" gives 3725.</summary>
    Public Function HHMMSStoSek(ByVal Zeit As String) As Integer
        Dim t() As String = Zeit.Split(":"c)
        Return CInt(t(0)) * 3600 + CInt(t(1)) * 60 + CInt(t(2))
    End Function

End Module
