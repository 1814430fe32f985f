' Stand-in for the mono-webkit browser engine that Mono's System.Windows.Forms.WebBrowser loads
' when MONO_BROWSER_ENGINE=webkit. It renders nothing: it keeps one page as text, so DocumentText,
' Document.Body.InnerText, Navigate to a file and Navigate("") work. Other members do nothing.
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services

Namespace Mono.WebKit
    ' Mono creates this class by name and casts it to IWebBrowser. VB cannot declare that
    ' interface's CreateNewWindow event (its delegate returns a value), so creating the class hands
    ' out a proxy that passes the interface's calls on to Engine.
    <EngineProxy>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    Friend Class EngineProxyAttribute
        Inherits ProxyAttribute
        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return Forwarder.Create(GetType(IWebBrowser), New Engine())
        End Function
    End Class

    ' An object of interface iface that passes each call on to target's public member of the same
    ' name and parameters; a member that target lacks does nothing and returns Nothing, 0 or False.
    Friend Class Forwarder
        Inherits RealProxy
        Private ReadOnly target As Object
        Private Sub New(iface As Type, target As Object)
            MyBase.New(iface)
            Me.target = target
        End Sub
        Public Shared Function Create(iface As Type, target As Object) As Object
            Return New Forwarder(iface, target).GetTransparentProxy()
        End Function
        Public Overrides Function Invoke(msg As IMessage) As IMessage
            ' Mono runs WebBrowser's constructor on the proxy.
            If TypeOf msg Is IConstructionCallMessage Then Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            Dim c As IMethodCallMessage = msg
            Dim m As MethodInfo = target.GetType().GetMethod(c.MethodName, c.MethodSignature)
            Dim r As Object = Nothing
            Try
                If m IsNot Nothing Then r = m.Invoke(target, c.Args)
            Catch ex As TargetInvocationException
                Return New ReturnMessage(ex.InnerException, c)
            End Try
            Dim rt As Type = CType(c.MethodBase, MethodInfo).ReturnType
            If r Is Nothing AndAlso rt.IsValueType AndAlso rt IsNot GetType(Void) Then r = Activator.CreateInstance(rt)
            Return New ReturnMessage(r, Nothing, 0, c.LogicalCallContext, c)
        End Function
    End Class

    ' The engine (IWebBrowser and its INavigation): one page, kept as text.
    Friend Class Engine
        Public Page As String = ""
        Public Url As String = "about:blank"
        Public ReadOnly Property Document As IDocument
        Public ReadOnly Property Navigation As INavigation
        Public ReadOnly Property Initialized As Boolean = True
        Public Event LoadStarted As LoadStartedEventHandler
        Public Event LoadCommited As LoadCommitedEventHandler
        Public Event LoadFinished As LoadFinishedEventHandler
        Public Sub New()
            Document = Forwarder.Create(GetType(IDocument), New Document(Me))
            Navigation = Forwarder.Create(GetType(INavigation), Me)
        End Sub
        Public Function Load(handle As IntPtr, width As Integer, height As Integer) As Boolean
            Return True
        End Function

        ' Loads a page: WinForms' WebBrowser hands out its Document only after LoadFinished.
        Public Sub Show(html As String, uri As String)
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(uri, ""))
            ' The page's own tags are kept, with HTML, HEAD, TITLE and BODY in capitals as the
            ' Windows engine that the program was written for returns them.
            Page = Regex.Replace(If(html, ""), "</?(html|head|title|body)\b", Function(m) m.Value.ToUpper(), RegexOptions.IgnoreCase)
            Url = uri
            RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(uri))
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(uri))
        End Sub
        Public Sub Render(html As String)
            Show(html, "about:blank")
        End Sub
        Public Sub Render(data As Byte())
            Show(Text.Encoding.UTF8.GetString(data), "about:blank")
        End Sub
        Public Sub Render(html As String, uri As String, contentType As String)
            Show(html, uri)
        End Sub

        ' "" and about:blank give an empty page; a file path or file: URL loads that file.
        Public Sub Go(url As String)
            Dim u As Uri = Nothing
            If url = "" OrElse url = "about:blank" Then
                Show("", "about:blank")
            ElseIf Uri.TryCreate(url, UriKind.Absolute, u) AndAlso u.IsFile Then
                Show(File.ReadAllText(u.LocalPath), u.AbsoluteUri)
            End If
        End Sub
        Public Sub Go(url As String, flags As LoadFlags)
            Go(url)
        End Sub
        Public Sub Reload()
            Show(Page, Url)
        End Sub
        Public Sub Reload([option] As ReloadOption)
            Reload()
        End Sub
    End Class

    Friend Class Document
        Private ReadOnly engine As Engine
        Public ReadOnly Property DocumentElement As IElement
        Public ReadOnly Property Body As IElement
        Public Sub New(engine As Engine)
            Me.engine = engine
            DocumentElement = Forwarder.Create(GetType(IElement), New Element(engine, False))
            Body = Forwarder.Create(GetType(IElement), New Element(engine, True))
        End Sub
        Public ReadOnly Property Title As String
            Get
                Return Net.WebUtility.HtmlDecode(Regex.Match(engine.Page, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Groups(1).Value.Trim)
            End Get
        End Property
        Public ReadOnly Property Url As String
            Get
                Return engine.Url
            End Get
        End Property
    End Class

    ' The page's root element (its OuterHTML is the whole page) or its body.
    Friend Class Element
        Private ReadOnly engine As Engine, isBody As Boolean
        Private Const Opts As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Public Sub New(engine As Engine, isBody As Boolean)
            Me.engine = engine
            Me.isBody = isBody
        End Sub
        Public ReadOnly Property TagName As String
            Get
                Return If(isBody, "BODY", "HTML")
            End Get
        End Property
        Public Property OuterHTML As String
            Get
                Return If(isBody, "<body>" & InnerHTML & "</body>", engine.Page)
            End Get
            Set(value As String)
                If isBody Then InnerHTML = value Else engine.Show(value, "about:blank")
            End Set
        End Property
        ' The body's HTML is what stands inside <body>, else the page without its head and title.
        Public Property InnerHTML As String
            Get
                If Not isBody Then Return Regex.Replace(engine.Page, "^.*?<html[^>]*>|</html>.*$", "", Opts)
                Dim m As Match = Regex.Match(engine.Page, "<body[^>]*>(.*?)(</body>|$)", Opts)
                Return If(m.Success, m.Groups(1).Value, Regex.Replace(engine.Page, "<head[^>]*>.*?</head>|<title[^>]*>.*?</title>", "", Opts))
            End Get
            Set(value As String)
                Dim g As Group = Regex.Match(engine.Page, "<body[^>]*>(.*?)(</body>|$)", Opts).Groups(1)
                If isBody AndAlso g.Success Then value = engine.Page.Substring(0, g.Index) & value & engine.Page.Substring(g.Index + g.Length)
                engine.Show(value, engine.Url)
            End Set
        End Property
        ' Text without tags, scripts and styles, entities decoded; <br> and </p> end a line.
        Public Property InnerText As String
            Get
                Dim s As String = Regex.Replace(InnerHTML, "<(script|style)[^>]*>.*?</\1>", "", Opts)
                s = Regex.Replace(s, "<br\s*/?>|</p>", vbCrLf, Opts)
                Return Net.WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", ""))
            End Get
            Set(value As String)
                InnerHTML = Net.WebUtility.HtmlEncode(value)
            End Set
        End Property
    End Class
End Namespace
