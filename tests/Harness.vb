' Runs the tests as the program runs: from its folder with no command line, on one UI thread that
' closes each message box and keeps its text. Pages are served on 127.0.0.1, and the vendor's
' server is stubs/VendorServer, reached as the proxy.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Harness
    <System.Runtime.InteropServices.DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As String) As Integer
    End Function

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly VendorLog As New IO.StringWriter()
    Public VendorPort As Integer
    Public PageRoot As String
    Private ReadOnly pages As New Dictionary(Of String, Byte())
    Private ui As Control
    Private whenShown As Action
    Private failure As Exception

    ' Started on first use, not in the module's constructor: the threads below use the module.
    Private Sub EnsureStarted()
        If ui IsNot Nothing Then Return
        ' Mono takes Application.StartupPath and Command() from the process's arguments.
        mono_runtime_set_main_args(1, {IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "part.exe")})
        UserInfo.CheckThread.IsBackground = True
        Console.SetOut(IO.TextWriter.Synchronized(VendorLog))
        VendorPort = VendorServer.Start(0)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & VendorPort, True)

        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        PageRoot = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add(PageRoot)
        listener.Start()
        Start(Sub()
                  Do
                      Dim context = listener.GetContext()
                      Dim body As Byte() = Nothing
                      If context.Request.HttpMethod = "POST" Then
                          Dim posted As New IO.MemoryStream()
                          context.Request.InputStream.CopyTo(posted)
                          body = posted.ToArray()
                      ElseIf Not pages.TryGetValue(context.Request.Url.AbsolutePath, body) Then
                          context.Response.StatusCode = 404
                          body = Text.Encoding.UTF8.GetBytes("not found")
                      End If
                      context.Response.OutputStream.Write(body, 0, body.Length)
                      context.Response.Close()
                  Loop
              End Sub)

        Dim ready As New Threading.ManualResetEvent(False)
        Start(Sub()
                  Dim control As New Control()
                  control.CreateControl()
                  Dim handle = control.Handle
                  Dim timer As New Timer With {.Interval = 200}
                  AddHandler timer.Tick, AddressOf Tick
                  timer.Start()
                  ui = control
                  ready.Set()
                  Application.Run()
              End Sub)
        ready.WaitOne()
    End Sub

    Private Sub Start(ByVal work As Threading.ThreadStart)
        Dim thread As New Threading.Thread(work) With {.IsBackground = True}
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
    End Sub

    ''' <summary>Serves body at PageRoot &amp; name and returns that address.</summary>
    Public Function Serve(ByVal name As String, ByVal body As Byte()) As String
        EnsureStarted()
        pages("/" & name) = body
        Return PageRoot & name
    End Function

    ''' <summary>Runs action on the UI thread; whileShown runs once a modal window is up.</summary>
    Public Sub OnUI(ByVal action As Action, Optional ByVal whileShown As Action = Nothing)
        EnsureStarted()
        Messages.Clear()
        failure = Nothing
        whenShown = whileShown
        ui.Invoke(Sub()
                      Try
                          action()
                      Catch ex As Exception
                          failure = ex
                      End Try
                  End Sub)
        If whenShown IsNot Nothing Then failure = New Exception("no window was shown")
        whenShown = Nothing
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form).ToArray()
        For Each f In open
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(text.GetValue(f))
                f.Close()
                Return
            End If
        Next
        Dim action = whenShown
        If action Is Nothing OrElse Not open.Any(Function(f) f.Modal) Then Return
        whenShown = Nothing
        Try
            action()
        Catch ex As Exception
            failure = ex
            For Each f In open.Where(Function(w) w.Modal)
                f.Close()
            Next
        End Try
    End Sub

    ''' <summary>Raises a control's event as a user would, e.g. Raise(Button1, "OnClick").</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, Optional ByVal args As EventArgs = Nothing)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {If(args, EventArgs.Empty)})
    End Sub

    ''' <summary>Runs sql on the program's task.db and returns the first value.</summary>
    Public Function Db(ByVal sql As String) As Object
        Using connection As New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
            connection.Open()
            Return New System.Data.SQLite.SQLiteCommand(sql, connection).ExecuteScalar()
        End Using
    End Function
End Module
