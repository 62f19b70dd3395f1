''' <summary>
''' Fills the name and version labels from the application's product information on load, opens
''' Frm_おまけ from one button and closes on OK; closing by any route sets the main window's version
''' status panel border back to Raised.
''' </summary>
Public Class Frm_バージョン情報

    Private Sub Frm_バージョン情報_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Lbl_名前.Text = Application.ProductName
        Lbl_バージョン.Text = "Version " & Application.ProductVersion
    End Sub

    Private Sub Btn_おまけ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_おまけ.Click
        Frm_おまけ.Show()
    End Sub

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Me.Close()
    End Sub

    'ステータスバーのバージョン情報を元に戻す
    Private Sub Frm_バージョン情報_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RivalWatcher.Status_バージョン情報.BorderStyle = Border3DStyle.Raised
    End Sub

End Class
