' Stand-in for the web engine under WinForms' WebBrowser (Internet Explorer on Windows). Mono's
' WebBrowser control creates Mono.WebKit.WebBrowser when MONO_BROWSER_ENGINE=webkit; each one made
' is the proxy below, which answers as Mono.WebBrowser.IWebBrowser and INavigation. Each page is
' fetched from the stand-in sites that RIVALWATCHER_SITES names (path and query kept), parsed with
' HtmlAgilityPack, and reported under its original URL. It draws nothing. A page that cannot be
' fetched completes as an error page; <meta http-equiv="refresh"> reloads the page.
Imports System.Net
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports HtmlAgilityPack

Namespace Mono.WebKit

    <Engine()> _
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)> _
    Friend Class EngineAttribute
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return CType(New Engine(serverType).GetTransparentProxy(), MarshalByRefObject)
        End Function
    End Class

    Friend Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private 表示中のURL As String
        Private ページ As IDocument
        Private ReadOnly イベント As New Dictionary(Of String, [Delegate])
        Private WithEvents 再読込タイマー As New System.Windows.Forms.Timer()

        Public Sub New(ByVal type As Type)
            MyBase.New(type)
        End Sub

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim [call] = CType(msg, IMethodCallMessage)
            If TypeOf msg Is System.Runtime.Remoting.Activation.IConstructionCallMessage Then
                ' Mono's construction message names no method, so the answer names the constructor.
                Dim constructor As New MethodCall(New Header() {New Header("__TypeName", GetType(WebBrowser).AssemblyQualifiedName),
                    New Header("__MethodName", ".ctor"), New Header("__MethodSignature", Type.EmptyTypes), New Header("__Args", New Object() {})})
                Return New ConstructionResponse(Nothing, constructor)
            End If
            Dim name = [call].MethodName
            Dim result As Object = Nothing
            If name.StartsWith("add_") Then
                Dim old As [Delegate] = Nothing
                イベント.TryGetValue(name.Substring(4), old)
                イベント(name.Substring(4)) = [Delegate].Combine(old, CType([call].InArgs(0), [Delegate]))
            ElseIf name = "Go" AndAlso TypeOf [call].InArgs(0) Is String Then
                Go(CStr([call].InArgs(0)))
            ElseIf name = "get_Navigation" Then
                result = GetTransparentProxy()
            ElseIf name = "get_Document" Then
                result = ページ
            ElseIf name = "Load" OrElse name = "get_Initialized" Then
                ' The control's finalizer would call Shutdown through this proxy, which Mono cannot do
                ' at exit; the engine holds nothing to shut down.
                If name = "Load" Then GC.SuppressFinalize(System.Windows.Forms.Control.FromHandle(CType([call].InArgs(0), IntPtr)))
                result = True
            End If
            Return 戻り値(result, [call])
        End Function

        ' Answers a call, with the return type's default where there is no result.
        Friend Shared Function 戻り値(ByVal result As Object, ByVal [call] As IMethodCallMessage) As IMessage
            Dim type = TryCast([call].MethodBase, System.Reflection.MethodInfo)?.ReturnType
            If result Is Nothing AndAlso type IsNot Nothing AndAlso type.IsValueType AndAlso type IsNot GetType(Void) Then
                result = Activator.CreateInstance(type)
            End If
            Return New ReturnMessage(result, Nothing, 0, [call].LogicalCallContext, [call])
        End Function

        Private Sub 通知(ByVal name As String, ByVal e As EventArgs)
            Dim handler As [Delegate] = Nothing
            If イベント.TryGetValue(name, handler) Then handler.DynamicInvoke(GetTransparentProxy(), e)
        End Sub

        Private Sub Go(ByVal url As String)
            再読込タイマー.Enabled = False
            表示中のURL = url
            通知("LoadStarted", New LoadStartedEventArgs(url, ""))
            Dim html As New HtmlDocument()
            html.LoadHtml(取得(url))
            ページ = Dom.Create(Of IDocument)(html.DocumentNode, url)
            通知("LoadCommited", New LoadCommitedEventArgs(url))
            通知("LoadFinished", New LoadFinishedEventArgs(url))

            Dim refresh = html.DocumentNode.SelectSingleNode("//meta[@http-equiv='refresh']")
            If refresh IsNot Nothing Then
                再読込タイマー.Interval = Math.Max(1, Val(refresh.GetAttributeValue("content", "1"))) * 1000
                再読込タイマー.Enabled = True
            End If
        End Sub

        Private Shared Function 取得(ByVal url As String) As String
            Try
                Dim client As New WebClient()
                client.Encoding = System.Text.Encoding.UTF8
                Return client.DownloadString(Environment.GetEnvironmentVariable("RIVALWATCHER_SITES").TrimEnd("/"c) & New Uri(url).PathAndQuery)
            Catch ex As System.Exception
                Return "<html><body>このページは表示できません " & WebUtility.HtmlEncode(ex.Message) & "</body></html>"
            End Try
        End Function

        Private Sub 再読込タイマー_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles 再読込タイマー.Tick
            Go(表示中のURL)
        End Sub

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType Is GetType(IWebBrowser) OrElse fromType Is GetType(INavigation) OrElse fromType.IsAssignableFrom(GetType(WebBrowser))
        End Function

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName
    End Class

End Namespace
