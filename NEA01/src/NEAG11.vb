' Lets the user enter and edit a batch of rows (change date, service kind, service item, change
' kind, start date, end date, units) in a seven-column spreadsheet and store them in table
' N9005_CMSARVTBL. NEAG11_SetCreateDate must run before the form loads; the create date and kind
' it stores decide whether NEAG11_Load reads an existing batch for this insurer. Cell events turn
' seven-character date codes into era-date text and back, and KeyPress picks combo entries from
' typed prefixes. The run button checks every row with NEAG11_InputSpCheck_Proc, then deletes and
' re-inserts the batch in one transaction and returns to NEAG00.
Option Strict Off
Option Explicit On
Friend Class NEAG11
    Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------
    '   機能：地域密着型サービスコード異動連絡票　メイン処理
    '
    '   作成日：2015/02/04
    '
    '   変更履歴：
    '
    '---------------------------------------------------------------------------
    '異動年月の取得
    Private m_strTblCreateDate As String
    '保険者ID
    Private m_strHonkenId As String
    '異動区分格納用(新規の場合は"1"、過去情報は"0")
    Private m_strTranskbn As String
    '作成されたSQLの格納
    Private strSQL As String
    'RecordSet用
    Private m_retNEAG11info As ADODB.Recordset
    ''' <summary>
    ''' Change-kind entries read in NEAG11_Load; they are the items of cmbIdokbnType, and KeyPress
    ''' matches the typed key against the first character of each entry.
    ''' </summary>
    Private arrIdokbn As String()
    ''' <summary>
    ''' Service-kind entries read in NEAG11_Load; their first two characters are compared with
    ''' N9005_SVCESRCD when a batch is loaded and with the typed prefix in KeyPress.
    ''' </summary>
    Private arrSvcesr As String()
    ''' <summary>
    ''' Buffer of keys typed into the service-kind or change-kind column; NEAG11_Load empties it,
    ''' and LeaveCell empties it whenever column 1 or 3 is left, so each combo cell starts a fresh
    ''' prefix.
    ''' </summary>
    Private strCode As String
    ''' <summary>
    ''' Counts every KeyPress on the spreadsheet; only its parity is read, in the service-kind
    ''' column.
    ''' </summary>
    Private iCount As Integer

    ''' <summary>
    ''' Combo cell types shared by every row. NEAG11_Load replaces both with new instances that hold
    ''' the entry lists, and NEAG11_cmdAddLine assigns whichever instance the field holds at click
    ''' time.
    ''' </summary>
    Dim cmbSvcesrType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim cmbIdokbnType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private lActiveNum As Long

    '   機能：フォームのUnloadイベント
    '
    '   返値：なし
    '
    '   機能：終了処理
    '
    '   備考：
    Private Sub NEAG11_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any error while disposing is shown with its number and description rather than passed
        ' on.
        On Error GoTo Form_Unload_err

        Me.Dispose()
        '前呼出元の画面を表示
        NEAG00.Visible = True

        Exit Sub

Form_Unload_err:
        Dim msg As String
        msg = "NEA11(Form_Unload関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：行追加ボタン押下
    '
    '   返値：なし
    '
    '   機能：フォームにデータを追加する
    '
    '   備考：
    Private Sub NEAG11_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG11_cmdAddLine.Click

        On Error GoTo NEAG11_cmdAddLine_Click_err

        ' The sheet is capped at 9999 rows: at 9998 a click makes row 9999, at 9999 only the
        ' message appears. The new row is index RowCount - 1 after the increment and gets the same
        ' combo types as row 0.
        If NEAG11_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG11_vaSp.Sheets(0)
                .RowCount = .RowCount + 1
                .Cells(.RowCount - 1, 1).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 3).CellType = cmbIdokbnType
            End With
        Else
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If

        Exit Sub

NEAG11_cmdAddLine_Click_err:
        Dim msg As String
        msg = "NEA11(NEAG11_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：行削除ボタン押下
    '
    '   返値：なし
    '
    '   機能：フォーム上のデータを削除する
    '
    '   備考：
    Private Sub NEAG11_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG11_cmdDelLine.Click

        On Error GoTo NEAG11_cmdDelLine_Click_err

        With NEAG11_vaSp.Sheets(0)
            ' A delete is offered only while more than one row exists, so the sheet always keeps
            ' at least one row; the row removed is the active row, not every selected row.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With

        Exit Sub

NEAG11_cmdDelLine_Click_err:
        Dim msg As String
        msg = "NEA11(NEAG11_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：取得した異動年月の格納
    '
    '   返値：なし
    '
    '   機能：NEAG00から取得した異動年月の格納
    '
    '   備考：
    Public Sub NEAG11_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)

        ' Stores only; NEAG11_Load and NEAG11_cmdExec_Click read these later. An empty create date
        ' means no stored batch is loaded; kind "1" turns on the existing-data prompt and the
        ' wholesale delete when running.
        On Error GoTo NEAG11_SetCreateDate_err

        '異動年月の格納
        m_strTblCreateDate = strCreateDate
        '異動区分の格納
        m_strTranskbn = strTranskbn

        Exit Sub

NEAG11_SetCreateDate_err:

        'エラーメッセージを表示
        Dim msg As String
        msg = "NEA11(NEAG11_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    ''' <summary>
    ''' Nothing is done while closing; teardown happens in NEAG11_FormClosed.
    ''' </summary>
    Private Sub NEAG11_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub
    '   機能：フォームのLoadイベント
    '
    '   返値：なし
    '
    '   機能：初期処理、画面の値を設定する
    '
    '   備考：
    Private Sub NEAG11_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim arrGengo() As String, i As Integer
        Dim strErrInfo As String = ""
        Dim cnt As Integer
        Dim enditem As String = ""
        Dim entryitem As String = ""


        ' Any error during loading shows a message and then End stops the whole application, not
        ' just this form.
        On Error GoTo Form_Load_err

        'マウスポインタを砂時計にする
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        'レコードセットの生成
        m_retNEAG11info = New ADODB.Recordset

        '保険者ID
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)

        '紐付けてるComboのインデックス
        strCode = ""

        'アクティブなウインドウのインスタンスID取得
        lActiveNum = GetActiveWindow

        '画面起動時、フォームを画面の中央に出現させる
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Top is centred the same way as Left: a 1080-pixel-high screen and a 600-pixel form give
        ' (1080 - 600) / 2 = 240.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        '年号を取得
        g_arrNengou = Split(g_strNengou, "/")

        'ステータスバーに日付と時刻を表示
        _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        ' Timer11_Tick keeps both panels current after this first fill.
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

        '列数の設定
        With NEAG11_vaSp.Sheets(0)
            ' Sheet columns 0 to 6 are what NEAG11_cmdExec_Click passes as Col1 to Col7, and what
            ' NEAG11_GetMatrixValue addresses as columns 1 to 7.
            .ColumnCount = 7

            '列幅の設定
            NEAG11_vaSp.ActiveSheet.Columns(0).Width = 150
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 0).Value = "異動年月日"
            NEAG11_vaSp.ActiveSheet.Columns(1).Width = 140
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 1).Value = "サービス種類"
            NEAG11_vaSp.ActiveSheet.Columns(2).Width = 117
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 2).Value = "サービス項目"
            NEAG11_vaSp.ActiveSheet.Columns(3).Width = 85
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 3).Value = "異動区分"
            NEAG11_vaSp.ActiveSheet.Columns(4).Width = 150
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 4).Value = "開始年月日"
            NEAG11_vaSp.ActiveSheet.Columns(5).Width = 150
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 5).Value = "終了年月日"
            NEAG11_vaSp.ActiveSheet.Columns(6).Width = 95
            NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 6).Value = "単位数"
        End With
        'Enterキーの動作設定
        NEAG11_EditEnter()

        'サービス種類を取得
        arrSvcesr = NEA_GetEntryDBInfo(504)
        ' Joins the entries with tabs: the first entry starts the string and each later one is
        ' appended after a tab, so "A" and "B" give "A", tab, "B".
        For i = 0 To UBound(arrSvcesr)
            If Len(enditem) <> 0 Then
                enditem = enditem & vbTab & arrSvcesr(i)
            Else
                enditem = arrSvcesr(i)
            End If
        Next i
        '異動区分を取得
        arrIdokbn = NEA_GetEntryDBInfo(24)

        For i = 0 To UBound(arrIdokbn)
            If Len(entryitem) <> 0 Then
                entryitem = entryitem & vbTab & arrIdokbn(i)
            Else
                entryitem = arrIdokbn(i)
            End If
        Next i

        ' The field instances are replaced here, so the combo cells set below and by
        ' NEAG11_cmdAddLine all share these lists; multi-character auto search is turned on only
        ' for the service-kind combo.
        cmbSvcesrType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbSvcesrType.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter
        cmbIdokbnType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbSvcesrType.Items = arrSvcesr
        cmbIdokbnType.Items = arrIdokbn

        With NEAG11_vaSp.Sheets(0)
            ' Only row 0 gets the combo types here; loaded rows get them in the loop below, and
            ' added rows get them in NEAG11_cmdAddLine.
            .Cells(0, 1).CellType = cmbSvcesrType
        End With
        With NEAG11_vaSp.Sheets(0)
            .Cells(0, 3).CellType = cmbIdokbnType
        End With

        '過去情報を表示
        If m_strTblCreateDate <> "" Then
            'もし、変化点またはレコードセットが開かれていたら、閉じる
            If m_retNEAG11info.State = ADODB.ObjectStateEnum.adStateOpen Then
                ' The recordset is closed before it is reassigned, so the previous open state does
                ' not linger.
                m_retNEAG11info.Close()
            End If
            '作成日をキーに過去情報を取得
            strSQL = "SELECT * FROM N9005_CMSARVTBL where N9005_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "' and  N9005_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# order by N9005_RECSEQ"
            ' Rows are keyed on m_strHonkenId, which is characters 2 to 11 of g_strHihknNo (for
            ' "A1234567890" it is "1234567890"), with quotes doubled, and on the create date
            ' written between # signs. They are ordered by N9005_RECSEQ, the sequence
            ' NEAG11_cmdExec_Click writes from the row number.
            m_retNEAG11info = g_objADOCn.Execute(strSQL)
            '読込み件数が0件かを判断
            If m_retNEAG11info.RecordCount = 0 Then
                ' A create date with no stored rows ends the application after the message.
                MsgBox("地域密着型サービスコード異動連絡票情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & cnt & vbCrLf & " Reason=" & strErrInfo, MsgBoxStyle.Critical, Me.Text)
                End
            End If

            'スプレッドに情報を表示
            NEAG11_vaSp.Sheets(0).RowCount = m_retNEAG11info.RecordCount

            '1行目から読み込み開始
            m_retNEAG11info.MoveFirst()

            ' One sheet row per record, filled in RECSEQ order, with i as the 0-based sheet row.
            For i = 0 To (m_retNEAG11info.RecordCount - 1)
                With NEAG11_vaSp.Sheets(0)
                    '異動年月日を設定
                    .Cells(i, 0).Text = NEAG11_FormatGYMD(m_retNEAG11info.Fields("N9005_IDOYMD").Value)
                    'サービス種類を設定
                    .Cells(i, 1).CellType = cmbSvcesrType
                    ' The cell is cleared first and then set to the first entry whose first two
                    ' characters equal the stored code; a code that matches no entry leaves the
                    ' cell empty.
                    .Cells(i, 1).Text = ""
                    For j As Integer = 0 To UBound(arrSvcesr)
                        If (m_retNEAG11info.Fields("N9005_SVCESRCD").Value).ToString = arrSvcesr(j).Substring(0, 2) Then
                            .Cells(i, 1).Text = arrSvcesr(j)
                            Exit For
                        End If
                    Next j
                    'サービス項目を設定
                    .Cells(i, 2).Text = Trim(m_retNEAG11info.Fields("N9005_SVCEKOCD").Value)
                    '異動区分を設定
                    .Cells(i, 3).CellType = cmbIdokbnType
                    ' The change-kind cell shows the code, a colon and the name, trimmed;
                    ' validation later reads only its first character ("1" needs a start date and
                    ' units, "3" needs an end date).
                    .Cells(i, 3).Text = Trim(m_retNEAG11info.Fields("N9005_IDOKBNCD").Value & ":" & m_retNEAG11info.Fields("N9005_IDOKBNNM").Value)
                    '開始年月日を設定
                    If Not IsDBNull(m_retNEAG11info.Fields("N9005_IDOSTRYMD").Value) Then
                        ' A null start date leaves the cell empty; otherwise the stored yyyyMMdd
                        ' value goes through NEAG11_FormatGYMD to era text.
                        .Cells(i, 4).Text = NEAG11_FormatGYMD(Trim(m_retNEAG11info.Fields("N9005_IDOSTRYMD").Value))
                    End If
                    '終了年月日を設定
                    If Not IsDBNull(m_retNEAG11info.Fields("N9005_IDOENDYMD").Value) Then
                        .Cells(i, 5).Text = NEAG11_FormatGYMD(Trim(m_retNEAG11info.Fields("N9005_IDOENDYMD").Value))
                    End If
                    '単位数を設定
                    If Not IsDBNull(m_retNEAG11info.Fields("N9005_TANNISU").Value) Then
                        ' Units are written as trimmed text; a null value leaves the cell empty.
                        .Cells(i, 6).Text = Trim(m_retNEAG11info.Fields("N9005_TANNISU").Value)
                    End If
                End With
                ' The loop count comes from RecordCount, so each record is read once before moving
                ' on.
                m_retNEAG11info.MoveNext()
            Next i
        Else
            Dim aryItem(0) As Object
            Dim arrItem As Object

            arrGengo = Split(Now, "/")

            Dim tmpDate As String
            Dim arrDate As String()

            tmpDate = NEAG00.FormatDate(Now, "ggge年m月d日")
            arrDate = Split(tmpDate, "年")

        End If

        'マウスポインタを通常にする
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub

Form_Load_err:

        'エラーメッセージを表示
        strErrInfo = "NEAG11(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrInfo, MsgBoxStyle.Critical, Me.Text)
        End

    End Sub
    '   機能：スプレッドのAdvanceイベント
    '
    '   返値：なし
    '
    '   機能：フォーカスの位置を設定
    '
    '   備考：
    Private Sub NEAG11_vaSp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG11_vaSp.Advance
        ' Whenever the spreadsheet raises Advance, the active cell goes back to row 0, column 0,
        ' the view scrolls to it, and focus moves to the add-line button instead of staying in the
        ' grid.
        With NEAG11_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            NEAG11_vaSp.ActiveSheet.SetActiveCell(0, 0)
            NEAG11_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With
        NEAG11_cmdAddLine.Focus()

    End Sub
    '   機能：終了ボタン押下
    '
    '   返値：なし
    '
    '   機能：フォームをアンロードする
    '
    '   備考：
    Private Sub NEAG11_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG11_cmdEnd.Click

        ' Closes without writing anything, the same way NEAG11_FormClosed does.
        On Error GoTo NEAG11_cmdEnd_Click_err

        Me.Dispose()
        '前呼出元の画面を表示
        NEAG00.Visible = True

        Exit Sub

NEAG11_cmdEnd_Click_err:

        Dim msg As String
        msg = "NEA11(NEAG11_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：実行ボタン押下
    '
    '   返値：なし
    '
    '   機能：フォーム上の入力内容をチェックしデータベースの書込み処理を行う
    '
    '   備考：
    Private Sub NEAG11_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG11_cmdExec.Click
        'アップデートフラグ
        Dim U_rtn As Boolean
        Dim strSqlCmd As String
        Dim svsMsg As String = ""
        Dim SVR_Rec As String
        Dim ValCheck As Short
        ' This local strSQL hides the form field of the same name, so the existence query below
        ' leaves the field untouched.
        Dim strSQL As String

        Dim Col1 As String
        Dim Col2 As String
        Dim Col3 As String
        Dim Col4 As String
        Dim Col5 As String
        Dim Col6 As String
        Dim Col7 As String

        ' One timestamp, taken once, becomes the create, registration and update time of every row
        ' inserted in this run.
        Dim bi As DateTime

        Dim rs As New ADODB.Recordset

        Dim ColName As String = ""
        ' True only between BeginTrans and CommitTrans; the error handler rolls back only while it
        ' is set.
        Dim blnTrans As Boolean

        ' Validation failures return directly; only runtime errors reach the handler.
        On Error GoTo NEAG11_cmdExec_Click_err

        '既にデータが存在し、異動区分が"新規"だった場合、入力ミスとして処理を行う
        If m_strTranskbn = "1" Then
            ' For a new entry, looks for any row of this insurer with N9005_TRANSKBN "0"; if one
            ' exists the user must agree before those rows are replaced, and "No" leaves without
            ' any change.
            rs = CreateObject("ADODB.Recordset")
            strSQL = "SELECT * FROM N9005_CMSARVTBL WHERE N9005_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "' AND N9005_TRANSKBN='0'"
            ' A keyset, read-only cursor is used only to test EOF.
            rs.Open(strSQL, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If rs.EOF Then
                rs.Close()
            Else
                ValCheck = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                rs.Close()
                If ValCheck = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        '入力されたデータが問題ないか、一行ずつチェック
        For i As Integer = 1 To NEAG11_vaSp.Sheets(0).RowCount


            ' Every cell of all seven columns is reset to white (&HFFFFFF) before checking, so a
            ' highlight from an earlier failed run does not remain; the loop is 1-based and
            ' subtracts 1 for the sheet.
            For j As Integer = 1 To 7
                'エラーの設置されたセルの設定をもとに戻す
                With NEAG11_vaSp.Sheets(0)
                    .Cells(i - 1, j - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next j
        Next i

        ' Rows are checked top to bottom and the first failing row stops the run; nothing is
        ' written unless every row passes.
        For i As Integer = 0 To NEAG11_vaSp.Sheets(0).RowCount - 1
            With NEAG11_vaSp.Sheets(0)
                Col1 = .Cells(i, 0).Text
                Col2 = .Cells(i, 1).Text
                Col3 = .Cells(i, 2).Text
                Col4 = .Cells(i, 3).Text
                Col5 = .Cells(i, 4).Text
                Col6 = .Cells(i, 5).Text
                Col7 = .Cells(i, 6).Text
            End With
            'チェック処理
            U_rtn = NEAG11_InputSpCheck_Proc(Col1, Col2, Col3, Col4, Col5, Col6, Col7, ColName, svsMsg)

            If U_rtn = False Then
                MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & svsMsg, MsgBoxStyle.Exclamation, Me.Text)
                ' ColName is the 1-based column the check reports, so "3" colours sheet column 2
                ' of that row. A passing row leaves "0" behind, so if the check fails through its
                ' error path after such a row, no cell is coloured.
                If ColName <> "0" Then
                    With NEAG11_vaSp.Sheets(0)
                        .Cells(i, CInt(ColName) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                    End With
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next i

        '現在の日時をDBに書き込む日時フォーマットにする
        bi = CDate(NEAG00.FormatDate(Now, "yyyy/MM/dd HH:mm:ss"))

        '新規の場合
        If m_strTblCreateDate = "" = True Or m_strTranskbn = "1" = True Then
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' NEAG11_cmdExec_Click_err, which rolls it back and leaves the unsent batch as it was.
            g_objADOCn.BeginTrans()
            ' Set right after BeginTrans so that any failure up to CommitTrans is rolled back by
            ' the handler.
            blnTrans = True
            '新規の場合、既存のレコードを一括削除した上で登録する
            If m_strTranskbn = "1" Then
                ' Kind "1" removes every row of this insurer with N9005_TRANSKBN "0", whatever its
                ' create date, before the new rows go in.
                SVR_Rec = "delete from N9005_CMSARVTBL where "
                SVR_Rec = SVR_Rec & "N9005_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "'"
                SVR_Rec = SVR_Rec & " and N9005_TRANSKBN= '0'"

                g_objADOCn.Execute(SVR_Rec)

            End If


            ' Rows run from 1 because NEAG11_GetMatrixValue subtracts 1; i = 1 reads sheet row 0
            ' and also supplies the sequence number.
            For i As Integer = 1 To NEAG11_vaSp.Sheets(0).RowCount
                'INSERT文を作成
                strSqlCmd = "insert into N9005_CMSARVTBL (N9005_HOKENSYANO,N9005_CREDATE,N9005_RECSEQ,N9005_IDOYMD,N9005_SVCESRCD,N9005_SVCESRNM,N9005_SVCEKOCD,N9005_SVCEKONM,N9005_IDOKBNCD,N9005_IDOKBNNM,N9005_IDOJIYUU,N9005_IDOSTRYMD,N9005_IDOENDYMD,N9005_TANNISU,N9005_TRANSKBN,N9005_TRANSDATE,N9005_SINSAYM,N9005_MEDIAKBN,N9005_SYSUSERID,N9005_SYSREGDATE,N9005_SYSUPDDATE,N9005_DUMMY) values("
                strSqlCmd = strSqlCmd + "'" + Replace(m_strHonkenId, "'", "''") + "',"
                ' The create date is the run timestamp, so the inserted batch is keyed by the time
                ' of this run.
                strSqlCmd = strSqlCmd & "#"c & CDate(bi) & "#,"
                strSqlCmd = strSqlCmd & "'" & NEAG00.FormatDate(i, "0000") & "',"
                ' The change date goes through NEAG11_FormatYMD, which drops the two leading
                ' characters and stores yyyyMMdd.
                strSqlCmd = strSqlCmd + "'" + NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 1)) + "',"
                'サービス種類コード
                strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 2), 1), "'", "''") & "',"
                'サービス種類名称
                strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 2), 2), "'", "''") & "',"
                'サービス項目コード
                strSqlCmd = strSqlCmd + "'" & NEAG11_GetMatrixValue(i, 3) & "',"
                'サービス項目名称
                strSqlCmd = strSqlCmd + "''" & ","
                '異動区分コード
                strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 4), 1), "'", "''") & "',"
                '異動区分名
                strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 4), 2), "'", "''") & "',"
                '事由コード
                strSqlCmd = strSqlCmd & "'01',"
                '開始年月日
                If NEAG11_GetMatrixValue(i, 5) = "" Then
                    ' An empty start, end or units cell is written as SQL null rather than an
                    ' empty string.
                    strSqlCmd = strSqlCmd & "null,"
                Else
                    strSqlCmd = strSqlCmd & "'" & NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 5)) & "',"
                End If
                '終了年月日
                If NEAG11_GetMatrixValue(i, 6) = "" Then
                    strSqlCmd = strSqlCmd & "null,"
                Else
                    strSqlCmd = strSqlCmd & "'" & NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 6)) & "',"
                End If

                '単位数
                If NEAG11_GetMatrixValue(i, 7) = "" Then
                    strSqlCmd = strSqlCmd & "null,"
                Else
                    ' Units go in as a number without quotes; the check already limited them to
                    ' whole values from -9999 to 99999, excluding 0.
                    strSqlCmd = strSqlCmd & CInt(NEAG11_GetMatrixValue(i, 7)) & ","
                End If
                '処理区分(新規をセット)
                strSqlCmd = strSqlCmd & "'0',"
                '処理年月(空白)
                strSqlCmd = strSqlCmd & "null,"
                'レセプト種別コード(空白)
                strSqlCmd = strSqlCmd + "'',"
                '媒体区分(空白)
                strSqlCmd = strSqlCmd + "''" & ","
                ' The user id is fixed; the registration and update times that follow both use the
                ' run timestamp.
                strSqlCmd = strSqlCmd & "'NEA01',"
                strSqlCmd = strSqlCmd & "#" & CDate(bi) & "#,"
                strSqlCmd = strSqlCmd & "#" & CDate(bi) & "#,"
                strSqlCmd = strSqlCmd & "'')"

                ' Each row is its own INSERT inside the open transaction, so a failure part way
                ' rolls back the rows already sent.
                g_objADOCn.Execute(strSqlCmd)
            Next i
            ' Only after every row is inserted is the transaction committed and the flag cleared.
            g_objADOCn.CommitTrans()
            blnTrans = False

            '過去情報から入力した場合、過去の情報を削除する(新規の処理の場合削除済み)
        Else
            ' Only "0" rewrites a batch. With a create date set and any other value, nothing is
            ' written before the form closes. The delete and the inserts run in one transaction:
            ' a failing statement goes to NEAG11_cmdExec_Click_err, which rolls it back and leaves
            ' the stored batch as it was.
            If m_strTranskbn = "0" Then
                ' Runs when a stored batch was loaded with kind "0": the batch with the loaded
                ' create date is deleted and the sheet is written back under the new run
                ' timestamp.
                g_objADOCn.BeginTrans()
                blnTrans = True
                '既存の情報を削除
                '保険者IDを指定
                SVR_Rec = "delete from N9005_CMSARVTBL where "
                SVR_Rec = SVR_Rec & "N9005_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "'"
                '作成日を指定
                SVR_Rec = SVR_Rec & " and N9005_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

                ' Only the rows of this insurer with the loaded create date are removed; other
                ' batches stay.
                g_objADOCn.Execute(SVR_Rec)

                '表示されているデータを再度登録する
                For i As Integer = 1 To NEAG11_vaSp.Sheets(0).RowCount
                    ' Moving to the first record on every pass means the processing kind,
                    ' processing date, receipt type, medium and registration time copied below
                    ' come from the first loaded record for every inserted row.
                    m_retNEAG11info.MoveFirst()
                    'INSERT文を作成
                    strSqlCmd = "insert into N9005_CMSARVTBL (N9005_HOKENSYANO,N9005_CREDATE,N9005_RECSEQ,N9005_IDOYMD,N9005_SVCESRCD,N9005_SVCESRNM,N9005_SVCEKOCD,N9005_SVCEKONM,N9005_IDOKBNCD,N9005_IDOKBNNM,N9005_IDOJIYUU,N9005_IDOSTRYMD,N9005_IDOENDYMD,N9005_TANNISU,N9005_TRANSKBN,N9005_TRANSDATE,N9005_SINSAYM,N9005_MEDIAKBN,N9005_SYSUSERID,N9005_SYSREGDATE,N9005_SYSUPDDATE,N9005_DUMMY) values("
                    strSqlCmd = strSqlCmd + "'" + Replace(m_strHonkenId, "'", "''") + "',"
                    strSqlCmd = strSqlCmd & "#"c & CDate(bi) & "#,"
                    strSqlCmd = strSqlCmd & "'" & NEAG00.FormatDate(i, "0000") & "',"
                    strSqlCmd = strSqlCmd + "'" + NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 1)) + "',"
                    'サービス種類コード
                    strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 2), 1), "'", "''") & "',"
                    'サービス種類名称
                    strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 2), 2), "'", "''") & "',"
                    'サービス項目コード
                    strSqlCmd = strSqlCmd + "'" & NEAG11_GetMatrixValue(i, 3) & "',"
                    'サービス項目名称
                    strSqlCmd = strSqlCmd + "''" & ","
                    '異動区分コード
                    strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 4), 1), "'", "''") & "',"
                    '異動区分名
                    strSqlCmd = strSqlCmd & "'" & Replace(NEA_GetValue(NEAG11_GetMatrixValue(i, 4), 2), "'", "''") & "',"
                    '事由コード
                    strSqlCmd = strSqlCmd & "'01',"
                    '開始年月日
                    If NEAG11_GetMatrixValue(i, 5) = "" Then
                        strSqlCmd = strSqlCmd & "null,"
                    Else
                        strSqlCmd = strSqlCmd & "'" & NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 5)) & "',"
                    End If
                    '終了年月日
                    If NEAG11_GetMatrixValue(i, 6) = "" Then
                        strSqlCmd = strSqlCmd & "null,"
                    Else
                        strSqlCmd = strSqlCmd & "'" & NEAG11_FormatYMD(NEAG11_GetMatrixValue(i, 6)) & "',"
                    End If

                    '単位数
                    If NEAG11_GetMatrixValue(i, 7) = "" Then
                        strSqlCmd = strSqlCmd & "null,"
                    Else
                        strSqlCmd = strSqlCmd & CInt(NEAG11_GetMatrixValue(i, 7)) & ","
                    End If
                    '処理区分(ワーク)

                    strSqlCmd = strSqlCmd & "'" & Replace(m_retNEAG11info.Fields("N9005_TRANSKBN").Value & "", "'", "''") & "',"
                    '処理年月
                    If IsDBNull(m_retNEAG11info.Fields("N9005_TRANSDATE").Value) Then
                        strSqlCmd = strSqlCmd & "null,"
                    Else
                        ' A null processing date stays null; otherwise it is written in yyyy/MM/dd
                        ' HH:mm:ss between # signs.
                        strSqlCmd = strSqlCmd & "#" & NEAG00.FormatDate(m_retNEAG11info.Fields("N9005_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                    End If
                    'レセプト種別コード(ワーク)
                    strSqlCmd = strSqlCmd & "'" & Replace(m_retNEAG11info.Fields("N9005_SINSAYM").Value & "", "'", "''") & "',"
                    '媒体区分(ワーク)
                    strSqlCmd = strSqlCmd & "'" & Replace(m_retNEAG11info.Fields("N9005_MEDIAKBN").Value & "", "'", "''") & "',"
                    strSqlCmd = strSqlCmd & "'NEA01',"
                    ' The original registration time is kept, while the update time becomes the
                    ' run timestamp.
                    strSqlCmd = strSqlCmd & "#" & NEAG00.FormatDate(m_retNEAG11info.Fields("N9005_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                    strSqlCmd = strSqlCmd & "#" & CDate(bi) & "#,"
                    strSqlCmd = strSqlCmd & "'')"

                    g_objADOCn.Execute(strSqlCmd)
                Next
                g_objADOCn.CommitTrans()
                blnTrans = False
            End If
        End If

        '前呼出元の画面に戻る
        g_strChange = g_strChange & "NEAG11"
        '終了します
        Me.Cursor = Windows.Forms.Cursors.Default
        ' Close raises FormClosed, which disposes the form and shows NEAG00; the next line sets
        ' NEAG00 visible as well.
        Me.Close()
        NEAG00.Visible = True
        Exit Sub


NEAG11_cmdExec_Click_err:
        svsMsg = "NEAG11(NEAG11_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf _
            & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        ' The flag is cleared before rolling back, then the delete and any inserts already run in
        ' this transaction are undone before the message is shown.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        Me.Cursor = Windows.Forms.Cursors.Default
        MsgBox(svsMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：マトリックス値取得
    '
    '   返値：セルの値
    '
    '   機能：マトリックス上の指定セルの値を取得する
    '
    '   備考：
    Private Function NEAG11_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String

        ' Row and column are 1-based: (1, 2) reads sheet cell (0, 1), the service kind. The result
        ' is trimmed, so a cell holding only spaces counts as empty to the callers.
        On Error GoTo NEAG11_GetMatrixValue_Err

        NEAG11_GetMatrixValue = Trim(NEAG11_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)

        Exit Function

NEAG11_GetMatrixValue_Err:
        Dim msg As String
        msg = "NEA11(NEAG11_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Function
    '   機能：クリアボタン押下
    '
    '   返値：なし
    '
    '   機能：フォーム上の入力内容をクリアする
    '
    '   備考：
    Private Sub NEAG11_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG11_cmdReset.Click
        ' Clears highlights, reapplies the column widths and headers, and cuts the sheet back to
        ' one empty row; the combo types already set on row 0 stay in place.
        Dim i, j As Object

        On Error GoTo NEAG11_cmdReset_Click_err

        With NEAG11_vaSp.Sheets(0)
            For i = 0 To NEAG11_vaSp.Sheets(0).RowCount - 1
                For j = 1 To 7
                    .Cells(i, j - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                Next
            Next
        End With
        NEAG11_vaSp.ActiveSheet.Columns(0).Width = 150
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 0).Value = "異動年月日"
        NEAG11_vaSp.ActiveSheet.Columns(1).Width = 140
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 1).Value = "サービス種類"
        NEAG11_vaSp.ActiveSheet.Columns(2).Width = 117
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 2).Value = "サービス項目"
        NEAG11_vaSp.ActiveSheet.Columns(3).Width = 85
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 3).Value = "異動区分"
        NEAG11_vaSp.ActiveSheet.Columns(4).Width = 150
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 4).Value = "開始年月日"
        NEAG11_vaSp.ActiveSheet.Columns(5).Width = 150
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 5).Value = "終了年月日"
        NEAG11_vaSp.ActiveSheet.Columns(6).Width = 95
        NEAG11_vaSp.ActiveSheet.ColumnHeader.Cells(0, 6).Value = "単位数"

        '行数を1行にする
        With NEAG11_vaSp.Sheets(0)
            ' Rows beyond the first are dropped along with their contents.
            .RowCount = 1
            .Cells(0, 0).Text = ""
            .Cells(0, 1).Text = ""
            .Cells(0, 2).Text = ""
            .Cells(0, 3).Text = ""
            .Cells(0, 4).Text = ""
            .Cells(0, 5).Text = ""
            .Cells(0, 6).Text = ""
        End With

        Exit Sub

NEAG11_cmdReset_Click_err:

        Dim msg As String
        msg = "NEA11(NEAG11_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：スプレッドのLeaveCellイベント
    '
    '   返値：なし
    '
    '   機能：セルを離れた際のデータチェック
    '
    '   備考：
    Private Sub NEAG11_vaSp_LeaveCell(ByVal sender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG11_vaSp.LeaveCell
        Dim strCellDate As String
        Dim tempDate As String
        Dim i As Integer

        On Error GoTo NEAG11_vaSp_LeaveCell_err

        ' Leaving a date column (0, 4 or 5) whose text is exactly seven characters, such as
        ' "1301001", turns it into era text. The first character picks the first era entry
        ' starting with it, and the rest gives year "30", month "10" and day "01", so the text
        ' becomes the entry, "30年10月01日". This is kept only if IsDate_Check accepts it without its
        ' first two characters. Otherwise the seven characters remain, and validation then rejects
        ' them for lacking a colon.
        If eventArgs.Column = 0 Then
            With NEAG11_vaSp.Sheets(0)
                If Len(.Cells(eventArgs.Row, 0).Text) = 7 Then
                    '(EX:1301001)
                    strCellDate = .Cells(eventArgs.Row, 0).Text
                    g_arrNengou = Split(g_strNengou, "/")
                    For i = 0 To UBound(g_arrNengou)
                        If Strings.Left(strCellDate, 1) = Strings.Left(g_arrNengou(i), 1) Then

                            tempDate = g_arrNengou(i) & Mid(strCellDate, 2, 2) & "年" & Mid(strCellDate, 4, 2) & "月" & Strings.Right(strCellDate, 2) & "日"

                            If IsDate_Check(Strings.Right(tempDate, Len(tempDate) - 2)) = True Then
                                .Cells(eventArgs.Row, 0).Text = tempDate
                                Exit For
                            End If
                        End If
                    Next i

                End If
            End With
        End If
        ' Entering a date column that holds era text reverses the conversion. If the text from its
        ' third character on formats as a date, the first character and characters 5-6, 8-9 and
        ' 11-12 are joined; with a four-character era entry that gives "1301001" back. Any result
        ' that is not seven characters, or text that fails the date test, keeps the original text.
        If eventArgs.NewColumn = 0 Then
            With NEAG11_vaSp.Sheets(0)
                If .Cells(eventArgs.NewRow, 0).Text <> "" Then
                    tempDate = NEAG11_vaSp.Sheets(0).Cells(eventArgs.NewRow, 0).Text
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 0).Text, 3, Len(.Cells(eventArgs.NewRow, 0).Text) - 1), "yyyy/MM/dd")) Then
                        strCellDate = Strings.Left(.Cells(eventArgs.NewRow, 0).Text, 1) & Mid(.Cells(eventArgs.NewRow, 0).Text, 5, 2) & _
                                      Mid(.Cells(eventArgs.NewRow, 0).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 0).Text, 11, 2)
                        If Len(strCellDate) = 7 Then
                            .Cells(eventArgs.NewRow, 0).Text = strCellDate
                        Else
                            .Cells(eventArgs.NewRow, 0).Text = tempDate
                        End If
                    Else
                        .Cells(eventArgs.NewRow, 0).Text = tempDate
                    End If
                End If
            End With
        End If

        ' Same seven-character conversion for the start-date column.
        If eventArgs.Column = 4 Then
            With NEAG11_vaSp.Sheets(0)
                If Len(.Cells(eventArgs.Row, 4).Text) = 7 Then
                    strCellDate = .Cells(eventArgs.Row, 4).Text
                    g_arrNengou = Split(g_strNengou, "/")
                    For i = 0 To UBound(g_arrNengou)
                        If Strings.Left(strCellDate, 1) = Strings.Left(g_arrNengou(i), 1) Then

                            tempDate = g_arrNengou(i) & Mid(strCellDate, 2, 2) & "年" & Mid(strCellDate, 4, 2) & "月" & Strings.Right(strCellDate, 2) & "日"

                            If IsDate_Check(Strings.Right(tempDate, Len(tempDate) - 2)) = True Then
                                .Cells(eventArgs.Row, 4).Text = tempDate
                                Exit For
                            End If
                        End If
                    Next i
                End If
            End With
        End If
        ' Same reverse conversion when entering the start-date column.
        If eventArgs.NewColumn = 4 Then
            With NEAG11_vaSp.Sheets(0)
                If .Cells(eventArgs.NewRow, 4).Text <> "" Then
                    tempDate = .Cells(eventArgs.NewRow, 4).Text
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 4).Text, 3, Len(.Cells(eventArgs.NewRow, 4).Text) - 1), "yyyy/MM/dd")) Then
                        strCellDate = Strings.Left(.Cells(eventArgs.NewRow, 4).Text, 1) & Mid(.Cells(eventArgs.NewRow, 4).Text, 5, 2) & _
                                      Mid(.Cells(eventArgs.NewRow, 4).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 4).Text, 11, 2)
                        If Len(strCellDate) = 7 Then
                            .Cells(eventArgs.NewRow, 4).Text = strCellDate
                        Else
                            .Cells(eventArgs.NewRow, 4).Text = tempDate
                        End If
                    Else
                        .Cells(eventArgs.NewRow, 4).Text = tempDate
                    End If

                End If
            End With
        End If

        ' Same seven-character conversion for the end-date column.
        If eventArgs.Column = 5 Then
            With NEAG11_vaSp.Sheets(0)
                If Len(.Cells(eventArgs.Row, 5).Text) = 7 Then
                    strCellDate = .Cells(eventArgs.Row, 5).Text
                    g_arrNengou = Split(g_strNengou, "/")
                    For i = 0 To UBound(g_arrNengou)
                        If Strings.Left(strCellDate, 1) = Strings.Left(g_arrNengou(i), 1) Then

                            tempDate = g_arrNengou(i) & Mid(strCellDate, 2, 2) & "年" & Mid(strCellDate, 4, 2) & "月" & Strings.Right(strCellDate, 2) & "日"

                            If IsDate_Check(Strings.Right(tempDate, Len(tempDate) - 2)) = True Then
                                .Cells(eventArgs.Row, 5).Text = tempDate
                                Exit For
                            End If
                        End If
                    Next i
                End If
            End With
        End If
        ' Same reverse conversion when entering the end-date column.
        If eventArgs.NewColumn = 5 Then
            With NEAG11_vaSp.Sheets(0)
                If .Cells(eventArgs.NewRow, 5).Text <> "" Then
                    tempDate = .Cells(eventArgs.NewRow, 5).Text
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 5).Text, 3, Len(.Cells(eventArgs.NewRow, 5).Text) - 1), "yyyy/MM/dd")) Then
                        strCellDate = Strings.Left(.Cells(eventArgs.NewRow, 5).Text, 1) & Mid(.Cells(eventArgs.NewRow, 5).Text, 5, 2) & _
                                      Mid(.Cells(eventArgs.NewRow, 5).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 5).Text, 11, 2)
                        If Len(strCellDate) = 7 Then
                            .Cells(eventArgs.NewRow, 5).Text = strCellDate
                        Else
                            .Cells(eventArgs.NewRow, 5).Text = tempDate
                        End If
                    Else
                        .Cells(eventArgs.NewRow, 5).Text = tempDate
                    End If

                End If
            End With
        End If
        ' Leaving either combo column clears the typed prefix.
        If eventArgs.Column = 1 Or eventArgs.Column = 3 Then
            strCode = ""
        End If

        Exit Sub

NEAG11_vaSp_LeaveCell_err:
        Dim msg As String
        msg = "NEA11(NEAG11_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：スプレッドのKeyPressイベント
    '
    '   返値：なし
    '
    '   機能：キー入力時のイベント
    '
    '   備考：
    Private Sub NEAG11_vaSp_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG11_vaSp.KeyPress
        Dim i As Integer
        Dim Flg As Boolean = False

        On Error GoTo NEAG11_vaSp_KeyPress_err
        ' Every key press counts, in any column.
        iCount = iCount + 1

        With NEAG11_vaSp.Sheets(0)
            If .ActiveColumnIndex = 1 Then
                ' In the service-kind column a key is ignored when the cell already holds text and
                ' the counter is even.
                If Trim(NEAG11_vaSp.Sheets(0).ActiveCell.Text) <> "" And iCount Mod 2 = 0 Then Exit Sub
                ' The buffer is cut to its last character once it exceeds two, then the key is
                ' added. Typing 3, 2 gives "32", which matches entries starting with "32"; a
                ' further 5 gives "325", which still matches on "32"; a fourth key, 1, leaves "5"
                ' and makes "51". The loop does not stop at a match, so the last matching entry in
                ' list order is written.
                If Len(strCode) > 2 Then strCode = Strings.Right(strCode, 1)
                strCode = strCode & eventArgs.KeyChar

                For i = 0 To UBound(arrSvcesr)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSvcesr(i), 2) Then
                        .Cells(.ActiveRowIndex, 1).Text = arrSvcesr(i)
                        Flg = True
                    End If
                Next

                If Flg = False Then
                    ' With no match the cell text is written back unchanged.
                    .Cells(.ActiveRowIndex, 1).Text = .Cells(.ActiveRowIndex, 1).Text
                End If
            End If
        End With

        With NEAG11_vaSp.Sheets(0)
            If .ActiveColumnIndex = 3 Then
                ' Change kinds are matched on one character: the last character of the buffer,
                ' the key just typed, is compared with the first character of each entry.
                If Len(strCode) > 1 Then strCode = Strings.Right(strCode, 1)
                strCode = strCode & eventArgs.KeyChar

                For i = 0 To UBound(arrIdokbn)
                    ' The loop does not stop at a match, so the last entry whose first character
                    ' equals the key is the one shown.
                    If Strings.Right(strCode, 1) = Strings.Left(arrIdokbn(i), 1) Then
                        .Cells(.ActiveRowIndex, 3).Text = arrIdokbn(i)
                        Flg = True
                    End If
                Next

                If Flg = False Then
                    .Cells(.ActiveRowIndex, 3).Text = .Cells(.ActiveRowIndex, 3).Text
                End If
            End If
        End With

        Exit Sub

NEAG11_vaSp_KeyPress_err:
        Dim msg As String
        msg = "NEA11(NEAG11_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
            & " Code=" & Err.Number & vbCrLf _
            & " Reason=" & Err.Description
        MsgBox(msg, MsgBoxStyle.Critical, Me.Text)

    End Sub
    '   機能：ymd日付変換
    '
    '   返値：変換した日付
    '
    '   機能：日付から'/'を除外する
    '
    '   備考：
    Private Function NEAG11_FormatYMD(ByRef strDate As String) As String
        Dim Temp_Date As String
        ' Drops the first two characters (era code and colon), formats the rest as yyyy/MM/dd,
        ' then removes the slashes: "2014/01/05" gives "2014" & "01" & "05" = "20140105".
        ' FormatDate's result must contain a slash for the Left call to succeed.
        Temp_Date = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM/dd")
        NEAG11_FormatYMD = Strings.Left(Temp_Date, InStr(Temp_Date, "/") - 1) & _
                      Mid(Temp_Date, InStr(Temp_Date, "/") + 1, 2) & _
                      Strings.Right(Temp_Date, 2)
    End Function
    '   機能：ymd日付変換
    '
    '   返値：変換した日付
    '
    '   機能：yyyyMMdd形式の日付を和暦形式に変換する
    '
    '   備考：
    Private Function NEAG11_FormatGYMD(ByVal strDate As String) As String
        Dim cnt As Integer
        Dim Temp_Data As String
        NEAG11_FormatGYMD = ""
        ' Turns "20140105" into "2014/01/05", then formats it as two era characters followed by
        ' year, month and day. The era entry whose last two characters equal that prefix replaces
        ' it, and the result is kept only if it passes IsDate without its first two characters. No
        ' match gives "", and a later matching entry overwrites an earlier one.
        strDate = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5, 2) & "/" & Mid(strDate, 7, 2)
        Temp_Data = NEAG00.FormatDate(strDate, "gggee年mm月dd日")
        For cnt = 0 To UBound(g_arrNengou)
            If Strings.Left(Temp_Data, 2) = Strings.Right(g_arrNengou(cnt), 2) Then
                Temp_Data = g_arrNengou(cnt) & Mid(Temp_Data, 3)
                If IsDate(Strings.Right(Temp_Data, Len(Temp_Data) - 2)) Then
                    NEAG11_FormatGYMD = Temp_Data
                End If
            End If
        Next cnt
    End Function
    '   機能：入力チェック
    '
    '   返値：true、false
    '
    '   機能：画面上のマトリックスを調査する
    '
    '   備考：
    Public Function NEAG11_InputSpCheck_Proc(ByRef strSpCol1 As String, ByRef strSpCol2 As String, ByRef strSpCol3 As String, ByRef strSpCol4 As String, ByRef strSpCol5 As String, ByRef strSpCol6 As String, ByRef strSpCol7 As String, ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean

        ' Any runtime error makes the check return False with the error number and description in
        ' strErrMsg, leaving strSpCode as it was.
        On Error GoTo NEAG11_InputSpCheck_Proc_err

        Dim blnDate As Boolean          '日付チェック用boolean
        Dim strDateTemp As String       '日付操作時一時格納用
        Dim StartDate As String
        Dim EndDate As String
        Dim inttanni As Integer
        Dim strTanni As String
        Dim intTanniLen As Integer

        StartDate = ""

        '異動年月日が入力されているか確認
        If strSpCol1 = "" Then
            strSpCode = "1"
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        End If
        '異動年月日そのものを使用する場合、既に「20140101」などは「14年1月1日」の形式にコンバートされているため
        '再度対応する元号に変更する処理
        'まず日付型であるか確認を行う(左から2文字目に:が入っているかのチェックを含む)
        strDateTemp = ""
        ' A date must have a colon as its second character and contain 年, 月 and 日; the text after
        ' the first two characters must then format and parse as a date.
        If InStr(strSpCol1, ":", CompareMethod.Binary) = 0 Then
            strSpCode = "1"
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        Else
            If InStr(strSpCol1, ":", CompareMethod.Binary) <> 2 Or InStr(strSpCol1, "年", CompareMethod.Binary) = 0 Or InStr(strSpCol1, "月", CompareMethod.Binary) = 0 Or InStr(strSpCol1, "日", CompareMethod.Binary) = 0 Then
                strSpCode = "1"

                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
            strDateTemp = NEAG00.FormatDate(Mid(strSpCol1, 3), "yyyy/MM/dd")
        End If
        blnDate = IsDate(strDateTemp)

        If blnDate = False Then
            strSpCode = "1"
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        End If

        'サービス種類が入力されているか確認
        If strSpCol2 = "" Then
            strSpCode = "2"
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            Return False
        End If

        'サービス項目が入力されているか確認
        If strSpCol3 = "" Then
            strSpCode = "3"
            strErrMsg = "サービス項目が設定されていません。設定してください。"
            Return False
        End If

        'サービス項目が半角英数字(I,O,Qを除く)のみかどうか確認
        If Not System.Text.RegularExpressions.Regex.Match(strSpCol3, "^[0-9A-HJ-NPR-Z]+$").Success Then
            strSpCode = "3"
            strErrMsg = "サービス項目は規定英数字以外の値が入力されています。もう一度入力してください。"
            Return False
        End If

        If Len(strSpCol3) <> 4 Then
            strSpCode = "3"
            strErrMsg = "サービス項目の桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '異動区分が入力されているか確認
        If strSpCol4 = "" Then
            strSpCode = "4"
            strErrMsg = "異動区分が設定されていません。設定してください。"
            Return False
        Else
            ' Change kind "1" requires a start date and, further down, units.
            If Strings.Left(strSpCol4, 1) = "1" Then
                If strSpCol5 = "" Then
                    strSpCode = "5"
                    strErrMsg = "開始年月日が設定されていません。設定してください。"
                    Return False
                End If
            End If
        End If

        If strSpCol5 <> "" Then
            StartDate = ""
            If InStr(strSpCol5, ":", CompareMethod.Binary) = 0 Then
                strSpCode = "5"

                strErrMsg = "入力した開始年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            Else
                If InStr(strSpCol5, ":", CompareMethod.Binary) <> 2 Or InStr(strSpCol5, "年", CompareMethod.Binary) = 0 Or InStr(strSpCol5, "月", CompareMethod.Binary) = 0 Or InStr(strSpCol5, "日", CompareMethod.Binary) = 0 Then
                    strSpCode = "5"

                    strErrMsg = "入力した開始年月日が日付形式ではありません。もう一度入力してください。"
                    Return False
                End If
                StartDate = NEAG00.FormatDate(Mid(strSpCol5, 3), "yyyy/MM/dd")
            End If
            blnDate = IsDate(StartDate)

            If blnDate = False Then
                strSpCode = "5"

                strErrMsg = "入力した開始年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If


        ' Change kind "3" requires an end date, and every other kind must leave it empty.
        If Strings.Left(strSpCol4, 1) = "3" Then
            If strSpCol6 = "" Then
                strSpCode = "6"
                strErrMsg = "終了年月日が設定されていません。設定してください。"
                Return False
            End If
        Else
            If strSpCol6 <> "" Then
                strSpCode = "6"
                strErrMsg = "終了年月日が設定できません。設定しないでください。"
                Return False
            End If
        End If

        If strSpCol6 <> "" Then
            EndDate = ""

            If InStr(strSpCol6, ":", CompareMethod.Binary) = 0 Then
                strSpCode = "6"

                strErrMsg = "入力した終了年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            Else
                If InStr(strSpCol6, ":", CompareMethod.Binary) <> 2 Or InStr(strSpCol6, "年", CompareMethod.Binary) = 0 Or InStr(strSpCol6, "月", CompareMethod.Binary) = 0 Or InStr(strSpCol6, "日", CompareMethod.Binary) = 0 Then
                    strSpCode = "6"

                    strErrMsg = "入力した終了年月日が日付形式ではありません。もう一度入力してください。"
                    Return False
                End If

                EndDate = NEAG00.FormatDate(Mid(strSpCol6, 3), "yyyy/MM/dd")
            End If

            blnDate = IsDate(EndDate) = True

            If blnDate = False Then
                strSpCode = "6"
                strErrMsg = "入力した終了年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' Both dates become yyyyMMdd strings, so a text comparison orders them: "20140301" >=
            ' "20140105" would fail the check, and equal dates fail too. When no start date was
            ' given, StartDate is empty and sorts before any end date, so only the end date's
            ' format is checked.
            StartDate = Replace(StartDate, "/", "")
            EndDate = Replace(EndDate, "/", "")

            If StartDate >= EndDate Then
                strSpCode = "6"
                strErrMsg = "終了年月日は開始年月日以降を設定してください。もう一度入力してください。"
                Return False
            End If
        End If


        If Strings.Left(strSpCol4, 1) = "1" Then
            '単位数の確認
            If strSpCol7 = "" Then
                strSpCode = "7"
                strErrMsg = "単位数が設定されていません。設定してください。"
                Return False
            End If
        End If
        If strSpCol7 <> "" Then
            '単位数が数字でない可能性を調査(エクセル様フォーマット変更)
            If strSpCol7 = "-" Then
                strSpCode = "7"
                strErrMsg = "単位数は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
            ' One leading minus is allowed: "-120" leaves "120", whose characters are all digits;
            ' a lone "-" was already rejected.
            If Strings.Left(strSpCol7, 1) = "-" Then
                strTanni = Mid(strSpCol7, 2)
            Else
                strTanni = strSpCol7
            End If
            intTanniLen = Len(strTanni)
            For inttanni = 1 To intTanniLen
                If Not IsNumeric(Mid(strTanni, inttanni, 1)) = True Then
                    '単位数にアルファベット文字などが検出された場合はエラーを返す
                    strSpCode = "7"
                    strErrMsg = "単位数は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
            Next

            ' The accepted range is -9999 to 99999 without 0, so "100000" and "-10000" fail here
            ' as well as "0".
            If CInt(strSpCol7) > 99999 Or CInt(strSpCol7) < -9999 Or CInt(strSpCol7) = 0 Then
                strSpCode = "7"
                strErrMsg = "単位数に0の値が入力されています。もう一度入力してください。"
                Return False
            End If
        End If
        ' The column code becomes "0", the value NEAG11_cmdExec_Click reads as no column to
        ' colour.
        strSpCode = 0
        strErrMsg = Nothing
        '正常なデータが返った場合にはTrueを返す関数の終わり
        Return True

NEAG11_InputSpCheck_Proc_err:
        'エラーが出た場合にはエラーメッセージ内にエラー番号を入れて返す
        strErrMsg = CStr(Err.Number) & Err.Description
        Return False

    End Function
    '   機能：ステータスバーのタイマー
    '
    '   返値：なし
    '
    '   機能：ステータスバーの日付と時刻を更新する
    '
    '   備考：
    Private Sub Timer11_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer11.Tick
        ' The date panel is rewritten only when the day changes; the time panel is rewritten on
        ' every tick.
        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")
    End Sub
    '   機能：Enterキーの移動方向を設定
    '
    '   返値：なし
    '
    '   機能：Enterで次の列、Shift+Enterで前の列に移動する
    '
    '   備考：
    Private Sub NEAG11_EditEnter()
        Dim inputMap1 As New FarPoint.Win.Spread.InputMap()
        inputMap1 = NEAG11_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        ' Enter moves to the next column and Shift+Enter to the previous one, wrapping at the row
        ' end; setting both input maps applies this whether the spreadsheet itself or a child of
        ' it, such as a cell editor, has focus.
        inputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        inputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

        inputMap1 = NEAG11_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        inputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        inputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

        ' Leaves focus on the spreadsheet once the key bindings are set.
        NEAG11_vaSp.Focus()
    End Sub
    Private Sub NEAG11_vaSp_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles NEAG11_vaSp.ComboCloseUp

    End Sub
End Class
