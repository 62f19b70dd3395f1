' Part of the web engine stand-in: the page's document, its elements and their collections, each
' a proxy for Mono's DOM interfaces over HtmlAgilityPack nodes. Only the members that Mono's
' HtmlDocument and HtmlElement call for the program are answered; any other gives Nothing.
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports HtmlAgilityPack

Namespace Mono.WebKit

    Friend Class Dom
        Inherits RealProxy

        Private ReadOnly ノード As HtmlNode
        Private ReadOnly 要素 As List(Of Object)
        Private ReadOnly URL As String

        Private Sub New(ByVal type As Type, ByVal node As HtmlNode, ByVal elements As List(Of Object), ByVal url As String)
            MyBase.New(type)
            ノード = node
            要素 = elements
            Me.URL = url
        End Sub

        Public Shared Function Create(Of T)(ByVal node As HtmlNode, ByVal url As String) As T
            Return CType(New Dom(GetType(T), node, Nothing, url).GetTransparentProxy(), T)
        End Function

        Private Function 集合(ByVal nodes As IEnumerable(Of HtmlNode)) As IElementCollection
            Dim elements = nodes.Select(Function(n) CObj(Create(Of IElement)(n, URL))).ToList()
            Return CType(New Dom(GetType(IElementCollection), Nothing, elements, URL).GetTransparentProxy(), IElementCollection)
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim [call] = CType(msg, IMethodCallMessage)
            Dim result As Object = Nothing
            Select Case [call].MethodName
                Case "get_Url"
                    result = URL
                Case "get_Body"
                    Dim body = ノード.SelectSingleNode("//body")
                    result = Create(Of IElement)(If(body, ノード), URL)
                Case "GetElementsByTagName"
                    result = 集合(ノード.Descendants(CStr([call].InArgs(0)).ToLower()))
                Case "GetElementById"
                    Dim found = ノード.OwnerDocument.GetElementbyId(CStr([call].InArgs(0)))
                    If found IsNot Nothing Then result = Create(Of IElement)(found, URL)
                Case "get_InnerText"
                    result = HtmlEntity.DeEntitize(ノード.InnerText)
                Case "get_InnerHTML"
                    result = ノード.InnerHtml
                Case "GetEnumerator"
                    result = 要素.GetEnumerator()
                Case "get_Count"
                    result = 要素.Count
                Case "get_Item"
                    result = 要素([call].InArgs(0))
                Case "GetHashCode"
                    result = If(ノード, CObj(要素)).GetHashCode()
                Case "Equals"
                    result = Object.ReferenceEquals(GetTransparentProxy(), [call].InArgs(0))
            End Select
            ' Members not matched above, value-typed ones included, answer Nothing or their type's
            ' default (False, 0) through Engine.戻り値, where a real engine would return the
            ' element's actual value.
            Return Engine.戻り値(result, [call])
        End Function

    End Class

End Namespace
