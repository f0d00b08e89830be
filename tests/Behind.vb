Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program behind its start-up check: sets what Main_Load sets after the check and
''' creates Main without showing it, so its Load never runs.
''' </summary>
Public Module Behind

    Private ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Public ReadOnly Property DataDir As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datas")
        End Get
    End Property

    ''' <summary>Planes from the shipped files, sorted by file name; curve 1 as Main_Load sets it.</summary>
    Public Function Start(Optional ByVal arguments() As String = Nothing) As Main
        Dim files() As String = IO.Directory.GetFiles(DataDir, "*.pol")
        Array.Sort(files)
        ReDim Planes(files.Length - 1)
        For i As Integer = 0 To files.Length - 1
            Planes(i) = New clsPlane(files(i))
        Next
        For i As Integer = 2 To 4
            Curves(i).Aktiv = False
        Next
        With Curves(1)
            .Plane = Planes(0)
            .Ballast = 100
            .FL = 0
            .Style = Drawing2D.DashStyle.Solid
            .Width = 2
            .Farbe = Color.Red
            .Aktiv = True
            .Leg = Planes(0).Name & ", B=100 %, FL=0 m"
        End With
        ' Mono passes the program path unquoted, so without arguments args holds that path only.
        args = If(arguments, New String() {"GliderDat.exe"})
        Dim m As New Main
        ' Under Mono an MDI child is created only inside a created, visible parent, and creating
        ' Main would raise its Load. Main is marked as such without that.
        Dim h As IntPtr = m.Handle
        GetType(Control).GetField("is_created", Hidden).SetValue(m, True)
        GetType(Control).GetField("is_visible", Hidden).SetValue(m, True)
        For Each c As Control In m.Controls
            If TypeOf c Is MdiClient Then c.CreateControl()
        Next
        Return m
    End Function

    ''' <summary>Runs a test on a thread of its own, so each test has its own default forms.</summary>
    Public Sub Ui(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    Public Function Child(Of T As Form)(ByVal m As Main) As T
        Return m.MdiChildren.OfType(Of T)().Single()
    End Function

    ''' <summary>
    ''' Runs the action while a timer answers every dialog that opens: message boxes are read and
    ''' closed, any other form is handed to onDialog. Returns the message texts.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim open As New List(Of Form)
        For Each f As Form In Application.OpenForms
            open.Add(f)
        Next
        Dim tm As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                    If open.Contains(f) OrElse Not f.Visible Then Continue For
                                    If f.GetType().Name = "MessageBoxForm" Then
                                        seen.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                                        f.Close()
                                    ElseIf onDialog IsNot Nothing Then
                                        open.Add(f)
                                        onDialog(f)
                                    End If
                                Next
                            End Sub
        tm.Start()
        Try
            action()
        Finally
            tm.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>Answers Mono's file dialog with a file name and its Save or Open button.</summary>
    Public Function FileAnswer(ByVal file As String) As Action(Of Form)
        Return Sub(dlg)
                   For Each c As Control In dlg.Controls
                       If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = file
                   Next
                   For Each c As Control In dlg.Controls
                       If TypeOf c Is Button AndAlso (c.Text = "Save" OrElse c.Text = "Open") Then CType(c, Button).PerformClick()
                   Next
               End Sub
    End Function

    ''' <summary>Raises a control's Click as a mouse click does.</summary>
    Public Sub Clicked(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Raises a control's LostFocus as leaving it with the mouse does, before Validating.</summary>
    Public Sub Unfocused(ByVal c As Control)
        GetType(Control).GetMethod("OnLostFocus", Hidden).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a value into a grid cell and ends the edit.</summary>
    Public Sub Typed(ByVal dgv As DataGridView, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        dgv.CurrentCell = dgv.Rows(row).Cells(col)
        dgv.BeginEdit(True)
        dgv.EditingControl.Text = text
        dgv.EndEdit()
    End Sub

    ''' <summary>Paints a chart into a bitmap the way its Paint event does.</summary>
    Public Function Painted(ByVal dia As UserDiagramm.UserDiagramm) As Bitmap
        Dim bmp As New Bitmap(dia.Width, dia.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            dia.Zeichnen(g)
        End Using
        Return bmp
    End Function

    ''' <summary>The points of series i of a chart.</summary>
    Public Function Points(ByVal dia As UserDiagramm.UserDiagramm, ByVal i As Integer) As PointF()
        Dim d As UserDiagramm.UserDiagramm.Daten = CType(dia.Dat(i), UserDiagramm.UserDiagramm.Daten)
        Return d.P.Take(d.Count).ToArray()
    End Function

End Module
