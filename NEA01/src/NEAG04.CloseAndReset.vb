' Handles closing, key handling and resetting for the NEAG04 form. Whichever way the form closes,
' NEAG00 is made visible again: the FormClosed handler does this for every close, and the end
' button does it as well. Two era combo boxes select all of their text on each key release, so the
' next keystroke overwrites the entry instead of adding to it. The reset button first steps
' through tabs 0 to 3 and restores the selected tab. It then uses the global g_intTeiseiInfKbn to
' decide on extra restore calls, sets that flag to 1, gives g_tblJikyuTbl a new D5311TBL and
' blanks the listed inputs on the basic tab and on Tab11 through Tab14. Runtime errors in closing
' and resetting are caught by On Error handlers, which show a critical message box with the error
' number and description instead of letting the error propagate.
Option Strict Off
Option Explicit On
Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

    ''--------------------------------------------------------------------------------
    '' 機能      : フォームクローズ処理
    ''
    '' 返り値    : なし
    ''
    '' 機能説明  : フォームのクローズイベント
    ''--------------------------------------------------------------------------------
    Private Sub NEAG04_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Any runtime error while showing NEAG00 jumps to ErrorHandler and is reported there. By
        ' the time this event runs the form is already closed, so an error here cannot stop the
        ' close.
        On Error GoTo ErrorHandler

        ' FormClosed is raised for every close route, including the title-bar close box and
        ' Me.Close in NEAG04_cmdEnd_Click, so this line is what makes NEAG00 reappear however
        ' NEAG04 was dismissed.
        NEAG00.Visible = True

        ' Without this Exit Sub, the normal path would fall through into the error block and show
        ' an error box after every clean close.
        Exit Sub
ErrorHandler:
        ' The box uses the form caption as its title and shows Err.Number and Err.Description on
        ' separate lines. The handler then ends without rethrowing, so the caller never sees the
        ' error.
        MsgBox("NEAG04(Form_Unload関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                & " Code=" & Err.Number & vbCrLf _
                & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''--------------------------------------------------------------------------------
    '' 機能      : 元号コンボボックスのキーアップ処理
    ''
    '' 機能説明  : 入力された文字列を全選択状態にする
    ''--------------------------------------------------------------------------------
    Private Sub NEAG04_cboIDoYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboIDoYMDGG.KeyUp
        ' KeyCode is the key without modifier bits. Under Option Strict Off it is narrowed to
        ' Short implicitly, which works because plain key codes are small values.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The Keys modifier flags occupy the high bits: Shift is &H10000, Control is &H20000 and
        ' Alt is &H40000. Integer division by &H10000 therefore turns them into a 1/2/4 bit mask.
        ' For example, Ctrl+Shift+A has KeyData &H30041, and &H30041 \ &H10000 = 3, while Shift+A
        ' gives &H10041 \ &H10000 = 1.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '入力した全文字を選択状態にする
        If Len(NEAG04_cboIDoYMDGG.Text) > 0 Then
            ' Starting the selection at 0 and making its length the whole text marks everything.
            ' For example, a two-character entry gets SelectionStart 0 and SelectionLength 2, so
            ' the next character typed replaces the entry. The Len check above skips empty text,
            ' where there is nothing to select.
            NEAG04_cboIDoYMDGG.SelectionStart = 0
            NEAG04_cboIDoYMDGG.SelectionLength = Len(NEAG04_cboIDoYMDGG.Text)
        End If
    End Sub
    ''' <summary>
    ''' Gives NEAG04_cboTeiSeiYMDGG the same select-all-on-key-release behaviour as
    ''' NEAG04_cboIDoYMDGG above. The two handlers are separate copies, so a change in behaviour
    ''' must be made in both.
    ''' </summary>
    Private Sub NEAG04_cboTeiSeiYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTeiSeiYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Same modifier-mask derivation as in the handler above: dividing KeyData by &H10000
        ' leaves 1 for Shift, 2 for Control and 4 for Alt, added together when combined.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '入力した全文字を選択状態にする
        If Len(NEAG04_cboTeiSeiYMDGG.Text) > 0 Then
            ' Runs only when the combo holds text. After it, SelectionLength equals the full text
            ' length, so the whole entry is highlighted and the next key overwrites it.
            NEAG04_cboTeiSeiYMDGG.SelectionStart = 0
            NEAG04_cboTeiSeiYMDGG.SelectionLength = Len(NEAG04_cboTeiSeiYMDGG.Text)
        End If
    End Sub

    ''--------------------------------------------------------------------------------
    '' 機能      : 終了ボタン押下処理
    ''
    '' 機能説明  : 終了ボタンクリックでフォームを閉じる
    ''--------------------------------------------------------------------------------
    Private Sub NEAG04_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cmdEnd.Click
        ' Covers both Me.Close and the NEAG00 line. An error raised by either, including one
        ' coming out of the FormClosed handler during Me.Close, is reported in the message box
        ' below.
        On Error GoTo ErrorHandler
        '画面を閉じる
        Me.Close()
        '一覧画面を表示
        NEAG00.Visible = True
        ' Me.Close has already raised FormClosed, which set NEAG00.Visible to True. The assignment
        ' just before this line therefore sets the same property again, so NEAG00 stays shown even
        ' if either of the two assignments is removed.
        Exit Sub

ErrorHandler:
        ' The message names this handler so the reported error can be told apart from the ones
        ' raised by the close and reset handlers.
        MsgBox("NEAG04(NEAG04_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                & " Code=" & Err.Number & vbCrLf _
                & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub
    ''--------------------------------------------------------------------------------
    '' 機能      : トランザクションリセットボタン押下処理
    ''
    '' 機能説明  : リセットボタンをクリックすると、トランザクションをリセットし、
    ''             各テキストボックスをリセットする
    ''--------------------------------------------------------------------------------
    Private Sub NEAG04_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cmdReset.Click
        ' iCtlIndex holds the tab the user was on when Reset was pressed, so the tab loop can
        ' leave the user on that same tab.
        Dim iCtlIndex As Integer
        Dim i As Integer

        ' SelectedIndex is read before the loop changes it. Every later reassignment of
        ' TabStrip1.SelectedIndex depends on this saved value.
        iCtlIndex = TabStrip1.SelectedIndex

        '全タブのコントロールの設定をリセット
        For i = 0 To 3   '全タブのクリア用
            ' The loop bounds assume four tabs, indices 0 to 3. The current tab is skipped, so it
            ' is selected again only by the restore after the loop. For example, if the user is on
            ' tab 2, the loop selects 0, then 1, then 3.
            If i <> iCtlIndex Then
                ' Each assignment actually changes the selection, because the current index was
                ' excluded above. Any code that reacts to a tab change therefore runs once for
                ' each of the other tabs.
                TabStrip1.SelectedIndex = i
            End If
        Next i
        ' Puts the user back on the starting tab. Continuing the example, starting at 2 gives the
        ' selection order 0, 1, 3, 2. If nothing was selected (index -1), the loop selects all
        ' four tabs and this line sets -1 back.
        TabStrip1.SelectedIndex = iCtlIndex

        ' The handler is armed only from here on, so it covers the flag handling and the field
        ' clearing below but not the tab loop above. Once armed, any error jumps to ErrorHandler,
        ' and every field not yet cleared keeps its old value.
        On Error GoTo ErrorHandler

        'INSERT_START 2009/12/14
        '区分が異動の場合、取消された複数券の請求欄を編集可能な状態に戻す
        If g_intTeiseiInfKbn = 3 Then
            ' This branch runs only when g_intTeiseiInfKbn is 3. It calls
            ' NEAG04_SetForeColor(True) and then NEAG04_InitReflection. It has to come before the
            ' flag is overwritten with 1 below, because after that the value 3 can no longer be
            ' tested.
            NEAG04_SetForeColor(True)
            '追加　2012/04/12
            NEAG04_InitReflection()
            '追加　ここまで
        End If
        'INSERT_END 2009/12/14
        g_intTeiseiInfKbn = 1
        ' After a reset, g_intTeiseiInfKbn is always 1, whatever it was before. g_tblJikyuTbl now
        ' refers to a new D5311TBL instance, so later readers of this global see a fresh object
        ' rather than the one filled before the reset.
        g_tblJikyuTbl = New D5311TBL

        ' NEAG04_ColorReset is called on every reset, unlike the two calls in the conditional
        ' branch above. It runs before any field is blanked.
        NEAG04_ColorReset()
        '基本入力タブを初期化
        NEAG04_optSyuuSei.Checked = True
        ' This comes after NEAG04_optSyuuSei is checked. The basic-tab date is split into separate
        ' era, year, month and day combos, and each part is blanked on its own so that no part of
        ' the old date survives.
        NEAG04_cboTeiSeiYMDGG.Text = ""
        NEAG04_cboTeiSeiYMDYY.Text = ""
        NEAG04_cboTeiSeiYMDMM.Text = ""
        NEAG04_cboTeiSeiYMDDD.Text = ""
        ' NEAG04_txtHiHKNNo sits directly on the form, so it is cleared by direct assignment
        ' rather than through a Controls_Renamed lookup.
        NEAG04_txtHiHKNNo.Text = ""
        ' The second basic-tab date also has four combos. Its era combo, NEAG04_cboIDoYMDGG, is
        ' the one given select-all key handling above, and after this line it is empty, so that
        ' handler's length check skips it.
        NEAG04_cboIDoYMDGG.Text = ""
        NEAG04_cboIDoYMDYY.Text = ""
        NEAG04_cboIDoYMDMM.Text = ""
        NEAG04_cboIDoYMDDD.Text = ""
        ' This is the last of the directly referenced fields. The fields below are reached through
        ' Tab11 to Tab14.
        NEAG04_txtKiSaiHKNNo.Text = ""

        '資格適用情報タブを初期化
        '被保険者（フリガナ）
        Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text = ""
        '異動事由
        Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text = ""
        '生年月日（元号）
        Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text = ""
        '生年月日（年）
        Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text = ""
        '生年月日（月）
        Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text = ""
        '生年月日（日）
        Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text = ""
        '性別
        Tab11.Controls_Renamed("NEAG04_cboSex").Text = ""
        '資格取得年月日（元号）
        Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text = ""
        '資格取得年月日（年）
        Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text = ""
        '資格取得年月日（月）
        Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text = ""
        '資格取得年月日（日）
        Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text = ""

        '資格喪失年月日（元号）
        Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text = ""
        '資格喪失年月日（年）
        Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text = ""
        '資格喪失年月日（月）
        Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text = ""
        '資格喪失年月日（日）
        Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text = ""

        '国保記号
        Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text = ""
        '国保世帯番号
        Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text = ""
        '入居施設期間（開始）（元号）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text = ""
        '入居施設期間（開始）（年）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text = ""
        '入居施設期間（開始）（月）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text = ""
        '入居施設期間（開始）（日）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text = ""
        '入居施設期間（終了）（元号）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text = ""
        '入居施設期間（終了）（年）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text = ""
        '入居施設期間（終了）（月）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text = ""
        '入居施設期間（終了）（日）
        Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text = ""
        '差し区分
        Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = ""
        '支援事業所番号
        Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text = ""
        '国保計画期間（開始）（元号）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text = ""
        '国保計画期間（開始）（年）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text = ""
        '国保計画期間（開始）（月）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text = ""
        '国保計画期間（開始）（日）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text = ""
        '国保計画期間（終了）（元号）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text = ""
        '国保計画期間（終了）（年）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text = ""
        '国保計画期間（終了）（月）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text = ""
        '国保計画期間（終了）（日）
        Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text = ""
        '非該当申請区分
        Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = ""
        '申請年月日（元号）
        Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text = ""
        '申請年月日（年）
        Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text = ""
        '申請年月日（月）
        Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text = ""
        '申請年月日（日）
        Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text = ""
        '回数
        Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = ""
        '申請種別
        Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text = ""

        '負担金額情報タブを初期化
        '負担限度額
        Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text = ""
        '負担限度額期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text = ""
        '負担限度額期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text = ""
        '負担限度額期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text = ""
        '負担限度額期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text = ""
        '負担限度額期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text = ""
        '負担限度額期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text = ""
        '負担限度額期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text = ""
        '負担限度額期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text = ""
        '旧措置者一部負担金額
        Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text = ""
        '旧措置者負担金期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text = ""
        '旧措置者負担金期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text = ""
        '旧措置者負担金期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text = ""
        '旧措置者負担金期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text = ""
        '旧措置者負担金期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text = ""
        '旧措置者負担金期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text = ""
        '旧措置者負担金期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text = ""
        '旧措置者負担金期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text = ""
        '標準負担額区分
        Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = ""
        '標準負担額
        Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text = ""
        '標準負担額期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text = ""
        '標準負担額期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text = ""
        '標準負担額期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text = ""
        '標準負担額期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text = ""
        '標準負担額期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text = ""
        '標準負担額期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text = ""
        '標準負担額期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text = ""
        '標準負担額期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text = ""
        '限度額申請区分
        Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = ""
        '利用者負担減免申請
        Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = ""
        '利用者負担減免率
        Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text = ""
        '利用者負担減免期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text = ""
        '利用者負担減免期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text = ""
        '利用者負担減免期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text = ""
        '利用者負担減免期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text = ""
        '利用者負担減免期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text = ""
        '利用者負担減免期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text = ""
        '利用者負担減免期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text = ""
        '利用者負担減免期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text = ""
        '社減期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text = ""
        '社減期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text = ""
        '社減期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text = ""
        '社減期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text = ""
        '社減期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text = ""
        '社減期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text = ""
        '社減期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text = ""
        '社減期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text = ""
        '境界層措置者負担期間（開始）（元号）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text = ""
        '境界層措置者負担期間（開始）（年）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text = ""
        '境界層措置者負担期間（開始）（月）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text = ""
        '境界層措置者負担期間（開始）（日）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text = ""
        '境界層措置者負担期間（終了）（元号）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text = ""
        '境界層措置者負担期間（終了）（年）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text = ""
        '境界層措置者負担期間（終了）（月）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text = ""
        '境界層措置者負担期間（終了）（日）
        Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text = ""

        '入院期間と入院時生活療養・食費
        '入所施設用
        '認定証番号
        Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text = ""
        '自己負担額証明書発行番号
        Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text = ""
        '居宅分
        'INSERT_START 2010/10/14
        '喪失時特例の項目名称変更
        Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = ""
        '開始年月日（年）
        Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = ""
        '喪失事由
        Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = ""
        'INSERT_END 2010/10/14
        '障害者等に係る食費等の減額
        '障害者等に係る食費等の減額（食費等）
        Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text = ""
        '認定証番号
        Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text = ""
        '自己負担額証明書発行番号
        Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text = ""
        '特例
        Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text = ""
        '老齢福祉年金受給者
        Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text = ""
        '高額医療費介護(介護保険分)の特例
        Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text = ""
        '一部負担限度額
        Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text = ""
        '２段階目食費特例
        Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text = ""
        '３段階目食費特例
        Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text = ""
        '期間有効開始年月日（元号）
        Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text = ""
        '期間有効開始年月日（年）
        Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text = ""
        '期間有効開始年月日（月）
        Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text = ""
        '期間有効開始年月日（日）
        Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text = ""
        '期間有効終了年月日（元号）
        Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text = ""
        '期間有効終了年月日（年）
        Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text = ""
        '期間有効終了年月日（月）
        Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text = ""
        '期間有効終了年月日（日）
        Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text = ""
        '第２７条第２号の規定による福祉事務所長の定める率
        Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text = ""
        '期間有効開始年月日（元号）
        Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text = ""
        '期間有効開始年月日（年）
        Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text = ""
        '期間有効開始年月日（月）
        Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text = ""
        '期間有効開始年月日（日）
        Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text = ""
        '期間有効終了年月日（元号）
        Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text = ""
        '期間有効終了年月日（年）
        Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text = ""
        '期間有効終了年月日（月）
        Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text = ""
        '期間有効終了年月日（日）
        Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text = ""
        '小規模居宅サービス利用
        Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = ""

        '予防給付の算定者
        '国保結核の記号
        Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text = ""
        '国保結核の保険者番号
        Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text = ""
        '後期高齢の記号
        Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text = ""
        '後期高齢の保険者番号
        Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text = ""
        '後期高齢の被保険者番号
        Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text = ""
        '予防
        Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = ""
        '期間開始年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text = ""
        '期間開始年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text = ""
        '期間開始年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text = ""
        '期間開始年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text = ""
        '期間終了年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text = ""
        '期間終了年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text = ""
        '期間終了年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text = ""
        '期間終了年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text = ""
        '特例
        '特例開始年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text = ""
        '特例開始年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text = ""
        '特例開始年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text = ""
        '特例開始年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text = ""
        '特例終了年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text = ""
        '特例終了年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text = ""
        '特例終了年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text = ""
        '特例終了年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text = ""
        '居住費（滞在費）施設支給費
        '施設保険者番号
        Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text = ""
        '適用区分
        Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = ""
        'INSERT_START 2009/03/13
        '入院 (理由書のある場合のみ表示)   (病院、診療所に入院)
        '入院
        '期間有効開始年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text = ""
        '期間有効開始年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text = ""
        '期間有効開始年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text = ""
        '期間有効開始年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text = ""
        '期間有効終了年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text = ""
        '期間有効終了年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text = ""
        '期間有効終了年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text = ""
        '期間有効終了年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text = ""
        '三割判定用入院
        '判定開始年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text = ""
        '判定開始年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text = ""
        '判定開始年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text = ""
        '判定開始年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text = ""
        '判定終了年月日（元号）
        Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text = ""
        '判定終了年月日（年）
        Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text = ""
        '判定終了年月日（月）
        Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text = ""
        '判定終了年月日（日）
        Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text = ""
        'INSERT_START 16/06/30
        'マイナンバー対応画面項目追加
        '郵便番号
        Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text = ""
        '郵便番号
        Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text = ""

        ' Each name passed to Controls_Renamed must match a control in the tab container it is
        ' called on. For example, NEAG04_cboSyokiboKyotakuServiceRiyo is looked up on Tab12 even
        ' though it is listed among the Tab13 fields. The fields are cleared strictly in written
        ' order, so if one lookup or assignment fails, every field after it keeps its previous
        ' text. This Exit Sub keeps a successful reset from falling into the error block.
        Exit Sub
' Only errors raised after On Error GoTo ErrorHandler land here. When that happens, the flag and
' table may already have been reset while some fields are still filled.
ErrorHandler:
        ' The error is reported with its number and description and is not rethrown. No cleanup is
        ' attempted, so the form keeps whatever partial reset state it had reached.
        MsgBox("NEAG04(NEAG04_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                & " Code=" & Err.Number & vbCrLf _
                & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub
End Class
