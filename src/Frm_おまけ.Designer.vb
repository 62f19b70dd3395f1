<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_おまけ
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
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Btn_虹ネーム = New System.Windows.Forms.Button()
        Me.Lbl_虹ネーム01 = New System.Windows.Forms.Label()
        Me.Lbl_虹ネーム02 = New System.Windows.Forms.Label()
        Me.Btn_OK = New System.Windows.Forms.Button()
        Me.Btn_デバッグ = New System.Windows.Forms.Button()
        Me.Btn_デバッグ2 = New System.Windows.Forms.Button()
        Me.Txt_デバッグ = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Btn_虹ネーム
        '
        Me.Btn_虹ネーム.Enabled = False
        Me.Btn_虹ネーム.Location = New System.Drawing.Point(12, 12)
        Me.Btn_虹ネーム.Name = "Btn_虹ネーム"
        Me.Btn_虹ネーム.Size = New System.Drawing.Size(113, 38)
        Me.Btn_虹ネーム.TabIndex = 0
        Me.Btn_虹ネーム.Text = "虹ネーム"
        Me.Btn_虹ネーム.UseVisualStyleBackColor = True
        '
        'Lbl_虹ネーム01
        '
        Me.Lbl_虹ネーム01.AutoSize = True
        Me.Lbl_虹ネーム01.Location = New System.Drawing.Point(133, 17)
        Me.Lbl_虹ネーム01.Name = "Lbl_虹ネーム01"
        Me.Lbl_虹ネーム01.Size = New System.Drawing.Size(257, 12)
        Me.Lbl_虹ネーム01.TabIndex = 1
        Me.Lbl_虹ネーム01.Text = "あなたが虹ネームであることを猛烈にアピールできます。"
        '
        'Lbl_虹ネーム02
        '
        Me.Lbl_虹ネーム02.AutoSize = True
        Me.Lbl_虹ネーム02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_虹ネーム02.Location = New System.Drawing.Point(133, 34)
        Me.Lbl_虹ネーム02.Name = "Lbl_虹ネーム02"
        Me.Lbl_虹ネーム02.Size = New System.Drawing.Size(235, 12)
        Me.Lbl_虹ネーム02.TabIndex = 2
        Me.Lbl_虹ネーム02.Text = "解禁条件: GF か DM のどちらかで虹ネーム達成"
        '
        'Btn_OK
        '
        Me.Btn_OK.Location = New System.Drawing.Point(297, 65)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(94, 27)
        Me.Btn_OK.TabIndex = 4
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Btn_デバッグ
        '
        Me.Btn_デバッグ.Location = New System.Drawing.Point(12, 56)
        Me.Btn_デバッグ.Name = "Btn_デバッグ"
        Me.Btn_デバッグ.Size = New System.Drawing.Size(94, 24)
        Me.Btn_デバッグ.TabIndex = 5
        Me.Btn_デバッグ.Text = "デバッグ用ボタン"
        Me.Btn_デバッグ.UseVisualStyleBackColor = True
        Me.Btn_デバッグ.Visible = False
        '
        'Btn_デバッグ2
        '
        Me.Btn_デバッグ2.Location = New System.Drawing.Point(12, 79)
        Me.Btn_デバッグ2.Name = "Btn_デバッグ2"
        Me.Btn_デバッグ2.Size = New System.Drawing.Size(94, 21)
        Me.Btn_デバッグ2.TabIndex = 7
        Me.Btn_デバッグ2.Text = "デバッグ用ボタン2"
        Me.Btn_デバッグ2.UseVisualStyleBackColor = True
        Me.Btn_デバッグ2.Visible = False
        '
        'Txt_デバッグ
        '
        Me.Txt_デバッグ.Location = New System.Drawing.Point(107, 68)
        Me.Txt_デバッグ.Name = "Txt_デバッグ"
        Me.Txt_デバッグ.Size = New System.Drawing.Size(186, 19)
        Me.Txt_デバッグ.TabIndex = 8
        Me.Txt_デバッグ.Visible = False
        '
        'Frm_おまけ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 104)
        Me.Controls.Add(Me.Txt_デバッグ)
        Me.Controls.Add(Me.Btn_デバッグ2)
        Me.Controls.Add(Me.Btn_デバッグ)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.Lbl_虹ネーム02)
        Me.Controls.Add(Me.Lbl_虹ネーム01)
        Me.Controls.Add(Me.Btn_虹ネーム)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_おまけ"
        Me.ShowIcon = False
        Me.Text = "おまけ機能"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_虹ネーム As System.Windows.Forms.Button
    Friend WithEvents Lbl_虹ネーム01 As System.Windows.Forms.Label
    Friend WithEvents Lbl_虹ネーム02 As System.Windows.Forms.Label
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
    Friend WithEvents Btn_デバッグ As System.Windows.Forms.Button
    Friend WithEvents Btn_デバッグ2 As System.Windows.Forms.Button
    Friend WithEvents Txt_デバッグ As System.Windows.Forms.TextBox
End Class
