Imports System.Runtime.InteropServices
Public Class Frm_ポップアップ
    Public Const HWND_TOPMOST As Integer = -1
    ''' <summary>
    ''' SWP_SHOWWINDOW, SWP_NOMOVE and SWP_NOSIZE combine to &amp;H43, so SetWindowPos ignores the
    ''' zero position and size and changes only the Z order.
    ''' </summary>
    Public Const SWP_SHOWWINDOW As Long = &H40
    Public Const SWP_NOSIZE As Long = &H1
    Public Const SWP_NOMOVE As Long = &H2
    Public Const WS_EX_NOACTIVATE As Integer = &H8000000
    Public Const GWL_EXSTYLE As Long = (-20)

    ''' <summary>
    ''' 指定されたウィンドウのサイズ、位置及び Z オーダーを変更します。 
    ''' </summary>
    ''' <param name="hWnd">ウィンドウのハンドル</param>
    ''' <param name="hWndInsertAfter">ウィンドウを Z オーダーの先頭に移動する場合、アクティブ ウィンドウ上に配置する場合、ダイアログ ボックスに対して常に上にあるウィンドウの先頭に移動する場合や、他のすべてのウィンドウの先頭へ移動し最上位に固定する場合にはこのパラメータを配置する。</param>
    ''' <param name="X">ウィンドウの左側の位置（クライアント座標）</param>
    ''' <param name="Y">ウィンドウの上部の位置（クライアント座標）</param>
    ''' <param name="cx">ウィンドウの幅</param>
    ''' <param name="cy">ウィンドウの高さ</param>
    ''' <param name="uFlags">ウィンドウ サイズと位置のオプションを指定する</param>
    Private Declare Function SetWindowPos Lib "user32.dll" ( _
            ByVal hWnd As IntPtr, _
            ByVal hWndInsertAfter As IntPtr, _
            ByVal X As Integer, _
            ByVal Y As Integer, _
            ByVal cx As Integer, _
            ByVal cy As Integer, _
            ByVal uFlags As UInt32) As Boolean

    <DllImport("user32.dll", EntryPoint:="SetWindowLong")> _
    Private Shared Function SetWindowLong(ByVal hWnd As IntPtr, _
            <MarshalAs(UnmanagedType.I4)> ByVal nIndex As Integer, _
                ByVal dwNewLong As IntPtr) As Integer
    End Function
    Private Declare Function GetWindowLong Lib "user32.dll" _
            (ByVal hWnd As IntPtr, _
            <MarshalAs(UnmanagedType.I4)> ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' アクティブ化を制御するプロパティ
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'デフォルトのCreatePramsの取得
            Dim cp As CreateParams = MyBase.CreateParams
            ' Skipped in the designer. At run time this keeps the notice from taking focus when it
            ' is shown or clicked.
            If Not Me.DesignMode Then
                'ウィンドウスタイルにWS_EX_NOACTIVATEを加える
                cp.ExStyle = cp.ExStyle Or WS_EX_NOACTIVATE
            End If
            'CreateParamsを返す
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' ウィンドウが生成されたときに呼ばれるイベントハンドラ
    ''' </summary>
    Private Sub Frm_ポップアップ_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'フォームを最前面にする
        SetWindowPos(Me.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_SHOWWINDOW Or SWP_NOMOVE Or SWP_NOSIZE)
        '拡張スタイルにWS_EX_NOACTIVATEを加える
        SetWindowLong(Me.Handle, GWL_EXSTYLE, GetWindowLong(Me.Handle, GWL_EXSTYLE) Or WS_EX_NOACTIVATE)

        '作業領域のサイズを取得する。
        Dim workHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
        Dim workWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width


        'フォームの位置を初期値に設定する。
        Me.Top = Screen.PrimaryScreen.WorkingArea.Top + workHeight - Me.Height - 10
        ' Places the notice 10 px from the right and bottom of the primary working area. For a
        ' 1920x1040 area and a 224x86 form, Left is 1686 and Top is 944.
        Me.Left = Screen.PrimaryScreen.WorkingArea.Left + workWidth - Me.Width - 10

    End Sub

    ''' <summary>
    ''' メインウィンドウを表示する
    ''' </summary>
    Private Sub RivalWatcherを表示(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_背景01.Click, Lbl_背景02.Click, Lbl_背景03.Click, Lbl_タイトル.Click, Lbl_更新時刻.Click, Lbl_1行目.Click, Lbl_2行目.Click, Lbl_3行目.Click
        ' The main window is made visible before it is restored and activated.
        My.Forms.RivalWatcher.Visible = True
        My.Forms.RivalWatcher.WindowState = FormWindowState.Normal
        My.Forms.RivalWatcher.Activate()
        My.Forms.RivalWatcher.NotifyIcon.Visible = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' A click on the form outside the labels only closes the notice and leaves the main window as
    ''' it is.
    ''' </summary>
    Private Sub Frm_ポップアップ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 自動消滅タイマーが実行されたときのイベントハンドラ
    ''' </summary>
    Private Sub Timer_AutoClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_AutoClose.Tick
        ' Stops this timer so the 5-second wait set by ポップアップ表示 ends once and hands over to the fade timer.
        Timer_AutoClose.Enabled = False
        Timer_Close.Enabled = True
    End Sub

    ''' <summary>
    ''' Fades the notice out. Opacity starts at 1 (ポップアップ表示 sets it) and drops by 0.05 every
    ''' 20 ms, so the fade takes about 20 ticks, roughly 0.4 s.
    ''' </summary>
    Private Sub Timer_Close_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Close.Tick
        ' Only subtract while the result stays above zero. The step that would reach zero closes
        ' the form instead.
        If (Me.Opacity - 0.05 > 0) Then
            Me.Opacity = Me.Opacity - 0.05
        Else
            Timer_Close.Enabled = False
            Me.Close()
        End If
    End Sub


End Class
