' Stand-in for a browser engine of Mono's Windows Forms WebBrowser, which has none of its own here:
' with MONO_BROWSER_ENGINE=webkit Mono creates Mono.WebKit.WebBrowser from the assembly mono-webkit
' and uses it as a Mono.WebBrowser.IWebBrowser. It draws nothing. Navigation.Go downloads the page
' with WebClient (through http_proxy) and raises LoadFinished on the caller's thread; the document's
' body holds the page's text as InnerText.
' Visual Basic can't declare IWebBrowser's CreateNewWindow event (its delegate returns a value), so
' the engine is a proxy that answers the interfaces' calls by name, as the browser, its navigation,
' the document and the body at once. Each member this path doesn't use does nothing and returns
' Nothing, False or 0.
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace Mono.WebKit

    ''' <summary>What Mono creates by name; creating it gives the engine in its place.</summary>
    <Engine>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return CType(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private LoadFinished As [Delegate]
        Private Text As String = ""

        Public Sub New(ByVal serverType As Type)
            MyBase.New(serverType)
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.Namespace.StartsWith("Mono.WebBrowser")
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is IConstructionCallMessage Then
                Return EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(msg, IConstructionCallMessage), CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim CallMessage As IMethodCallMessage = CType(msg, IMethodCallMessage)
            Dim Result As Object = Nothing
            Select Case CallMessage.MethodName
                Case "Load"
                    Result = True
                Case "get_Navigation", "get_Document", "get_Body"
                    Result = GetTransparentProxy()
                Case "add_LoadFinished"
                    LoadFinished = [Delegate].Combine(LoadFinished, CType(CallMessage.Args(0), [Delegate]))
                Case "Go"
                    If TypeOf CallMessage.Args(0) Is String Then Go(CStr(CallMessage.Args(0)))
                Case "get_InnerText"
                    Result = Text
                Case Else
                    Dim Returns As Type = CType(CallMessage.MethodBase, MethodInfo).ReturnType
                    If Returns.IsValueType AndAlso Returns IsNot GetType(Void) Then Result = Activator.CreateInstance(Returns)
            End Select
            Return New ReturnMessage(Result, Nothing, 0, CallMessage.LogicalCallContext, CallMessage)
        End Function

        ''' <summary>Fetches the page on a worker thread; a page that can't be fetched is empty.</summary>
        Private Sub Go(ByVal URL As String)
            Dim Caller As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)
            Dim Fetch As New Thread(Sub()
                                        Dim Html As String = ""
                                        Try
                                            Html = New WebClient().DownloadString(URL)
                                        Catch ex As WebException
                                        End Try
                                        Caller.Post(Sub(State)
                                                        Text = TextOf(Html)
                                                        If LoadFinished IsNot Nothing Then LoadFinished.DynamicInvoke(GetTransparentProxy(), New Global.Mono.WebBrowser.LoadFinishedEventArgs(URL))
                                                    End Sub, Nothing)
                                    End Sub) With {.IsBackground = True}
            Fetch.Start()
        End Sub

        ''' <summary>
        ''' The page's text as a browser shows it: head, script and style left out, white space run
        ''' together, a line break where a block ends, the tags dropped and the entities decoded.
        ''' "&lt;p&gt;Fish &amp;amp; chips&lt;/p&gt;&lt;p&gt;Peas&lt;/p&gt;" reads "Fish &amp; chips" and "Peas" on two lines.
        ''' </summary>
        Public Shared Function TextOf(ByVal Html As String) As String
            Dim Result As String = Regex.Replace(Html, "<(head|script|style)\b.*?</\1\s*>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Result = Regex.Replace(Result, "\s+", " ")
            Result = Regex.Replace(Result, "<br\b[^>]*>|</(p|div|li|tr|h[1-6])\s*>", vbLf, RegexOptions.IgnoreCase)
            Result = Regex.Replace(Result, "<[^>]*>", "")
            Result = Regex.Replace(Result, " *\n *", vbLf)
            Return WebUtility.HtmlDecode(Result).Trim()
        End Function
    End Class
End Namespace
