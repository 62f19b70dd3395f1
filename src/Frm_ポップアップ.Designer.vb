<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ポップアップ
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ポップアップ))
        Me.Lbl_タイトル = New System.Windows.Forms.Label()
        Me.Lbl_更新時刻 = New System.Windows.Forms.Label()
        Me.Lbl_1行目 = New System.Windows.Forms.Label()
        Me.Lbl_2行目 = New System.Windows.Forms.Label()
        Me.Lbl_3行目 = New System.Windows.Forms.Label()
        Me.Timer_AutoClose = New System.Windows.Forms.Timer(Me.components)
        Me.Lbl_背景02 = New System.Windows.Forms.Label()
        Me.Lbl_背景03 = New System.Windows.Forms.Label()
        Me.Lbl_背景01 = New System.Windows.Forms.Label()
        Me.Timer_Close = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Lbl_タイトル
        '
        Me.Lbl_タイトル.BackColor = System.Drawing.Color.Black
        Me.Lbl_タイトル.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_タイトル.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_タイトル.ForeColor = System.Drawing.Color.White
        Me.Lbl_タイトル.Location = New System.Drawing.Point(2, 12)
        Me.Lbl_タイトル.Name = "Lbl_タイトル"
        Me.Lbl_タイトル.Size = New System.Drawing.Size(93, 13)
        Me.Lbl_タイトル.TabIndex = 1
        Me.Lbl_タイトル.Text = "Rival Watcher"
        '
        'Lbl_更新時刻
        '
        Me.Lbl_更新時刻.BackColor = System.Drawing.Color.Black
        Me.Lbl_更新時刻.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_更新時刻.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_更新時刻.ForeColor = System.Drawing.Color.White
        Me.Lbl_更新時刻.Location = New System.Drawing.Point(88, 12)
        Me.Lbl_更新時刻.Name = "Lbl_更新時刻"
        Me.Lbl_更新時刻.Size = New System.Drawing.Size(90, 13)
        Me.Lbl_更新時刻.TabIndex = 3
        Me.Lbl_更新時刻.Text = "(12/34 56:78)"
        Me.Lbl_更新時刻.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_1行目
        '
        Me.Lbl_1行目.BackColor = System.Drawing.Color.Black
        Me.Lbl_1行目.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_1行目.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_1行目.ForeColor = System.Drawing.Color.White
        Me.Lbl_1行目.Location = New System.Drawing.Point(2, 33)
        Me.Lbl_1行目.Name = "Lbl_1行目"
        Me.Lbl_1行目.Size = New System.Drawing.Size(176, 15)
        Me.Lbl_1行目.TabIndex = 4
        Me.Lbl_1行目.Text = "1行目"
        '
        'Lbl_2行目
        '
        Me.Lbl_2行目.BackColor = System.Drawing.Color.Black
        Me.Lbl_2行目.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_2行目.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_2行目.ForeColor = System.Drawing.Color.White
        Me.Lbl_2行目.Location = New System.Drawing.Point(2, 49)
        Me.Lbl_2行目.Name = "Lbl_2行目"
        Me.Lbl_2行目.Size = New System.Drawing.Size(207, 15)
        Me.Lbl_2行目.TabIndex = 5
        Me.Lbl_2行目.Text = "2行目"
        '
        'Lbl_3行目
        '
        Me.Lbl_3行目.BackColor = System.Drawing.Color.Black
        Me.Lbl_3行目.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_3行目.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_3行目.ForeColor = System.Drawing.Color.White
        Me.Lbl_3行目.Location = New System.Drawing.Point(2, 65)
        Me.Lbl_3行目.Name = "Lbl_3行目"
        Me.Lbl_3行目.Size = New System.Drawing.Size(207, 15)
        Me.Lbl_3行目.TabIndex = 6
        Me.Lbl_3行目.Text = "3行目"
        '
        'Timer_AutoClose
        '
        Me.Timer_AutoClose.Interval = 4000
        '
        'Lbl_背景02
        '
        Me.Lbl_背景02.BackColor = System.Drawing.Color.Black
        Me.Lbl_背景02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_背景02.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_背景02.ForeColor = System.Drawing.Color.White
        Me.Lbl_背景02.Location = New System.Drawing.Point(0, 30)
        Me.Lbl_背景02.Name = "Lbl_背景02"
        Me.Lbl_背景02.Size = New System.Drawing.Size(176, 52)
        Me.Lbl_背景02.TabIndex = 7
        '
        'Lbl_背景03
        '
        Me.Lbl_背景03.BackColor = System.Drawing.Color.Black
        Me.Lbl_背景03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_背景03.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_背景03.ForeColor = System.Drawing.Color.White
        Me.Lbl_背景03.Location = New System.Drawing.Point(177, 39)
        Me.Lbl_背景03.Name = "Lbl_背景03"
        Me.Lbl_背景03.Size = New System.Drawing.Size(32, 43)
        Me.Lbl_背景03.TabIndex = 8
        '
        'Lbl_背景01
        '
        Me.Lbl_背景01.BackColor = System.Drawing.Color.Black
        Me.Lbl_背景01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_背景01.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl_背景01.ForeColor = System.Drawing.Color.White
        Me.Lbl_背景01.Location = New System.Drawing.Point(0, 10)
        Me.Lbl_背景01.Name = "Lbl_背景01"
        Me.Lbl_背景01.Size = New System.Drawing.Size(179, 18)
        Me.Lbl_背景01.TabIndex = 9
        '
        'Timer_Close
        '
        Me.Timer_Close.Interval = 20
        '
        'Frm_ポップアップ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(224, 86)
        Me.Controls.Add(Me.Lbl_更新時刻)
        Me.Controls.Add(Me.Lbl_3行目)
        Me.Controls.Add(Me.Lbl_2行目)
        Me.Controls.Add(Me.Lbl_1行目)
        Me.Controls.Add(Me.Lbl_タイトル)
        Me.Controls.Add(Me.Lbl_背景01)
        Me.Controls.Add(Me.Lbl_背景03)
        Me.Controls.Add(Me.Lbl_背景02)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ポップアップ"
        Me.Opacity = 0.9R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "RivalWatcher"
        Me.TransparencyKey = System.Drawing.Color.Lime
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lbl_タイトル As System.Windows.Forms.Label
    Friend WithEvents Lbl_更新時刻 As System.Windows.Forms.Label
    Friend WithEvents Lbl_1行目 As System.Windows.Forms.Label
    Friend WithEvents Lbl_2行目 As System.Windows.Forms.Label
    Friend WithEvents Lbl_3行目 As System.Windows.Forms.Label
    Friend WithEvents Timer_AutoClose As System.Windows.Forms.Timer
    Friend WithEvents Lbl_背景02 As System.Windows.Forms.Label
    Friend WithEvents Lbl_背景03 As System.Windows.Forms.Label
    Friend WithEvents Lbl_背景01 As System.Windows.Forms.Label
    Friend WithEvents Timer_Close As System.Windows.Forms.Timer
End Class
