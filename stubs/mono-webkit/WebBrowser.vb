' Stand-in for the web engine that Mono's System.Windows.Forms.WebBrowser loads when
' MONO_BROWSER_ENGINE=webkit (assembly mono-webkit, class Mono.WebKit.WebBrowser). It renders
' nothing. It loads file: documents from disk and http: documents through the HTTP proxy that
' http_proxy names, keeps a history, and raises the load events from the window's message loop, so
' that WebBrowser raises Navigating, Navigated and DocumentCompleted and answers Url, DocumentText
' and Document.Body. Any other address (https:, about:, a .swf player) completes as an empty page at
' that address. Members that WinForms never calls throw NotImplementedException.
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Services
Imports System.Runtime.Remoting.Proxies
Imports System.Text.RegularExpressions
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    ''' <summary>
    ''' The class that Mono's Manager creates. Visual Basic cannot declare the interface's
    ''' CreateNewWindow event (its delegate returns a value), so each new WebBrowser is a proxy that
    ''' hands every IWebBrowser and INavigation call to an Engine.
    ''' </summary>
    <EngineActivation>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineActivation
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return New Forwarder(serverType).GetTransparentProxy()
        End Function
    End Class

    ''' <summary>
    ''' Passes each call to the Engine method of the same name and parameter types. Adding or
    ''' removing a handler of an event the Engine does not raise is accepted and ignored.
    ''' </summary>
    Friend Class Forwarder
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly target As New Engine()

        Public Sub New(serverType As Type)
            MyBase.New(serverType)
            target.Self = GetTransparentProxy()
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType Is GetType(IWebBrowser) OrElse fromType Is GetType(INavigation) OrElse fromType.IsAssignableFrom(GetType(WebBrowser))
        End Function

        Public Overrides Function Invoke(message As IMessage) As IMessage
            If TypeOf message Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(message, GetTransparentProxy())
            End If
            Dim request As IMethodCallMessage = message
            Dim types As Type() = Array.ConvertAll(request.MethodBase.GetParameters(), Function(p) p.ParameterType)
            Dim method As MethodInfo = GetType(Engine).GetMethod(request.MethodName, types)
            If method Is Nothing Then
                If request.MethodName.StartsWith("add_") OrElse request.MethodName.StartsWith("remove_") Then
                    Return New ReturnMessage(Nothing, Nothing, 0, request.LogicalCallContext, request)
                End If
                Return New ReturnMessage(New NotImplementedException(request.MethodName), request)
            End If
            Try
                Return New ReturnMessage(method.Invoke(target, request.Args), Nothing, 0, request.LogicalCallContext, request)
            Catch ex As TargetInvocationException
                Return New ReturnMessage(ex.InnerException, request)
            End Try
        End Function
    End Class

    ''' <summary>
    ''' The engine itself: what WinForms calls through IWebBrowser and INavigation.
    ''' </summary>
    Public Class Engine

        Private ReadOnly history As New List(Of String)
        Private index As Integer = -1
        Private current As IDocument
        Private WithEvents loader As System.Windows.Forms.Timer

        ' The controls of the browsers made so far. At exit Mono finalizes those never disposed,
        ' and by then it can no longer call their Shutdown through the proxy, so they are left
        ' unfinalized: the process is ending anyway.
        Private Shared ReadOnly controls As New List(Of WeakReference)

        Shared Sub New()
            AddHandler AppDomain.CurrentDomain.ProcessExit,
                Sub(sender, e)
                    For Each control In controls
                        If control.IsAlive Then GC.SuppressFinalize(control.Target)
                    Next
                End Sub
        End Sub

        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
            loader = New System.Windows.Forms.Timer With {.Interval = 1}
            controls.Add(New WeakReference(System.Windows.Forms.Control.FromHandle(handle)))
            Return True
        End Function

        Public Sub Shutdown()
            loader.Enabled = False
        End Sub

        ' WinForms calls these as the control gains focus, shows, hides and resizes; nothing renders.
        Public Sub FocusIn(focus As FocusOption)
        End Sub
        Public Sub FocusOut()
        End Sub
        Public Sub Activate()
        End Sub
        Public Sub Deactivate()
        End Sub
        Public Sub Resize(width As Integer, height As Integer)
        End Sub

        Public ReadOnly Property Initialized As Boolean
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property Document As IDocument
            Get
                Return current
            End Get
        End Property
        ' The proxy that forwards to this engine; it answers for INavigation too.
        Friend Self As INavigation

        Public ReadOnly Property Navigation As INavigation
            Get
                Return Self
            End Get
        End Property

        Public Event LoadStarted As LoadStartedEventHandler
        Public Event LoadCommited As LoadCommitedEventHandler
        Public Event ProgressChanged As ProgressChangedEventHandler
        Public Event LoadFinished As LoadFinishedEventHandler

        ' History. A move only changes the index and asks for a load; a later move before that load
        ' replaces it, as a browser drops a navigation that another one overtakes.
        Public ReadOnly Property CanGoBack As Boolean
            Get
                Return index > 0
            End Get
        End Property

        Public Function Back() As Boolean
            If Not CanGoBack Then Return False
            index -= 1
            pending = "load"
            loader.Enabled = True
            Return True
        End Function

        Public Sub Go(url As String)
            If history.Count > index + 1 Then history.RemoveRange(index + 1, history.Count - index - 1)
            history.Add(Absolute(url))
            index = history.Count - 1
            pending = "load"
            loader.Enabled = True
        End Sub

        ''' <summary>
        ''' Loads the current document again without raising any event, as Internet Explorer's
        ''' refresh does (Mono's WinForms also calls it whenever the control is shown or hidden).
        ''' </summary>
        Public Sub Reload(opt As ReloadOption)
            If index >= 0 AndAlso pending Is Nothing Then
                pending = "refresh"
                loader.Enabled = True
            End If
        End Sub

        ''' <summary>
        ''' A local path becomes a file: address, with its backslashes turned into slashes.
        ''' </summary>
        Private Shared Function Absolute(url As String) As String
            If url.StartsWith("/") Then Return "file://" & url.Replace("\", "/")
            Return url
        End Function

        ' What the next tick does: "load" the current history entry (Navigating, Navigated),
        ' "finish" it (DocumentCompleted), or "refresh" it without any event.
        Private pending As String

        ''' <summary>
        ''' Loading and completing take a tick each, as a browser posts its completion apart from
        ''' the navigation.
        ''' </summary>
        Private Sub loader_Tick(sender As Object, e As EventArgs) Handles loader.Tick
            loader.Enabled = False
            Dim url As String = history(index)
            Select Case pending
                Case "load"
                    RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(url, ""))
                    current = Page.Create(url, Fetch(url))
                    pending = "finish"
                    loader.Enabled = True
                    RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(url))
                Case "finish"
                    pending = Nothing
                    RaiseEvent ProgressChanged(Me, New ProgressChangedEventArgs(1, 1))
                    RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(url))
                Case "refresh"
                    pending = Nothing
                    current = Page.Create(url, Fetch(url))
            End Select
        End Sub

        ''' <summary>
        ''' The document's text: a file's contents, an http reply (through the proxy), or nothing
        ''' for another scheme, a .swf player or a failed request.
        ''' </summary>
        Private Shared Function Fetch(url As String) As String
            Dim address As New Uri(url)
            Try
                If address.IsFile Then Return IO.File.ReadAllText(address.LocalPath)
                If address.Scheme = "http" AndAlso Not address.AbsolutePath.EndsWith(".swf") Then
                    Using client As New WebClient()
                        Return Text.Encoding.UTF8.GetString(client.DownloadData(address))
                    End Using
                End If
            Catch ex As System.Exception When TypeOf ex Is WebException OrElse TypeOf ex Is IO.IOException
                Console.Error.WriteLine("mono-webkit: " & url & ": " & ex.Message)
            End Try
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' A loaded document and its elements as property bags: a getter answers what was stored under
    ''' its name, a setter stores it, events are accepted and never raised, and any other member
    ''' throws NotImplementedException.
    ''' </summary>
    Friend Class Page
        Inherits RealProxy

        Private ReadOnly values As New Dictionary(Of String, Object)

        Private Sub New(type As Type)
            MyBase.New(type)
        End Sub

        Public Shared Function Create(url As String, text As String) As IDocument
            Dim root As New Page(GetType(IElement))
            root.values("OuterHTML") = text
            root.values("InnerHTML") = text
            Dim body As New Page(GetType(IElement))
            Dim bodyHtml As String = Regex.Match(text, "<body[^>]*>(.*)</body>", RegexOptions.Singleline Or RegexOptions.IgnoreCase).Groups(1).Value
            body.values("InnerHTML") = bodyHtml
            body.values("InnerText") = Regex.Replace(bodyHtml, "<[^>]*>", "")
            body.values("Style") = ""
            body.values("TagName") = "BODY"
            Dim document As New Page(GetType(IDocument))
            document.values("Url") = url
            document.values("Title") = Regex.Match(text, "<title>(.*?)</title>", RegexOptions.Singleline Or RegexOptions.IgnoreCase).Groups(1).Value
            document.values("DocumentElement") = root.GetTransparentProxy()
            document.values("Body") = body.GetTransparentProxy()
            Return document.GetTransparentProxy()
        End Function

        Public Overrides Function Invoke(message As IMessage) As IMessage
            Dim request As IMethodCallMessage = message
            Dim name As String = request.MethodName
            Dim result As Object = Nothing
            If name.StartsWith("set_") Then
                values(name.Substring(4)) = request.InArgs(0)
            ElseIf name.StartsWith("get_") AndAlso values.ContainsKey(name.Substring(4)) Then
                result = values(name.Substring(4))
            ElseIf name = "GetHashCode" Then
                result = values.GetHashCode()
            ElseIf Not (name.StartsWith("add_") OrElse name.StartsWith("remove_")) Then
                Return New ReturnMessage(New NotImplementedException(name), request)
            End If
            Return New ReturnMessage(result, Nothing, 0, request.LogicalCallContext, request)
        End Function
    End Class

End Namespace
