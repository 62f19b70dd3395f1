' Closing only hides this form, and each timer tick calls ログイン状態判定(False, "") while the status
' label reads NG; otherwise the timer stops and the form hides.
Imports System.Windows.Forms

Class WebBrowser

    ' フォームが閉じられるときは終了処理にする
    Private Sub WebBrowser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' フォームの終了をキャンセル
        e.Cancel = True
        ' ブラウザを非表示
        Me.Hide()
    End Sub

    ' タイマー
    ' あらかじめログインしている人への対策
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' 判定がNGの時だけ判定実行
        If RivalWatcher.Status_GATEログイン.Text = "NG" Or RivalWatcher.Status_GATEログイン.Text = "NG(メンテ中)" Then
            ログイン状態判定(False, "")
            ' Leaving the timer enabled repeats the check on the next tick until the label
            ' changes.
            Exit Sub
        End If

        Timer.Enabled = False
        Me.Hide()
    End Sub

End Class
