<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_バージョン情報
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
        Me.Lbl_バージョン = New System.Windows.Forms.Label()
        Me.Btn_おまけ = New System.Windows.Forms.Button()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_名前
        '
        Me.Lbl_名前.AutoSize = True
        Me.Lbl_名前.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Lbl_名前.Location = New System.Drawing.Point(12, 12)
        Me.Lbl_名前.Name = "Lbl_名前"
        Me.Lbl_名前.TabIndex = 0
        '
        'Lbl_バージョン
        '
        Me.Lbl_バージョン.AutoSize = True
        Me.Lbl_バージョン.Location = New System.Drawing.Point(14, 42)
        Me.Lbl_バージョン.Name = "Lbl_バージョン"
        Me.Lbl_バージョン.TabIndex = 1
        '
        'Btn_おまけ
        '
        Me.Btn_おまけ.Location = New System.Drawing.Point(12, 68)
        Me.Btn_おまけ.Name = "Btn_おまけ"
        Me.Btn_おまけ.Size = New System.Drawing.Size(94, 27)
        Me.Btn_おまけ.TabIndex = 2
        Me.Btn_おまけ.Text = "おまけ機能"
        Me.Btn_おまけ.UseVisualStyleBackColor = True
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(178, 68)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(94, 27)
        Me.Btn_OK.TabIndex = 3
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Frm_バージョン情報
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 107)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Btn_おまけ)
        Me.Controls.Add(Me.Lbl_バージョン)
        Me.Controls.Add(Me.Lbl_名前)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_バージョン情報"
        Me.ShowIcon = False
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_名前 As System.Windows.Forms.Label
    Friend WithEvents Lbl_バージョン As System.Windows.Forms.Label
    Friend WithEvents Btn_おまけ As System.Windows.Forms.Button
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
