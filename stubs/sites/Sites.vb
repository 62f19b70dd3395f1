' Stand-in for the e-amusement GATE site (p.eagate.573.jp) with its sign-in, and for the LR2IR
' ranking site (www.dream-pro.info). It serves, on the address that RIVALWATCHER_SITES names
' (http://127.0.0.1:PORT/), the pages that RivalWatcher reads, made on each request from the data
' file named first on the command line (see sites.ini). It holds one state of its own: signed in or
' not, kept in the file named second, so that a sign-in outlasts a restart as it does on GATE.
' A sign-in form posted to /gate/p/login.html with the file's ID and PASSWORD signs in;
' /gate/p/logout.html signs out.
Imports System.IO
Imports System.Net
Imports System.Web

Module Sites

    Private データファイル As String
    Private データ As Dictionary(Of String, Dictionary(Of String, String))
    ''' <summary>
    ''' One flag serves the whole server, so a sign-in by any client, such as the tests' WebClient,
    ''' signs in every later request, whereas GATE keeps a sign-in per browser session.
    ''' </summary>
    Private ログイン中 As Boolean
    Private 状態ファイル As String

    Sub Main(ByVal args As String())
        データファイル = args(0)
        状態ファイル = args(1)
        ログイン中 = File.Exists(状態ファイル) AndAlso File.ReadAllText(状態ファイル) = "1"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(Environment.GetEnvironmentVariable("RIVALWATCHER_SITES"))
        listener.Start()
        Do
            Dim context = listener.GetContext()
            Dim html As String
            Try
                データ = 読み込み(データファイル)
                html = ページ(context.Request)
            Catch ex As Exception
                html = "<html><body>" & HttpUtility.HtmlEncode(ex.Message) & "</body></html>"
            End Try
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(html)
            context.Response.ContentType = "text/html; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ' [SECTION] and KEY=VALUE lines; ; starts a comment. Names are matched without case.
    Private Function 読み込み(ByVal path As String) As Dictionary(Of String, Dictionary(Of String, String))
        Dim result As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim section As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In File.ReadAllLines(path)
            line = line.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                section = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                result(line.Substring(1, line.Length - 2).Trim()) = section
            ElseIf line.Contains("=") AndAlso Not line.StartsWith(";") Then
                section(line.Substring(0, line.IndexOf("=")).Trim()) = line.Substring(line.IndexOf("=") + 1).Trim()
            End If
        Next
        Return result
    End Function

    Private Function 値(ByVal section As String, ByVal key As String) As String
        Dim keys As Dictionary(Of String, String) = Nothing
        Dim value As String = Nothing
        If データ.TryGetValue(section, keys) AndAlso keys.TryGetValue(key, value) Then Return value
        Return ""
    End Function

    Private Function 一覧(ByVal section As String, ByVal key As String) As String()
        Return 値(section, key).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).ToArray()
    End Function

    Private Function H(ByVal text As String) As String
        Return HttpUtility.HtmlEncode(text)
    End Function

    Private Function 枠(ByVal body As String, Optional ByVal head As String = "") As String
        Return "<html><head><meta charset=""utf-8"">" & head & "</head><body>" & body & "</body></html>"
    End Function

    ' A GATE page as a signed-in player sees it.
    Private Function GATE(ByVal body As String) As String
        Return 枠("<div id=""menu"">" & H(値("GATE", "ID")) & " <a href=""/gate/p/logout.html"">ログアウト</a></div>" & body)
    End Function

    Private Function ページ(ByVal request As HttpListenerRequest) As String
        Dim path = request.Url.AbsolutePath
        Dim q = request.QueryString

        If path.StartsWith("/~lavalse/LR2IR/") Then Return LR2(q("playerid"))

        If path = "/gate/p/login.html" AndAlso request.HttpMethod = "POST" Then
            Dim form = HttpUtility.ParseQueryString(New StreamReader(request.InputStream).ReadToEnd())
            記録(form("id") = 値("GATE", "ID") AndAlso form("password") = 値("GATE", "PASSWORD"))
        End If
        If path = "/gate/p/logout.html" Then
            記録(False)
            Return 枠("ログアウトしました")
        End If
        If path.StartsWith("/game/") AndAlso 値("GATE", "MAINTENANCE") = "1" Then Return 枠("メンテナンスのお知らせ")
        If Not ログイン中 Then
            Return 枠("eAMUSEMENTへログインします" &
                      "<form method=""post"" action=""/gate/p/login.html""><input name=""id""><input name=""password"" type=""password""><input type=""submit""></form>",
                      "<meta http-equiv=""refresh"" content=""2"">")
        End If

        Select Case path
            Case "/game/ddr/ddra/p/playdata/index.html"
                If 値("DDR", "CODE") = "" Then Return GATE("プレーデータがありません")
                Return GATE("<table><tr><th>DDR-CODE</th><th>ダンサーネーム</th></tr><tr><td>" & H(値("DDR", "CODE")) & "</td><td>" & H(値("GATE", "ID")) & "</td></tr></table>")
            Case "/game/ddr/ddra/p/rival/index.html"
                Dim rivals = 一覧("DDR", "RIVALS")
                Dim rows = "<tr><th></th><th>ダンサーネーム</th><th></th><th>DDR-CODE</th></tr>"
                For i = 0 To 9
                    Dim code = If(i < rivals.Length, rivals(i), "0")
                    rows &= "<tr><td>" & (i + 1) & "</td><td>" & H(値("DDR " & code, "NAME")) & "</td><td></td><td>" & H(code) & "</td></tr>"
                Next
                Return GATE("<table>" & rows & "</table>")
            Case "/game/ddr/ddra/p/rival/rival_musicdata_new.html"
                Dim rival = "DDR " & q("rival_id")
                If 値(rival, "NAME") = "" Then Return GATE("ライバルが見つかりません")
                Return GATE("<p>最近プレーした曲の一覧です</p><div id=""rival_name"">" & H(値(rival, "NAME")) & "さんのデータ</div>" &
                            "<table><tr><th>曲名</th><th>難易度</th><th>ランク</th><th>スコア</th></tr><tr><td>" & H(値(rival, "SONG")) & "</td><td>" & H(値(rival, "DIFFICULTY")) &
                            "</td><td><img src=""/game/ddr/ddra/p/images/rank_s_" & H(値(rival, "RANK")) & ".png""></td><td>" & H(値(rival, "SCORE")) & "</td></tr></table>")
            Case "/game/gfdm/gitadora_exchain/p/eam/playdata/profile.html"
                If 値("GITADORA", "NAME") = "" Then Return GATE("プレーデータがありません")
                Return GATE("<table><tr><td><div>カードナンバー</div><div>" & H(値("GITADORA", "NAME")) & "</div></td></tr>" &
                            "<tr><th></th><th>GF</th><th>DM</th></tr><tr><td>スキル</td><td>" & H(値("GITADORA", "GF")) & "</td><td>" & H(値("GITADORA", "DM")) & "</td></tr></table>")
            Case "/game/gfdm/gitadora_exchain/p/eam/setting/rival_edit.html"
                Dim rows = "<tr><th></th><th>プレーヤー名</th><th>スキル</th></tr>"
                For i = 1 To 5
                    Dim slot = 値("GITADORA", q("gtype") & i).Split(","c)
                    Dim skill = If(slot.Length > 1, slot(1).Trim(), "0.00")
                    rows &= "<tr><td>" & i & "</td><td>(" & i & ")" & H(slot(0).Trim()) & "[編]</td><td>" & H(skill) & "</td></tr>"
                Next
                Return GATE("<table>" & rows & "</table>")
            Case "/game/2dx/26/djdata/status.html"
                If 値("IIDX", "NAME") = "" Then Return GATE("プレーデータがありません")
                Return GATE(H(値("IIDX", "NAME")) & " さんのページ")
            Case "/game/2dx/26/rival/rival_follow.html"
                Dim follows = 一覧("IIDX", "FOLLOWS")
                Dim offset = CInt(Val(q("offset")))
                If offset >= follows.Length Then Return GATE("プレーヤーが存在しません")
                Dim rows = "<tr><th></th><th>DJ NAME</th><th>IIDX ID</th></tr>"
                For i = offset To Math.Min(offset + 20, follows.Length) - 1
                    rows &= "<tr><td>" & (i + 1) & "</td><td><a href=""/game/2dx/26/djdata/music/recent_rival.html?rival=" & H(follows(i)) & """>" &
                            H(値("IIDX " & follows(i), "NAME")) & "</a></td><td>" & H(follows(i)) & "</td></tr>"
                Next
                Return GATE("<table>" & rows & "</table>")
            Case "/game/2dx/26/djdata/music/recent_rival.html"
                Dim rival = "IIDX " & q("rival")
                If 値(rival, "SONG") = "" Then Return GATE("プレーデータがありません")
                Return GATE("<p>最近プレーした曲(ライバル)</p><table><tr><th></th><th>曲名</th></tr><tr><td>1.</td><td>" & H(値(rival, "SONG")) & "</td></tr></table>")
        End Select
        Return GATE("マイページ")
    End Function

    Private Sub 記録(ByVal signedIn As Boolean)
        ログイン中 = signedIn
        File.WriteAllText(状態ファイル, If(signedIn, "1", "0"))
    End Sub

    Private Function LR2(ByVal id As String) As String
        Dim player = "LR2 " & id
        If 値(player, "NAME") = "" Then Return 枠("プレイヤーが見つかりません")
        Return 枠("<h3>" & H(値(player, "NAME")) & "のプレイデータ</h3><table><tr><th></th><th>タイトル</th><th>クリア</th><th>プレイ回数</th></tr>" &
                 "<tr><td>1</td><td>" & H(値(player, "TITLE")) & "</td><td>" & H(値(player, "CLEAR")) & "</td><td>" & H(値(player, "COUNT")) & "</td></tr></table>")
    End Function

End Module
