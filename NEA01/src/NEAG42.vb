''' <summary>
''' Runs a caller-supplied handler on a background thread while this modal dialog shows a progress
''' bar, and returns how the dialog closed. ShowProgress stores the handler and arguments in one
''' shared ProgressThreadStatus, starts a lowest-priority thread on ThreadProc, then blocks in
''' ShowDialog. ThreadProc waits until the window handle exists and Load has run before calling the
''' handler with that status object. ProgressStep, ProgressFinish and ProgressAbort marshal
''' themselves onto the UI thread, so they can be called from the worker. The cancel button sets
''' Canceled on the same status object for the handler to poll.
''' </summary>
Public Class NEAG42

    Private _status As ProgressThreadStatus
    ''' <summary>
    ''' Set only by the Load handler; ThreadProc polls it so the handler never starts before Load
    ''' has finished.
    ''' </summary>
    Private _loaded As Boolean

    Public Sub New()
        MyBase.New

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _status = New ProgressThreadStatus(Me)
        _loaded = False
    End Sub

    Private Sub ShoriShinchokuJokyo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _loaded = True
    End Sub

    Public Sub execute_cmd_Cancel(sender As Object, e As EventArgs) Handles cmd_Cancel.Click
        ' Disabling the button first makes a second click a no-op, so the flag and DialogResult
        ' are set once. Setting DialogResult closes the modal dialog, but the worker keeps running
        ' until its handler sees Canceled and returns.
        If Me.cmd_Cancel.Enabled Then
            Me.cmd_Cancel.Enabled = False
            _status.Canceled = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Delegate Sub InvokeProgressStepDelegate(ByVal stepPercent As Integer, ByVal message As String)

    ''' <summary>
    ''' プログレス バーを進捗させます。
    ''' </summary>
    ''' <param name="stepPercent">最小値(0%)に対する進捗率(最大値は100%)</param>
    ''' <param name="message">情報メッセージ(Nothingならば非表示)</param>
    Public Sub ProgressStep(ByVal stepPercent As Integer, Optional ByVal message As String = Nothing)
        If Me.InvokeRequired Then
            Try
                ' Invoke blocks the worker until the UI thread has re-entered this method, where
                ' InvokeRequired is False and the update is applied.
                Me.Invoke(New InvokeProgressStepDelegate(AddressOf ProgressStep), stepPercent, message)
            Catch ex As ObjectDisposedException
                'Exception(Update中にFormが閉じられた)
            Catch ex As InvalidOperationException
                ' A dialog closed before the call has no handle left; that call is dropped too.
            End Try
            Return
        End If

        ' Because "/" divides as floating point, CInt rounds the result. With Minimum 0, Maximum
        ' 200 and 30 percent, this gives 200*30/100 = 60. With Minimum 10, Maximum 110 and 150
        ' percent, it gives 100*150/100+10 = 160, which is then clamped to 110.
        Dim stepValue As Integer = CInt((Me.prg_Shinchoku.Maximum - Me.prg_Shinchoku.Minimum) * stepPercent / 100) + Me.prg_Shinchoku.Minimum
        ' The Value setter rejects values outside Minimum..Maximum, so negative percentages and
        ' those over 100 are clamped instead.
        If stepValue < Me.prg_Shinchoku.Minimum Then
            stepValue = Me.prg_Shinchoku.Minimum
        ElseIf stepValue > Me.prg_Shinchoku.Maximum Then
            stepValue = Me.prg_Shinchoku.Maximum
        End If
        Me.prg_Shinchoku.Value = stepValue
        ' A call that leaves out the message hides the label, which clears any text from an
        ' earlier step.
        If message Is Nothing Then
            Me.lbl_Info.Visible = False
        Else
            Me.lbl_Info.Text = message
            Me.lbl_Info.Visible = True
        End If
    End Sub

    Private Delegate Sub InvokeFinishDelegate()

    ''' <summary>
    ''' プログレス バーを完了させます。
    ''' </summary>
    Public Sub ProgressFinish()
        If Me.InvokeRequired Then
            Me.Invoke(New InvokeFinishDelegate(AddressOf ProgressFinish))
            Return
        End If

        Me.prg_Shinchoku.Value = Me.prg_Shinchoku.Maximum
        ' Assigning DialogResult closes the modal dialog, so ShowDialog in ShowProgress returns
        ' OK.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Delegate Sub InvokeAbortDelegate()

    ''' <summary>
    ''' プログレス バーを中止終了させます。
    ''' </summary>
    Public Sub ProgressAbort()
        If Me.InvokeRequired Then
            Me.Invoke(New InvokeAbortDelegate(AddressOf ProgressAbort))
            Return
        End If

        Me.prg_Shinchoku.Value = Me.prg_Shinchoku.Maximum
        ' Same as ProgressFinish except that ShowDialog returns Abort.
        Me.DialogResult = DialogResult.Abort
    End Sub

    ''' <summary>
    ''' ロード済みであればTrueを返します。
    ''' </summary>
    Private ReadOnly Property Loaded As Boolean
        Get
            Return _loaded
        End Get
    End Property

    ''' <summary>
    ''' ダイアログが生成されてからコールバックするハンドラメソッドを実行する
    ''' </summary>
    ''' <param name="obj">スレッド状態を格納したProgressThreadStatusインスタンス</param>
    Private Sub ThreadProc(ByVal obj As Object)
        ' The worker can start before ShowDialog creates the window, and Invoke calls made by the
        ' handler need a handle, so the thread polls every 100 ms.
        While Not IsHandleCreated
            '表示されるまで待機する
            Threading.Thread.Sleep(100)
        End While
        While Not Loaded
            'ロードイベントが完了するまで待機する
            Threading.Thread.Sleep(100)
        End While

        'スレッドの状態がイベント処理メソッドに渡されます
        Dim threadHandler As ProgressThreadDelegate = CType(obj, ProgressThreadStatus).ThreadHandler
        'ダイアログが生成されてからコールバックする
        threadHandler(CType(obj, ProgressThreadStatus))
    End Sub

    ''' <summary>
    ''' 進捗ダイアログを開始し進捗処理を行うスレッドを起動します。
    ''' </summary>
    ''' <param name="owner">モーダル ダイアログのオーナー(Nothing可)</param>
    ''' <param name="threadHandler">ダイアログ表示後に実行するメソッド</param>
    ''' <param name="arguments">スレッド状態を格納したProgressThreadStatusに設定するオブジェクト</param>
    ''' <returns>通常はDialogResult.OK、中止ならDialogResult.Abort、キャンセルならDialogResult.Cancelを返します。</returns>
    Public Function ShowProgress(ByVal owner As IWin32Window, ByVal threadHandler As ProgressThreadDelegate, Optional ByVal arguments As Object = Nothing) As DialogResult
        _status.ThreadHandler = threadHandler
        _status.Arguments = arguments

        'スレッドを起動する
        Dim th As New Threading.Thread(AddressOf ThreadProc)
        th.Priority = Threading.ThreadPriority.Lowest
        ' The thread receives the shared status object, and ThreadProc casts it back.
        th.Start(_status)

        'ダイアログを表示する
        Dim dr As DialogResult
        If owner Is Nothing Then
            ' Blocks until the cancel button, ProgressFinish or ProgressAbort sets DialogResult,
            ' or until the window is closed.
            dr = Me.ShowDialog()
        Else
            dr = Me.ShowDialog(owner)
        End If

        'スレッドの処理が終了するまで待機する
        Do While Not th.Join(50)
            ' After the dialog closes, the worker may still be inside Invoke. Joining with a 50 ms
            ' timeout and pumping messages between tries lets those calls complete while waiting.
            ' The method therefore returns only after the handler has returned, and the result
            ' reflects how the dialog closed.
            Application.DoEvents()
        Loop
        Return dr
    End Function

    ''' <summary>
    ''' 進捗ダイアログを開始し進捗処理を行うスレッドを起動します。
    ''' </summary>
    ''' <param name="threadHandler">ダイアログ表示後に実行するメソッド</param>
    ''' <param name="arguments">スレッド状態を格納したProgressThreadStatusに設定するオブジェクト</param>
    ''' <returns>通常はDialogResult.OK、中止ならDialogResult.Abort、キャンセルならDialogResult.Cancelを返します。</returns>
    Public Function ShowProgress(ByVal threadHandler As ProgressThreadDelegate, Optional ByVal arguments As Object = Nothing) As DialogResult
        ' A Nothing owner selects the parameterless ShowDialog.
        Return ShowProgress(Nothing, threadHandler, arguments)
    End Function

End Class


''' <summary>
''' ProgressThreadDelegateの為の情報を共有するためのクラス
''' （ProgressThreadDelegate（スレッド）に渡されるオブジェクト）
''' </summary>
Public Class ProgressThreadStatus

    ''' <summary>
    ''' プログレス バー ダイアログのインスタンスを保持します。
    ''' </summary>
    Private _progressForm As Form

    ''' <summary>
    ''' ユーザーによってキャンセルされたか否かを保持します。
    ''' </summary>
    Private _canceled As Boolean

    ''' <summary>
    ''' プログレス バー ダイアログに渡されたオブジェクトを保持します。
    ''' </summary>
    Private _arguments As Object

    ''' <summary>
    ''' Run once by ThreadProc on the worker thread, with this status object as its argument.
    ''' </summary>
    Private _threadHandler As ProgressThreadDelegate

    ''' <summary>
    ''' プログレス バー ダイアログのインスタンスを取得します。
    ''' </summary>
    Public ReadOnly Property ProgressForm As Form
        Get
            Return _progressForm
        End Get
    End Property

    ''' <summary>
    ''' ユーザーによってキャンセルされたか否かを取得します。
    ''' </summary>
    Public Property Canceled As Boolean
        Get
            Return _canceled
        End Get
        Set(value As Boolean)
            ' Written by the cancel button on the UI thread and read by the worker; nothing in
            ' this class resets it to False.
            _canceled = value
        End Set
    End Property

    ''' <summary>
    ''' プログレス バー ダイアログに渡されたオブジェクトを取得します。
    ''' </summary>
    Public Property Arguments As Object
        Get
            Return _arguments
        End Get
        Set(value As Object)
            _arguments = value
        End Set
    End Property

    ''' <summary>
    ''' プログレス バー ダイアログ表示後に実行する処理ハンドラメソッドを取得します。
    ''' </summary>
    Public Property ThreadHandler As ProgressThreadDelegate
        Get
            Return _threadHandler
        End Get
        Set(value As ProgressThreadDelegate)
            _threadHandler = value
        End Set
    End Property

    ''' <summary>
    ''' 新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="__progressForm">プログレス バー ダイアログのインスタンス</param>
    Public Sub New(ByVal __progressForm As Form)
        MyBase.New()

        ' Gives the handler a reference to the dialog it is reporting progress to.
        _progressForm = __progressForm
        _canceled = False
    End Sub

End Class
