Imports System.Drawing.Drawing2D

Public Class Frm_虹ネーム

    '巡回で Latest.ini に保存した自分の名前とスキルを表示
    Private Sub Frm_虹ネーム_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The name is read from the GF section only; the two skills come from the GF and DM
        ' sections of the same file.
        Lbl_名前.Text = iniロード("GF", "MYNAME", latestFileName)
        Lbl_GFスキル.Text = "GF スキル: " & iniロード("GF", "MYSKILL", latestFileName)
        Lbl_DMスキル.Text = "DM スキル: " & iniロード("DM", "MYSKILL", latestFileName)
    End Sub

    '名前を虹色で描く
    Private Sub Lbl_名前_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Lbl_名前.Paint
        ' The gradient spans the whole label width, not the text, so a name filling half the label
        ' shows only red through lime.
        Dim brush As New LinearGradientBrush(Lbl_名前.ClientRectangle, Color.Red, Color.Violet, LinearGradientMode.Horizontal)
        Dim blend As New ColorBlend()
        blend.Colors = New Color() {Color.Red, Color.Orange, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.Violet}
        blend.Positions = New Single() {0, 1 / 6, 2 / 6, 3 / 6, 4 / 6, 5 / 6, 1}
        brush.InterpolationColors = blend
        ' Clearing first erases the text the label already drew in its own colour before raising
        ' Paint.
        e.Graphics.Clear(Lbl_名前.BackColor)
        e.Graphics.DrawString(Lbl_名前.Text, Lbl_名前.Font, brush, 0, 0)
        brush.Dispose()
    End Sub

End Class
