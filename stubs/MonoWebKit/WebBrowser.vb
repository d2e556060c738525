' Stand-in for the browser engine (an assembly named mono-webkit) that Mono's WebBrowser control
' loads when MONO_BROWSER_ENGINE=webkit. It renders nothing: Go fetches the page with WebClient
' (so http_proxy applies) on a worker thread, then raises LoadStarted, LoadCommited and
' LoadFinished (the control's Navigating, Navigated and DocumentCompleted) on the UI thread.
'
' Visual Basic cannot declare IWebBrowser's CreateNewWindow event (its delegate returns a value), so
' the class that Mono creates is a context-bound object whose proxy answers as an IWebBrowser: each
' call goes to the Engine member of that name, and a member the Engine lacks does nothing.
<EngineProxy>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

Friend Class EngineProxyAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return CType(New EngineProxy(serverType).GetTransparentProxy(), MarshalByRefObject)
    End Function
End Class

Friend Class EngineProxy
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly engine As New Engine

    Sub New(serverType As Type)
        MyBase.New(serverType)
        ' Mono calls a context-bound proxy's method straight on the proxy, not through Invoke, when
        ' its target context is the caller's; both are Nothing on the finalizer thread (where the
        ' control calls Shutdown). A context of its own, which no thread enters, keeps every call here.
        GetType(RealProxy).GetField("_targetContext", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, New Contexts.Context)
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return fromType Is GetType(IWebBrowser) OrElse fromType.IsAssignableFrom(GetType(WebBrowser))
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
        End If
        Dim c = CType(msg, IMethodCallMessage)
        Dim member = GetType(Engine).GetMethod(c.MethodName, CType(c.MethodSignature, Type()))
        Dim type = CType(c.MethodBase, Reflection.MethodInfo).ReturnType
        Dim result = If(member IsNot Nothing, member.Invoke(engine, c.Args),
                        If(type.IsValueType AndAlso type IsNot GetType(Void), Activator.CreateInstance(type), Nothing))
        Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
    End Function
End Class

''' <summary>The members of IWebBrowser that do something, and the history (INavigation).</summary>
Public Class Engine
    Implements INavigation

    Private owner As Control
    Private ReadOnly page As New Page
    Private ReadOnly history As New List(Of String)
    Private index As Integer = -1
    Private fetchId As Integer

    Public Event LoadStarted As LoadStartedEventHandler
    Public Event LoadCommited As LoadCommitedEventHandler
    Public Event LoadFinished As LoadFinishedEventHandler
    Public ReadOnly Property Initialized As Boolean = True

    Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
        owner = Control.FromHandle(handle)
        Return True
    End Function

    Public ReadOnly Property Document As IDocument
        Get
            Return page
        End Get
    End Property

    Public ReadOnly Property Navigation As INavigation
        Get
            Return Me
        End Get
    End Property

    Public Sub Go(url As String) Implements INavigation.Go
        history.RemoveRange(index + 1, history.Count - index - 1)
        history.Add(url)
        index = history.Count - 1
        Fetch()
    End Sub

    Private Sub GoWithFlags(url As String, flags As LoadFlags) Implements INavigation.Go
        Go(url)
    End Sub

    Public Function Back() As Boolean Implements INavigation.Back
        Return Move(-1)
    End Function

    Public Function Forward() As Boolean Implements INavigation.Forward
        Return Move(1)
    End Function

    Private Function Move(steps As Integer) As Boolean
        If index + steps < 0 OrElse index + steps >= history.Count Then Return False
        index += steps
        Fetch()
        Return True
    End Function

    Public Sub Reload() Implements INavigation.Reload
        If index >= 0 Then Fetch()
    End Sub

    Private Sub ReloadWithOption(opt As ReloadOption) Implements INavigation.Reload
        Reload()
    End Sub

    Public Sub [Stop]() Implements INavigation.Stop
        fetchId += 1
    End Sub

    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
        Get
            Return index > 0
        End Get
    End Property

    Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
        Get
            Return index < history.Count - 1
        End Get
    End Property

    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
        Get
            Return history.Count
        End Get
    End Property

    ''' <summary>Fetches the current history entry; a newer fetch or Stop drops this one.</summary>
    Private Sub Fetch()
        fetchId += 1
        Dim id = fetchId, url = history(index)
        Threading.ThreadPool.QueueUserWorkItem(
            Sub(state)
                Dim html = ""
                Try
                    Using client As New Net.WebClient
                        html = client.DownloadString(url)
                    End Using
                Catch ' no answer or an error status: an empty document
                End Try
                Try
                    owner.BeginInvoke(New Action(Sub() Finish(id, url, html)))
                Catch ' the control is gone
                End Try
            End Sub)
    End Sub

    Private Sub Finish(id As Integer, url As String, html As String)
        If id <> fetchId Then Return
        RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, ""))
        page.Show(url, html)
        RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
        RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
    End Sub

    Private Sub Nothing0() Implements INavigation.Home
    End Sub

    Private Sub NothingGo(index As Integer) Implements INavigation.Go
    End Sub

    Private Sub NothingGo(index As Integer, relative As Boolean) Implements INavigation.Go
    End Sub
End Class
