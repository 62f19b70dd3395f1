''' <summary>
''' A small dialog form whose OK button closes it, whose 虹ネーム button opens a Frm_虹ネーム window, and
''' whose two debug buttons exercise code elsewhere in the program. The 虹ネーム button's Enabled state
''' is set only once, in the Load handler, from the result of 虹ネームチェック(). The first debug button
''' drives GateBrowser on the shared My.Forms.WebBrowser form and prints a table cell count to the
''' console. The second writes one fixed section, key and value through iniセーブ into latestFileName.
''' </summary>
Public Class Frm_おまけ

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' デバッグ用ボタン
    ''' </summary>
    Private Sub Btn_デバッグ_Click(sender As System.Object, e As System.EventArgs) Handles Btn_デバッグ.Click
        'URLへ飛ばす
        My.Forms.WebBrowser.GateBrowser.Navigate("https://p.eagate.573.jp/game/2dx/25/p/rival/rival_follow.html")
        ログイン状態判定(False, "")
        ' Prints the td count of the second row (index 1) of the first table in GateBrowser's
        ' current document, between pipe characters, e.g. |5| for a five-cell row.
        Console.WriteLine("|" & My.Forms.WebBrowser.GateBrowser.Document.GetElementsByTagName("table")(0).GetElementsByTagName("tr")(1).GetElementsByTagName("td").Count & "|")
    End Sub

    Private Sub Btn_虹ネーム_Click(sender As System.Object, e As System.EventArgs) Handles Btn_虹ネーム.Click
        ' Each click creates a new non-modal instance, so repeated clicks open several 虹ネーム
        ' windows at once.
        Dim Frm_NewForm As New Frm_虹ネーム
        Frm_NewForm.Show()
    End Sub

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    Private Sub Frm_おまけ_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If 虹ネームチェック() Then
            Btn_虹ネーム.Enabled = True
        Else
            Btn_虹ネーム.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' デバッグ2
    ''' </summary>
    Private Sub Btn_デバッグ2_Click(sender As System.Object, e As System.EventArgs) Handles Btn_デバッグ2.Click
        Dim SEKUSYON As String
        Dim KEYMEI As String
        Dim mojiretu As String

        ' These are fixed test values, while the target file name latestFileName is not declared
        ' in this class.
        SEKUSYON = "SEKUSYON"
        KEYMEI = "KEYMEI"
        mojiretu = "文字列つっつっつー"


        ' All twenty calls pass the identical section, key, value and file, so each one targets
        ' the same single entry.
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)
        iniセーブ(SEKUSYON, KEYMEI, mojiretu, latestFileName)

    End Sub

End Class
