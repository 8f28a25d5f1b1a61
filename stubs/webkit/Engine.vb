' Browser-engine stand-in, not a renderer: Mono's WebBrowser finds no engine on these machines, so this
' one loads pages and answers the document calls that System.Windows.Forms makes, and draws nothing.
' With MONO_BROWSER_ENGINE=webkit, Mono.WebBrowser loads the assembly mono-webkit and creates
' Mono.WebKit.WebBrowser as its IWebBrowser. A VB class can't implement IWebBrowser (one of its events
' returns a value), so that class hands back, when constructed, the proxy of a Page, which answers each
' call by its name; a call it has no use for returns its type's default.
Namespace Mono.WebKit

    <Engine>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineAttribute
        Inherits Runtime.Remoting.Proxies.ProxyAttribute

        Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
            Return New Page(serverType, Nothing, Nothing).GetTransparentProxy()
        End Function
    End Class

    ''' <summary>
    ''' The browser itself (no Node), one node of its document, or a list of elements (Items).
    ''' Each element is its own Owner: HtmlElement.InvokeMember runs its script on the element's Owner.
    ''' </summary>
    Public Class Page
        Inherits Runtime.Remoting.Proxies.RealProxy
        Implements Runtime.Remoting.IRemotingTypeInfo

        Private ReadOnly Browser As Page
        Private ReadOnly Node As XmlNode
        Private ReadOnly Items As New ArrayList
        ' System.Windows.Forms adds one handler to each event it uses.
        Private ReadOnly Handlers As New Dictionary(Of String, [Delegate])
        Private Document As XmlDocument, Address As String

        Public Sub New(type As Type, browser As Page, node As XmlNode)
            MyBase.New(type)
            Me.Browser = If(browser, Me)
            Me.Node = node
        End Sub

        Public Property TypeName As String Implements Runtime.Remoting.IRemotingTypeInfo.TypeName

        Public Function CanCastTo(type As Type, o As Object) As Boolean Implements Runtime.Remoting.IRemotingTypeInfo.CanCastTo
            Return type.IsInterface
        End Function

        Public Overrides Function Invoke(msg As IMessage) As IMessage
            If TypeOf msg Is Runtime.Remoting.Activation.IConstructionCallMessage Then
                Return Runtime.Remoting.Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
            End If
            Dim c As IMethodCallMessage = msg
            Dim type = DirectCast(c.MethodBase, Reflection.MethodInfo).ReturnType
            Dim value = Answer(c.MethodName, c.Args)
            If value Is Nothing AndAlso type.IsValueType AndAlso type IsNot GetType(Void) Then value = Activator.CreateInstance(type)
            Return New ReturnMessage(value, Nothing, 0, c.LogicalCallContext, c)
        End Function

        Private Function Answer(name As String, args As Object()) As Object
            Select Case name
                Case "Load"
                    Return True
                Case "get_Navigation"
                    Return GetTransparentProxy()
                Case "get_Document"
                    Return If(Document Is Nothing, Nothing, Wrap(Document))
                Case "get_Url"
                    Return Browser.Address
                Case "get_Owner"
                    Return GetTransparentProxy()
                Case "Go"
                    If TypeOf args(0) Is String Then Go(args(0))
                Case "GetElementById"
                    For Each e As XmlElement In Node.SelectNodes(".//*")
                        If e.GetAttribute("id") = args(0) Then Return Wrap(e)
                    Next
                Case "GetElementsByTagName"
                    Dim list As New Page(GetType(DOM.INode), Browser, Nothing)
                    For Each e As XmlElement In Node.SelectNodes(".//*")
                        If String.Equals(e.LocalName, args(0), StringComparison.OrdinalIgnoreCase) Then list.Items.Add(Wrap(e))
                    Next
                    Return list.GetTransparentProxy()
                Case "GetEnumerator"
                    Return Items.GetEnumerator()
                Case "GetAttribute"
                    Return DirectCast(Node, XmlElement).GetAttribute(args(0))
                Case "SetAttribute"
                    DirectCast(Node, XmlElement).SetAttribute(args(0), args(1))
                Case "InvokeScript"
                    If args(0) = "eval ('click()');" Then Click()
                Case Else
                    If name.StartsWith("add_") Then Handlers(name.Substring(4)) = args(0)
            End Select
            Return Nothing
        End Function

        Private Function Wrap(node As XmlNode) As Object
            Return New Page(GetType(DOM.INode), Browser, node).GetTransparentProxy()
        End Function

        Private Sub Raise(name As String, e As EventArgs)
            Dim handler As [Delegate] = Nothing
            If Handlers.TryGetValue(name, handler) Then handler.DynamicInvoke(GetTransparentProxy(), e)
        End Sub

        ''' <summary>Loads the page as XHTML; one that fails still completes, empty, as an error page would.</summary>
        Private Sub Go(url As String)
            Raise("LoadStarted", New LoadStartedEventArgs(url, Nothing))
            Address = url
            Document = New XmlDocument With {.XmlResolver = Nothing}
            Try
                Document.LoadXml(New Net.WebClient().DownloadString(url))
            Catch
                Document = New XmlDocument
            End Try
            Raise("LoadCommited", New LoadCommitedEventArgs(url))
            Raise("LoadFinished", New LoadFinishedEventArgs(url))
        End Sub

        ''' <summary>A submit input or a button sends its form by GET, with the name=value of its fields.</summary>
        Private Sub Click()
            Dim button As XmlElement = Node, form As XmlNode = Node
            If button.GetAttribute("type") <> "submit" AndAlso button.LocalName <> "button" Then Return
            Do Until form Is Nothing OrElse form.LocalName = "form"
                form = form.ParentNode
            Loop
            If form Is Nothing Then Return
            Dim query = From field As XmlElement In form.SelectNodes(".//*[@name]")
                        Select field.GetAttribute("name") & "=" & Uri.EscapeDataString(field.GetAttribute("value"))
            Browser.Go(New Uri(New Uri(Browser.Address), form.Attributes("action").Value & "?" & String.Join("&", query)).ToString())
        End Sub
    End Class
End Namespace
