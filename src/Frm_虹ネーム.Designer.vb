<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_虹ネーム
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbl_名前 = New System.Windows.Forms.Label()
        Me.Lbl_GFスキル = New System.Windows.Forms.Label()
        Me.Lbl_DMスキル = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Lbl_名前
        '
        Me.Lbl_名前.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_名前.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_名前.Name = "Lbl_名前"
        Me.Lbl_名前.Size = New System.Drawing.Size(360, 44)
        Me.Lbl_名前.TabIndex = 0
        '
        'Lbl_GFスキル
        '
        Me.Lbl_GFスキル.AutoSize = True
        Me.Lbl_GFスキル.Location = New System.Drawing.Point(14, 62)
        Me.Lbl_GFスキル.Name = "Lbl_GFスキル"
        Me.Lbl_GFスキル.TabIndex = 1
        '
        'Lbl_DMスキル
        '
        Me.Lbl_DMスキル.AutoSize = True
        Me.Lbl_DMスキル.Location = New System.Drawing.Point(194, 62)
        Me.Lbl_DMスキル.Name = "Lbl_DMスキル"
        Me.Lbl_DMスキル.TabIndex = 2
        '
        'Frm_虹ネーム
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(384, 86)
        Me.Controls.Add(Me.Lbl_DMスキル)
        Me.Controls.Add(Me.Lbl_GFスキル)
        Me.Controls.Add(Me.Lbl_名前)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_虹ネーム"
        Me.ShowIcon = False
        Me.Text = "虹ネーム"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_名前 As System.Windows.Forms.Label
    Friend WithEvents Lbl_GFスキル As System.Windows.Forms.Label
    Friend WithEvents Lbl_DMスキル As System.Windows.Forms.Label
End Class
