''' <summary>
''' Lets the user view and change the program's settings, held in the shared ini-prefixed values. On
''' load it copies those values into check boxes, text boxes and radio buttons. On OK it checks the
''' interval and the DDR codes, writes every control back into the same values, and then calls
''' iniファイルにセーブ to persist them. Load rereads the values each time the form opens, so edits that
''' were cancelled are not carried over. While the user edits, key filtering, an interval default
''' and the radio handlers keep the input within the form's rules.
''' </summary>
Public Class Frm_設定

    '設定画面ロード時の設定復元
    Private Sub Frm_設定_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Windows設定からの復元
        Chk_起動時に開く.Checked = iniStartUp
        Chk_最小化で起動.Checked = iniMinimize
        Chk_閉じるで最小化.Checked = iniCloseToMinimize
        Chk_イベントログ表示.Checked = iniEventLogView

        '監視設定からの復元
        Txt_巡回インターバル.Text = iniInterval
        Chk_自動監視スタート.Checked = iniAutoStart
        Chk_メンテスルー.Checked = iniMainteThrough
        Chk_ポップアップ自動消去.Checked = iniAutoClose

        'DDR設定からの復元
        Radio_DDRerList.Checked = Not iniDDRerGATE
        ' A stored code of 0 marks an empty slot, so the box keeps its designer text instead of
        ' showing 0. On OK, Val turns an empty box back into 0.
        If Not iniDDRer(0) = 0 Then
            Txt_DDRer01.Text = iniDDRer(0)
        End If
        If Not iniDDRer(1) = 0 Then
            Txt_DDRer02.Text = iniDDRer(1)
        End If
        If Not iniDDRer(2) = 0 Then
            Txt_DDRer03.Text = iniDDRer(2)
        End If
        If Not iniDDRer(3) = 0 Then
            Txt_DDRer04.Text = iniDDRer(3)
        End If
        If Not iniDDRer(4) = 0 Then
            Txt_DDRer05.Text = iniDDRer(4)
        End If
        If Not iniDDRer(5) = 0 Then
            Txt_DDRer06.Text = iniDDRer(5)
        End If
        If Not iniDDRer(6) = 0 Then
            Txt_DDRer07.Text = iniDDRer(6)
        End If
        If Not iniDDRer(7) = 0 Then
            Txt_DDRer08.Text = iniDDRer(7)
        End If
        If Not iniDDRer(8) = 0 Then
            Txt_DDRer09.Text = iniDDRer(8)
        End If
        If Not iniDDRer(9) = 0 Then
            Txt_DDRer10.Text = iniDDRer(9)
        End If
        Chk_DDRポップアップ.Checked = iniDdrPopUp
        Chk_DDR音.Checked = iniDdrSound

        'GD設定からの復元
        Chk_GDポップアップ.Checked = iniGdPopUp
        Chk_GD音.Checked = iniGdSound

        'IIDX設定からの復元
        Chk_IIDXポップアップ.Checked = iniIIDXPopUP
        Chk_IIDX音.Checked = iniIIDXSound

        'LR2設定からの復元
        If Not iniLR2er(0) = 0 Then
            Txt_LR2er01.Text = iniLR2er(0)
        End If
        If Not iniLR2er(1) = 0 Then
            Txt_LR2er02.Text = iniLR2er(1)
        End If
        If Not iniLR2er(2) = 0 Then
            Txt_LR2er03.Text = iniLR2er(2)
        End If
        If Not iniLR2er(3) = 0 Then
            Txt_LR2er04.Text = iniLR2er(3)
        End If
        If Not iniLR2er(4) = 0 Then
            Txt_LR2er05.Text = iniLR2er(4)
        End If
        If Not iniLR2er(5) = 0 Then
            Txt_LR2er06.Text = iniLR2er(5)
        End If
        If Not iniLR2er(6) = 0 Then
            Txt_LR2er07.Text = iniLR2er(6)
        End If
        If Not iniLR2er(7) = 0 Then
            Txt_LR2er08.Text = iniLR2er(7)
        End If
        If Not iniLR2er(8) = 0 Then
            Txt_LR2er09.Text = iniLR2er(8)
        End If
        If Not iniLR2er(9) = 0 Then
            Txt_LR2er10.Text = iniLR2er(9)
        End If
        Chk_LR2ポップアップ.Checked = iniLR2PopUp
        Chk_LR2音.Checked = iniLR2Sound

    End Sub

    '設定の反映
    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

        ' The text is converted to a number for the comparison. The key filter allows only digits,
        ' and TextChanged never leaves the box empty. For example, "45" is rejected here, while
        ' "60" passes.
        If Txt_巡回インターバル.Text < 60 Then
            MsgBox("何ちゃっかり巡回インターバル60秒未満にしてるのよ。")
            MsgBox("ちゃんと説明読んで。" & vbLf & "入力し直すのよ？いい？")
            ' Leaving here changes no ini value and keeps the form open, so the user can correct
            ' the entry.
            Exit Sub
        End If

        ' Collects one line for each faulty DDR code, so that all faults are reported in a single
        ' message.
        Dim DDRerSTR As String = ""
        ' A non-empty code is rejected when its value is below 10000000, which means it needs
        ' eight significant digits. "1234567" fails, "12345678" passes, and "01234567" fails
        ' because Val drops the leading zero. An empty box is allowed. The check runs even when
        ' GATE mode has disabled the boxes.
        If Not Txt_DDRer01.Text = "" And Val(Txt_DDRer01.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "1人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer02.Text = "" And Val(Txt_DDRer02.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "2人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer03.Text = "" And Val(Txt_DDRer03.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "3人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer04.Text = "" And Val(Txt_DDRer04.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "4人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer05.Text = "" And Val(Txt_DDRer05.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "5人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer06.Text = "" And Val(Txt_DDRer06.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "6人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer07.Text = "" And Val(Txt_DDRer07.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "7人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer08.Text = "" And Val(Txt_DDRer08.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "8人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer09.Text = "" And Val(Txt_DDRer09.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "9人目のDDR-CODEが正しくありません。"
        End If
        If Not Txt_DDRer10.Text = "" And Val(Txt_DDRer10.Text) < 10000000 Then
            DDRerSTR = DDRerSTR & vbLf & "10人目のDDR-CODEが正しくありません。"
        End If
        ' Any fault stops the click before the first assignment below, so a failed check leaves
        ' every setting as it was.
        If Not DDRerSTR = "" Then
            MsgBox("入力に誤りがあります。" & DDRerSTR)
            Exit Sub
        End If

        'Windows設定の反映
        iniStartUp = Chk_起動時に開く.Checked()
        iniMinimize = Chk_最小化で起動.Checked()
        iniEventLogView = Chk_イベントログ表示.Checked()
        iniCloseToMinimize = Chk_閉じるで最小化.Checked()

        '監視設定の反映
        iniInterval = Txt_巡回インターバル.Text()
        iniAutoStart = Chk_自動監視スタート.Checked
        iniMainteThrough = Chk_メンテスルー.Checked
        iniAutoClose = Chk_ポップアップ自動消去.Checked

        'DDR設定の反映
        iniDDRerGATE = Radio_DDRerGATE.Checked
        ' Val of an empty box gives 0, the empty-slot marker that Load skips.
        iniDDRer(0) = Val(Txt_DDRer01.Text())
        iniDDRer(1) = Val(Txt_DDRer02.Text())
        iniDDRer(2) = Val(Txt_DDRer03.Text())
        iniDDRer(3) = Val(Txt_DDRer04.Text())
        iniDDRer(4) = Val(Txt_DDRer05.Text())
        iniDDRer(5) = Val(Txt_DDRer06.Text())
        iniDDRer(6) = Val(Txt_DDRer07.Text())
        iniDDRer(7) = Val(Txt_DDRer08.Text())
        iniDDRer(8) = Val(Txt_DDRer09.Text())
        iniDDRer(9) = Val(Txt_DDRer10.Text())
        iniDdrPopUp = Chk_DDRポップアップ.Checked
        iniDdrSound = Chk_DDR音.Checked

        'GD設定の反映
        iniGdPopUp = Chk_GDポップアップ.Checked
        iniGdSound = Chk_GD音.Checked

        'IIDX設定の反映
        iniIIDXPopUP = Chk_IIDXポップアップ.Checked
        iniIIDXSound = Chk_IIDX音.Checked

        'LR2設定の反映
        iniLR2er(0) = Val(Txt_LR2er01.Text())
        iniLR2er(1) = Val(Txt_LR2er02.Text())
        iniLR2er(2) = Val(Txt_LR2er03.Text())
        iniLR2er(3) = Val(Txt_LR2er04.Text())
        iniLR2er(4) = Val(Txt_LR2er05.Text())
        iniLR2er(5) = Val(Txt_LR2er06.Text())
        iniLR2er(6) = Val(Txt_LR2er07.Text())
        iniLR2er(7) = Val(Txt_LR2er08.Text())
        iniLR2er(8) = Val(Txt_LR2er09.Text())
        iniLR2er(9) = Val(Txt_LR2er10.Text())
        iniLR2PopUp = Chk_LR2ポップアップ.Checked
        iniLR2Sound = Chk_LR2音.Checked

        'ファイルにセーブ
        iniファイルにセーブ()

        '画面消去
        Me.Close()
    End Sub

    '設定キャンセル
    Private Sub Btn_キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_キャンセル.Click
        ' Closes without writing any ini value. The next time the form opens, Load shows the
        ' stored settings again.
        Me.Close()
    End Sub

    '数値のみ入力許可
    Private Sub 入力制限(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_DDRer09.KeyPress, Txt_DDRer08.KeyPress, Txt_DDRer07.KeyPress, Txt_DDRer06.KeyPress, Txt_DDRer10.KeyPress, Txt_DDRer05.KeyPress, Txt_DDRer04.KeyPress, Txt_DDRer03.KeyPress, Txt_DDRer02.KeyPress, Txt_DDRer01.KeyPress, Txt_巡回インターバル.KeyPress
        ' Any character outside '0' to '9', except Backspace, is marked handled so it never
        ' reaches the box. This filter is attached to the ten DDR boxes and the interval box.
        If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    'ブラウザでgitadora exchainの対戦相手一覧を開く
    Private Sub Link_GDrival_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_GDrival.LinkClicked
        ' Marking the link visited only changes the label's colour. Process.Start hands the fixed
        ' web address to the shell, which opens it in the default browser.
        Link_GDrival.LinkVisited = True
        System.Diagnostics.Process.Start("https://p.eagate.573.jp/game/gfdm/gitadora_exchain/p/eam/playdata/rival.html")
    End Sub

    Private Sub Txt_巡回インターバル_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_巡回インターバル.TextChanged
        ' Emptying the box puts in 60 at once, the smallest interval OK accepts. The assignment
        ' raises TextChanged again, but the text is no longer empty, so the handler does not loop.
        If Txt_巡回インターバル.Text = "" Then
            Txt_巡回インターバル.Text = 60
        End If
    End Sub

    'DDRerリスト以下使用時
    Private Sub Radio_DDRerList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_DDRerList.CheckedChanged
        ' Turns the ten DDR code boxes back on so codes can be typed in list mode.
        Txt_DDRer01.Enabled = True
        Txt_DDRer02.Enabled = True
        Txt_DDRer03.Enabled = True
        Txt_DDRer04.Enabled = True
        Txt_DDRer05.Enabled = True
        Txt_DDRer06.Enabled = True
        Txt_DDRer07.Enabled = True
        Txt_DDRer08.Enabled = True
        Txt_DDRer09.Enabled = True
        Txt_DDRer10.Enabled = True
    End Sub

    'DDRer GATE使用時
    Private Sub Radio_DDRerGATE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio_DDRerGATE.CheckedChanged
        ' Disabling the boxes keeps their contents. OK still checks and saves them in GATE mode.
        Txt_DDRer01.Enabled = False
        Txt_DDRer02.Enabled = False
        Txt_DDRer03.Enabled = False
        Txt_DDRer04.Enabled = False
        Txt_DDRer05.Enabled = False
        Txt_DDRer06.Enabled = False
        Txt_DDRer07.Enabled = False
        Txt_DDRer08.Enabled = False
        Txt_DDRer09.Enabled = False
        Txt_DDRer10.Enabled = False
    End Sub

    'ブラウザでIIDX 26のフォロー相手一覧を開く
    Private Sub Link_IIDXFollow_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_IIDXFollow.LinkClicked
        ' Works the same way as the rival link above, opening a fixed page in the default browser.
        Link_IIDXFollow.LinkVisited = True
        System.Diagnostics.Process.Start("https://p.eagate.573.jp/game/2dx/26/rival/rival_follow.html")
    End Sub
End Class
