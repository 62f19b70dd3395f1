<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebBrowser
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
        Me.GateBrowser = New System.Windows.Forms.WebBrowser()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'GateBrowser
        '
        Me.GateBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GateBrowser.Location = New System.Drawing.Point(0, 0)
        Me.GateBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.GateBrowser.Name = "GateBrowser"
        Me.GateBrowser.Size = New System.Drawing.Size(1044, 601)
        Me.GateBrowser.TabIndex = 0
        '
        'Timer
        '
        Me.Timer.Interval = 200
        '
        'WebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 601)
        Me.Controls.Add(Me.GateBrowser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "WebBrowser"
        Me.Text = "eAMUSEMENT GATE にログインしてください。"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GateBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer As System.Windows.Forms.Timer
End Class
