Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread, as the program runs on one: the default form instances belong
''' to the thread that made them. Modal message boxes and dialogs are answered by a timer that
''' ticks inside their loop, and their texts are kept.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()
    Private ReadOnly Proxy As New RecordingProxy(WebRequest.DefaultWebProxy)

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each item As Action In Work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         ' Each test starts with no path worked out, as the program does.
                         MathFunctions.GoogleData = New GE_Point
                         test()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Runs action, answering every modal window it opens with reply; returns their texts.</summary>
    Function Answer(reply As DialogResult, action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If window.Modal Then
                                           seen.Add(WindowText(window))
                                           window.DialogResult = reply
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>The message of a message box (Mono keeps it in a private field), else the window's title.</summary>
    Private Function WindowText(window As Form) As String
        Dim field As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(window))
        Return window.Text
    End Function

    ''' <summary>Raises a control's event as a user's action would (OnClick, OnLoad, OnCellClick...).</summary>
    Sub Raise(target As Object, onEvent As String, e As EventArgs)
        Dim method As MethodInfo = target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance)
        method.Invoke(target, {e})
    End Sub

    Sub Click(target As Object)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>The program's default instance of the main window, as its own code reaches it.</summary>
    ReadOnly Property Window As MainWindow
        Get
            Return Path_Profile_Tool.My.MyProject.Forms.MainWindow
        End Get
    End Property

    ''' <summary>The URLs the program has asked for, decoded, oldest first.</summary>
    ReadOnly Property Urls As List(Of String)
        Get
            Return Proxy.Urls
        End Get
    End Property

    ''' <summary>
    ''' Starts the program behind its expiry check: a fresh default main window, whose settings
    ''' name the site and path files in folder (the site file shipped with the program unless the
    ''' folder has one), runs Form1_Load with its messages answered OK and the closing that the
    ''' check asks for refused, so the rest of Form1_Load runs on it.
    ''' </summary>
    Function Start(Optional folder As String = Nothing) As List(Of String)
        WebRequest.DefaultWebProxy = Proxy
        If folder Is Nothing Then folder = NewFolder()
        Dim siteFile As String = Path.Combine(folder, "radiolinkdatabase.csv")
        If Not File.Exists(siteFile) Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "radiolinkdatabase.csv"), siteFile)
        Path_Profile_Tool.My.MySettings.Default.SiteFileName = siteFile
        Path_Profile_Tool.My.MySettings.Default.PathDatabaseName = Path.Combine(folder, "PathDatabase.csv")
        Path_Profile_Tool.My.MyProject.Forms.MainWindow = Nothing
        Dim handle As IntPtr = Window.Handle
        AddHandler Window.FormClosing, Sub(sender, e) e.Cancel = True
        Return Answer(DialogResult.OK, Sub() Raise(Window, "OnLoad", EventArgs.Empty))
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "pathprofile-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module

''' <summary>Records each URL the program asks for, then hands it to the proxy already set (http_proxy).</summary>
Class RecordingProxy
    Implements IWebProxy
    Private ReadOnly Inner As IWebProxy
    Public ReadOnly Urls As New List(Of String)

    Sub New(inner As IWebProxy)
        Me.Inner = inner
    End Sub

    Property Credentials As ICredentials Implements IWebProxy.Credentials

    Function GetProxy(destination As Uri) As Uri Implements IWebProxy.GetProxy
        Urls.Add(Uri.UnescapeDataString(destination.AbsoluteUri))
        Return Inner.GetProxy(destination)
    End Function

    Function IsBypassed(host As Uri) As Boolean Implements IWebProxy.IsBypassed
        Return Inner.IsBypassed(host)
    End Function
End Class
