' Implements a search screen over the D5311_受給者台帳 table through ODBC. The search button validates
' the input controls in screen order and copies accepted values into KensakuJyuuKen. It then
' passes InitializeThreadProc to a NEAG42 dialog's ShowProgress; that routine calls
' NEAG41_GetJukyushaDaichou, which builds a parameterized SELECT and copies the rows into a
' display table stored in the public workDataTable. NEAG43 is then shown modally, and afterwards
' workDataTable and _exception are cleared so each search starts fresh. The remaining handlers
' fill the combo boxes, move focus on Enter, select combo text after typing, and highlight failed
' fields.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Public Class NEAG41
#Region "プロパティ変数"
    ''' <summary>
    ''' Holds the progress dialog only while a search is running. InitializeProgressStep and
    ''' InitializeThreadProc report through it, and it is disposed and set to Nothing as soon as
    ''' ShowProgress returns.
    ''' </summary>
    Private _progressForm As NEAG42
#End Region

#Region "変更履歴"

    ' 変更日     : 2014/12/18
    ' 変更理由   : 要望事項 No.68 生年月日の扱いを改める
    '              要望事項 No.75	多情報検索業務：検索項目の統一
    '              問題事項 No.176 COBOL検索具合に合せる
    '              問題事項 No.177 COBOL検索具合に合せる

    '変更日       ：2017/05/30
    '変更理由     ：普通徴収対応

#End Region

#Region "構造体定義"
    ''' <summary>
    ''' Search conditions captured by NEAG41_InputCheck. An empty or Nothing string field means that
    ''' condition is left out of the WHERE clause altogether.
    ''' </summary>
    Public Structure KSKJYUUKEN
        Dim strKiSaiHKNNo As String '証記載保険者番号
        Dim strHKNNo As String '被保険者番号
        ''' <summary>
        ''' Stored with a trailing "%" so it acts as a prefix pattern for the LIKE condition.
        ''' </summary>
        Dim strHiHKNKaNa As String '被保険者氏名カナ
        Dim strBirthday As String '生年月日
        ''' <summary>
        ''' Code extracted from the care-level combo text; validation requires it to be exactly two
        ''' characters when the combo is not blank.
        ''' </summary>
        Dim strYoKaiGKBN As String '要介護状態区分
        Dim strIDoYMD As String '異動年月日
        ''' <summary>
        ''' Set to "1" or "0" from NEAG41_chkSaisin; the query builder reads the checkbox itself
        ''' when deciding on the latest-date join.
        ''' </summary>
        Dim strSaiSinData As String '最新データのみ
        ''' <summary>
        ''' Set to "1" or "0" from NEAG41_chkEndOmit; the query builder reads the checkbox itself
        ''' when adding the exclusion condition.
        ''' </summary>
        Dim strEndOmit As String '受給者終了除外
    End Structure
#End Region

#Region "変数宣言"
    ''' <summary>
    ''' Receives the search result (Nothing if the search was cancelled). It is disposed in the
    ''' search button's Finally block and on FormClosed, so it only holds data while NEAG43 is being
    ''' shown.
    ''' </summary>
    Public workDataTable As DataTable '受給者台帳用DataTable
    ''' <summary>
    ''' Reset to Nothing and refilled on every validation, then passed by value to the query.
    ''' </summary>
    Public KensakuJyuuKen As KSKJYUUKEN '検索条件
#End Region

#Region "定数宣言"
    ''' <summary>
    ''' Carries an exception out of InitializeThreadProc to the search button handler, which
    ''' rethrows it once the progress dialog has closed. Its Finally block clears it so a later
    ''' search does not see a stale error.
    ''' </summary>
    Private _exception As Exception ' 例外
    ''' <summary>
    ''' Used as the prefix of this form's error messages.
    ''' </summary>
    Private Const GAMEN_ID = "NEAG41"
#End Region

#Region "フォームロード処理　NEAG41_Load"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : フォームロード時の処理を行う
    '引数      : 
    '戻り値    : なし
    '機能説明  : フォームロード時に画面項目をセットする。
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Private Sub NEAG41_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The global era list is rebuilt from the "/"-separated g_strNengou. NEAG41_InputCheck
            ' later requires the era combo text to match one of these entries, so this load must
            ' run before any search.
            g_arrNengou = Split(g_strNengou, "/", , vbBinaryCompare)
            Dim i As Integer

            For i = 0 To UBound(g_arrNengou)
                NEAG41_cboBirthdayGG.Items.Add(g_arrNengou(i))
            Next

            For i = 0 To UBound(g_arrNengou)
                NEAG41_cboIDoYMDGG.Items.Add(g_arrNengou(i))
            Next

            'ｺﾝﾎﾞﾎﾞｯｸｽ(生年月日年月日)
            NEA_Comn.NEA_DateLoad(NEAG41_cboBirthdayYY, NEAG41_cboBirthdayMM, NEAG41_cboBirthdayDD)
            'ｺﾝﾎﾞﾎﾞｯｸｽ(異動年月日年月日)
            NEA_Comn.NEA_DateLoad(NEAG41_cboIDoYMDYY, NEAG41_cboIDoYMDMM, NEAG41_cboIDoYMDDD)

            ' Care-level items come from NEAG04.arrYoKaiGKBN; the validator later extracts a code
            ' from the chosen item's text.
            For i = 0 To UBound(NEAG04.arrYoKaiGKBN)
                NEAG41_cboYoKaiGKBN.Items.Add(NEAG04.arrYoKaiGKBN(i))
            Next

        Catch ex As Exception
            '例外が発生した時の処理
            Dim rslt As String
            ' A load error is reported, but the form stays open with whatever items were added
            ' before the failure.
            rslt = String.Format("{0}(NEAG41_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={1}" & vbCrLf & " Reason={2}", GAMEN_ID, Err.Number, Err.Description)
            MessageBox.Show(rslt, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "検索ボタンクリック　NEAG41_Click"
    ''' <summary>
    ''' Order matters here: reset highlights, validate into KensakuJyuuKen, run the query behind the
    ''' progress dialog, rethrow any captured error, then show NEAG43 while workDataTable holds the
    ''' result.
    ''' </summary>
    Private Sub NEAG41_cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG41_cmdSearch.Click
        Const FUNCTIONNAME As String = "NEAG41_cmdSearch_Click"
        Dim strMsgText As String '入力チェック用エラー番号を取得
        Dim blnFlag As Boolean '入力チェック用フラグ
        Dim strCkPot As String

        Try

            strCkPot = ""
            ' Colors are reset before checking so that only the field failing in this attempt
            ' stays highlighted.
            Call NEAG41_ColorReset()

            '入力項目チェック
            blnFlag = NEAG41_InputCheck(strCkPot)
            ' On failure, NEAG41_InputCheck has already highlighted and focused the first failing
            ' field; only the general warning remains to be shown.
            If blnFlag = False Then
                strMsgText = "入力された項目にエラーがあります。" & vbCrLf &
                             "入力された項目を確認し、もう一度入力してください。"

                MessageBox.Show(strMsgText, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub inside the Try still runs the Finally block below.
                Exit Sub
            End If

            workDataTable = New DataTable

            _progressForm = New NEAG42
            ' ShowProgress is given InitializeThreadProc as its work routine. A Cancel result
            ' skips the result dialog.
            Dim result As DialogResult = _progressForm.ShowProgress(MdiParent, AddressOf InitializeThreadProc, "")
            _progressForm.Dispose()
            _progressForm = Nothing

            If result = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' Errors from the query were captured rather than thrown across the progress dialog.
            ' They are rethrown here so they reach the Catch below, which stays silent for them
            ' because NEAG41_GetJukyushaDaichou already showed a message box.
            If Not _exception Is Nothing Then
                Throw _exception
            End If

            ' NEAG43 is used through its default instance. Setting it to Nothing after Dispose
            ' makes the next search get a fresh instance.
            NEAG43.ShowDialog()
            NEAG43.Dispose()
            NEAG43 = Nothing

            '終了の場合はフォームを閉じる
            If g_intTeiseiInfKbn = 2 Then
                ' When g_intTeiseiInfKbn is 2 after the result dialog returns, this search form
                ' closes as well.
                Me.Close()
            End If


        Catch ex As Exception
            '例外が発生した時の処理
            If _exception Is Nothing Then
                ' Only errors raised in this handler itself are shown here; errors carried in
                ' _exception had their message box shown earlier.
                Dim rslt As String
                rslt = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={2}" & vbCrLf & " Reason={3}", GAMEN_ID, FUNCTIONNAME, Err.Number, Err.Description)
                MessageBox.Show(rslt, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' Cleared on every path, including validation failure and cancel, so the next search
            ' starts with no pending error.
            _exception = Nothing

            ' Releases the result table once NEAG43 is done with it, or whatever table remains
            ' after a cancel or error.
            If Not workDataTable Is Nothing Then
                workDataTable.Dispose()
                workDataTable = Nothing
            End If

            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Sub
#End Region

#Region "InitializeProgressStep 受給者台帳検索進捗"
    ''' <summary>
    ''' Converts a position within minimum..maximum into a percentage: percent =
    ''' 100*(value-minimum)/(maximum-minimum), with the Double result rounded to Integer on
    ''' assignment. The search loop calls it with (i, 0, rowCount). For 8 rows this gives 0, 12
    ''' (12.5 rounds to even), 25, 38, 50, 62, 75, 88, so 100 is never reached from the loop;
    ''' ProgressFinish ends the dialog instead.
    ''' </summary>
    Private Sub InitializeProgressStep(value As Integer, minimum As Integer, maximum As Integer)
        Dim percent As Integer

        ' Equal bounds would divide by zero, so no update is sent in that case.
        If minimum <> maximum Then
            percent = (100 * (value - minimum)) / (maximum - minimum)

            ' Skips the update if the dialog is already being disposed or has been disposed.
            If Not (_progressForm.Disposing Or _progressForm.IsDisposed) Then
                _progressForm.ProgressStep(percent, Nothing)
            End If
        End If
    End Sub
#End Region

#Region "InitializeThreadProc スレッド処理"
    ''' <summary>
    ''' Work routine handed to ShowProgress. It runs the query with the current KensakuJyuuKen and
    ''' stores the table in workDataTable. Any exception is kept in _exception rather than allowed
    ''' to escape. ProgressFinish is called whenever the search was not cancelled, including after
    ''' an error, so the dialog closes either way.
    ''' </summary>
    Public Sub InitializeThreadProc(status As ProgressThreadStatus)
        Try
            workDataTable = NEAG41_GetJukyushaDaichou(KensakuJyuuKen, status, AddressOf InitializeProgressStep)
        Catch e As Exception
            _exception = e
        End Try

        If Not status.Canceled Then
            _progressForm.ProgressFinish()
        End If


    End Sub
#End Region

#Region "受給者台帳検索処理"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : 入力内容にしたがって、受給者台帳からデータを取得し、DataTableに格納する。
    '引数      : KensakuJyuuKen - 検索条件
    '            status - 進捗スレッドの状態
    '            progressStep - 進捗通知
    '
    '戻り値    : 処理結果を格納したDataTable
    '機能説明  : 入力内容にしたがって、D5311_受給者台帳からデータを取得し、DataTableに格納する
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Public Function NEAG41_GetJukyushaDaichou(ByVal KensakuJyuuKen As KSKJYUUKEN, ByVal status As ProgressThreadStatus, ByVal progressStep As ProgressStepDelegate) As DataTable
        ' Builds its SQL from KensakuJyuuKen plus the two checkboxes. It returns Nothing if
        ' cancelled midway, an empty six-column table if nothing matches, and otherwise one
        ' display row per fetched row in query order.
        Dim objDS As New DataSet
        Dim objODA As New System.Data.Odbc.OdbcDataAdapter
        Dim objODC As System.Data.Odbc.OdbcCommand = Nothing
        Dim dttWork As DataTable
        Dim dtbResult As New DataTable

        Try
            Dim sSQL As New System.Text.StringBuilder
            Dim SQLwhere As New System.Text.StringBuilder
            SQLwhere.Length = 0


            '履歴区分チェック 
            sSQL.Append(" SELECT A.氏名カナ,A.被保険者番号,A.異動年月日,A.証記載保険者番号,A.保険者番号  ")
            sSQL.Append("FROM D5311_受給者台帳 A ")


            ' The inner join keeps, for each insurer number and insured number pair, only rows
            ' whose 異動年月日 equals that pair's maximum. A person with rows on three different dates
            ' keeps one row; two rows sharing the latest date are both kept.
            If NEAG41_chkSaisin.Checked Then
                sSQL.Append(" INNER JOIN (SELECT 保険者番号,被保険者番号,MAX(異動年月日) AS 最大異動年月日 FROM D5311_受給者台帳 GROUP BY 保険者番号,被保険者番号) B ")
                sSQL.Append(" ON A.保険者番号 = B.保険者番号 AND  A.被保険者番号 = B.被保険者番号 AND A.異動年月日 = B.最大異動年月日 ")
            End If

            '証記載保険者番号
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strKiSaiHKNNo) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    ' Each present condition adds one "?" placeholder, opening with WHERE for the
                    ' first and AND for the rest. ODBC binds these by position, so the parameter
                    ' block below must add values under the same conditions and in this same
                    ' order.
                    SQLwhere.Append(" WHERE A.証記載保険者番号 = ? ")
                Else
                    SQLwhere.Append(" AND A.証記載保険者番号 = ? ")
                End If
            End If
            '被保険者番号
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strHKNNo) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    SQLwhere.Append(" WHERE A.被保険者番号 = ? ")
                Else
                    SQLwhere.Append(" AND A.被保険者番号 = ? ")
                End If
            End If
            '検索項目「被保険者氏名カナ」
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strHiHKNKaNa) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then

                    ' The stored kana ends in "%", so this is a prefix match. For example,
                    ' entering ヤマ finds every name starting with ヤマ.
                    SQLwhere.Append(" WHERE A.氏名カナ LIKE ? ")
                Else
                    SQLwhere.Append(" AND A.氏名カナ LIKE ? ")
                End If

            End If
            '検索項目「生年月日」
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strBirthday) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    SQLwhere.Append(" WHERE A.生年月日 = ? ")
                Else
                    SQLwhere.Append(" AND A.生年月日 = ? ")
                End If
            End If
            ' 要介護区分
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strYoKaiGKBN) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    SQLwhere.Append(" WHERE A.要介護区分 = ? ")
                Else
                    SQLwhere.Append(" AND A.要介護区分 = ? ")
                End If
            End If
            '検索項目「異動年月日」
            If Not String.IsNullOrEmpty(KensakuJyuuKen.strIDoYMD) Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    ' This placeholder is bound as an integer below; every other placeholder is
                    ' bound as VarChar.
                    SQLwhere.Append(" WHERE A.異動年月日 = ? ")
                Else
                    SQLwhere.Append(" AND A.異動年月日 = ? ")
                End If
            End If

            ' 終了受給者除外
            If NEAG41_chkEndOmit.Checked Then
                '条件により、WHERE句を設定する
                If SQLwhere.Length = 0 Then
                    ' Rows whose 異動区分 is '3' are dropped. Under SQL comparison rules, a NULL 異動区分
                    ' also fails <> and is dropped. This condition is a literal and takes no
                    ' parameter, so it does not affect the binding order.
                    SQLwhere.Append(" WHERE A.異動区分 <> '3'")
                Else
                    SQLwhere.Append(" AND A.異動区分 <> '3'")
                End If
            End If

            sSQL.Append(SQLwhere) '条件数字文を追加
            ' Sorting keeps each person's rows together in date order, and the copy loop below
            ' preserves this order.
            sSQL.Append(" ORDER BY A.保険者番号, A.被保険者番号, A.異動年月日 ")


            Try
                '受給者台帳で対象のレコードを検索


                Using conn As New OdbcConnection("DSN=HCAJukyuusha")
                    ' The DSN names an ODBC data source configured on the machine. Using closes
                    ' the connection even if Fill throws.
                    conn.Open()
                    objODC = New OdbcCommand(sSQL.ToString, conn)

                    objODA.SelectCommand = objODC
                    'パラメータを設定
                    'SQL文のパラメータ
                    '証記載保険者番号
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strKiSaiHKNNo) Then
                        ' Names given to parameters are not matched against "?" placeholders; only
                        ' the order of the Add calls matters, and it mirrors the WHERE clause
                        ' built above.
                        DirectCast(objODC.Parameters.Add("@証記載保険者番号", OdbcType.VarChar), System.Data.Odbc.OdbcParameter).Value = KensakuJyuuKen.strKiSaiHKNNo
                    End If
                    '被保険者番号
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strHKNNo) Then
                        DirectCast(objODC.Parameters.Add("@被保険者番号", OdbcType.VarChar), System.Data.Odbc.OdbcParameter).Value = KensakuJyuuKen.strHKNNo
                    End If
                    '検索項目「被保険者氏名カナ」
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strHiHKNKaNa) Then
                        DirectCast(objODC.Parameters.Add("@氏名カナ", OdbcType.VarChar), System.Data.Odbc.OdbcParameter).Value = KensakuJyuuKen.strHiHKNKaNa
                    End If
                    '検索項目「生年月日」
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strBirthday) Then
                        DirectCast(objODC.Parameters.Add("@生年月日", OdbcType.VarChar), System.Data.Odbc.OdbcParameter).Value = KensakuJyuuKen.strBirthday
                    End If
                    '要介護区分
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strYoKaiGKBN) Then
                        DirectCast(objODC.Parameters.Add("@要介護区分", OdbcType.VarChar), System.Data.Odbc.OdbcParameter).Value = KensakuJyuuKen.strYoKaiGKBN
                    End If
                    '検索項目「異動年月日」
                    If Not String.IsNullOrEmpty(KensakuJyuuKen.strIDoYMD) Then
                        ' Convert.ToInt32 throws on non-numeric text. That error lands in the
                        ' Catch below like any other query failure.
                        DirectCast(objODC.Parameters.Add("@異動年月日", OdbcType.Int), System.Data.Odbc.OdbcParameter).Value = Convert.ToInt32(KensakuJyuuKen.strIDoYMD)
                    End If

                    'DataSetで取得（バインド変数の型を指定する場合はこちら）
                    objODA.Fill(objDS)

                    conn.Close()
                End Using

            Catch ex As Exception
                ' The error is shown here, then a new exception is thrown whose message is exactly
                ' the fixed text that the outer Catch compares against. That lets the outer Catch
                ' pass it on without showing a second message box.
                Dim ErrorMsg = String.Format("受給者台帳検索処理でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={0}" & vbCrLf & " Reason={1}", Err.Number, Err.Description)
                MessageBox.Show(ErrorMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Throw New Exception("受給者台帳検索処理でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={0}" & vbCrLf & " Reason={1}")
            End Try

            '画面表示用DataTableに列を追加していく
            dtbResult.Columns.Add("被保険者氏名ｶﾅ")
            ' All six display columns are added without a type, so they are String columns. 異動年月日
            ' receives the era-formatted date, and 異動年月日_西暦 keeps the raw stored value.
            dtbResult.Columns.Add("被保険者番号")
            dtbResult.Columns.Add("異動年月日")
            dtbResult.Columns.Add("証記載保険者番号")
            dtbResult.Columns.Add("保険者番号")
            dtbResult.Columns.Add("異動年月日_西暦")

            'レコード数0の場合処理終了
            If objDS.Tables(0).Rows.Count = 0 Then
                ' With no rows, the table is still returned with its columns, so the caller gets
                ' the column layout with zero rows.
                Return dtbResult
            End If

            dttWork = objDS.Tables(0)

            For i As Integer = 0 To dttWork.Rows.Count - 1

                ' A cancel discards the rows copied so far and returns Nothing.
                If status.Canceled Then Return Nothing

                If Not progressStep Is Nothing Then
                    ' Reports progress before each row is copied, so the last report is for row
                    ' count minus one.
                    progressStep.Invoke(i, 0, dttWork.Rows.Count)
                End If

                '件数分データセット
                Dim newDataRow As System.Data.DataRow = dtbResult.NewRow

                '被保険者氏名ｶﾅ
                newDataRow("被保険者氏名ｶﾅ") = dttWork.Rows(i)("氏名カナ").ToString
                '被保険者番号
                newDataRow("被保険者番号") = dttWork.Rows(i)("被保険者番号").ToString

                '異動年月日
                newDataRow("異動年月日") = ToJapaneseTime(dttWork.Rows(i)("異動年月日").ToString)

                '証記載保険者番号
                newDataRow("証記載保険者番号") = dttWork.Rows(i)("証記載保険者番号").ToString
                '保険者番号
                newDataRow("保険者番号") = dttWork.Rows(i)("保険者番号").ToString

                ' The raw value is kept beside the era-formatted one. An unparsable value makes
                ' ToJapaneseTime throw, which ends the whole search through the outer Catch.
                newDataRow("異動年月日_西暦") = dttWork.Rows(i)("異動年月日").ToString

                dtbResult.Rows.Add(newDataRow)
            Next

        Catch ex As Exception
            'スロー以外の場合、エラーメッセージを表示する
            If ex.Message.Equals("受給者台帳検索処理でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={0}" & vbCrLf & " Reason={1}") Then
                ' Recognized by its exact message text: this query error was already shown, so it
                ' is rethrown unchanged.
                Throw ex
            Else
                ' Any other failure, such as a date that cannot be formatted, gets its own message
                ' box and then a new exception for the caller.
                Dim ErrorMsg As String = String.Format("{0}(NEAG41_GetJukyushaDaichou関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={1}" & vbCrLf & " Reason={2}", GAMEN_ID, Err.Number, Err.Description)
                MessageBox.Show(ErrorMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Throw New Exception("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={2}" & vbCrLf & " Reason={3}")
            End If

        End Try

        Return dtbResult
    End Function
#End Region

#Region "入力項目チェック　NEAG41_InputCheck"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : 入力チェック、返り状態復元
    '引数      : 
    '戻り値    : Boolean
    '機能説明  : 入力チェック、返り状態復元
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Private Function NEAG41_InputCheck(ByRef strCkPot As String) As Boolean

        ' Validates fields in screen order and stops at the first failure. It highlights that
        ' field and names it in strCkPot, with a date group given as four names joined by "&".
        ' Each value is copied into KensakuJyuuKen only after its own check passes.
        Dim blnFlag As Boolean

        NEAG41_InputCheck = True
        Try

            ' Resetting to Nothing first stops values from a previous search leaking into this
            ' one. After an early failure the later fields stay Nothing, and the caller does not
            ' run a search in that case.
            KensakuJyuuKen = Nothing
            '証記載保険者番号
            If Not NEAG41_TextBox_Check(NEAG41_txtKiSaiHKNNo, 6, "1") Then
                strCkPot = "NEAG41_txtKiSaiHKNNo"
                Call NEAG41_ColorSet(strCkPot)
                NEAG41_InputCheck = False
                Exit Function
            End If
            KensakuJyuuKen.strKiSaiHKNNo = NEAG41_txtKiSaiHKNNo.Text
            '被保険者番号
            If Not NEAG41_TextBox_Check(NEAG41_txtHiHKNNo, 10, "1") Then
                strCkPot = "NEAG41_txtHiHKNNo"
                Call NEAG41_ColorSet(strCkPot)
                NEAG41_InputCheck = False
                Exit Function
            End If
            KensakuJyuuKen.strHKNNo = NEAG41_txtHiHKNNo.Text
            '被保険者氏名ｶﾅ
            If Not NEAG41_TextBox_Check(NEAG41_txtHiHKNKaNa, 25, "2") Then
                strCkPot = "NEAG41_txtHiHKNKaNa"
                Call NEAG41_ColorSet(strCkPot)
                NEAG41_InputCheck = False
                Exit Function
            End If
            ' The "%" appended just after this turns the stored kana into a LIKE prefix pattern; a
            ' blank entry stays empty and adds no condition.
            KensakuJyuuKen.strHiHKNKaNa = NEAG41_txtHiHKNKaNa.Text

            '入力されカタカナの文字に対して検索できるため、検索用文字列「%」を連結
            If KensakuJyuuKen.strHiHKNKaNa.Length > 0 Then KensakuJyuuKen.strHiHKNKaNa = KensakuJyuuKen.strHiHKNKaNa & "%"
            '生年月日
            If NEAG41_cboBirthdayGG.Text.Trim.Length = 0 And _
               NEAG41_cboBirthdayYY.Text.Trim.Length = 0 And _
               NEAG41_cboBirthdayMM.Text.Trim.Length = 0 And _
               NEAG41_cboBirthdayDD.Text.Trim.Length = 0 Then
                ' All four birthday combos blank means no birthday condition at all.
                KensakuJyuuKen.strBirthday = ""
            Else
                blnFlag = False

                ' The era text must equal one of the g_arrNengou entries after trimming. A partly
                ' filled group whose era is not in that list fails here without calling the date
                ' check.
                For i As Integer = 0 To g_arrNengou.Length - 1
                    If NEAG41_cboBirthdayGG.Text.Trim = g_arrNengou(i) Then
                        blnFlag = True
                        Exit For
                    End If
                Next

                If blnFlag = True Then
                    ' The whole four-combo group is highlighted when the combination is not a
                    ' valid date.
                    If NEAG41_Date_Check(NEAG41_cboBirthdayGG, _
                                         NEAG41_cboBirthdayYY, _
                                         NEAG41_cboBirthdayMM, _
                                         NEAG41_cboBirthdayDD) = False Then
                        strCkPot = "NEAG41_cboBirthdayGG&NEAG41_cboBirthdayYY&NEAG41_cboBirthdayMM&NEAG41_cboBirthdayDD"
                        Call NEAG41_ColorSet(strCkPot)
                        NEAG41_InputCheck = False
                        Exit Function
                    End If
                Else
                    strCkPot = "NEAG41_cboBirthdayGG&NEAG41_cboBirthdayYY&NEAG41_cboBirthdayMM&NEAG41_cboBirthdayDD"
                    Call NEAG41_ColorSet(strCkPot)
                    NEAG41_InputCheck = False
                    Exit Function
                End If
                ' The era value and the YY/MM/DD texts are converted by NEAG04_GetTYMD, and the
                ' result is the value bound to the 生年月日 parameter.
                KensakuJyuuKen.strBirthday = NEAG04.NEAG04_GetTYMD( _
                                               NEA_Comn.NEA_GetValue(NEAG41_cboBirthdayGG.Text, 2), _
                                               (NEAG41_cboBirthdayYY.Text), _
                                               (NEAG41_cboBirthdayMM.Text), _
                                               (NEAG41_cboBirthdayDD.Text) _
                                             )

            End If
            '要介護状態区分
            If Not NEAG41_YoKaiGKBN_Check(NEAG41_cboYoKaiGKBN) Then
                strCkPot = "NEAG41_cboYoKaiGKBN"
                Call NEAG41_ColorSet(strCkPot)
                NEAG41_InputCheck = False
                Exit Function
            End If
            ' Uses the same NEA_GetValue(text, 1) extraction that NEAG41_YoKaiGKBN_Check
            ' validated.
            KensakuJyuuKen.strYoKaiGKBN = NEA_Comn.NEA_GetValue(NEAG41_cboYoKaiGKBN.Text, 1)
            '異動年月日
            If NEAG41_cboIDoYMDGG.Text.Trim.Length = 0 And _
               NEAG41_cboIDoYMDYY.Text.Trim.Length = 0 And _
               NEAG41_cboIDoYMDMM.Text.Trim.Length = 0 And _
               NEAG41_cboIDoYMDDD.Text.Trim.Length = 0 Then
                ' All four move-date combos blank, which is also the state forced by checking
                ' latest-only, means no move-date condition.
                KensakuJyuuKen.strIDoYMD = ""
            Else
                blnFlag = False

                ' Same era-membership rule as for the birthday group.
                For i As Integer = 0 To g_arrNengou.Length - 1
                    If NEAG41_cboIDoYMDGG.Text.Trim = g_arrNengou(i) Then
                        blnFlag = True
                        Exit For
                    End If
                Next

                If blnFlag = True Then
                    If NEAG41_Date_Check(NEAG41_cboIDoYMDGG, _
                                         NEAG41_cboIDoYMDYY, NEAG41_cboIDoYMDMM, _
                                         NEAG41_cboIDoYMDDD) = False Then
                        strCkPot = "NEAG41_cboIDoYMDGG&NEAG41_cboIDoYMDYY&NEAG41_cboIDoYMDMM&NEAG41_cboIDoYMDDD"
                        Call NEAG41_ColorSet(strCkPot)
                        NEAG41_InputCheck = False
                        Exit Function
                    End If
                Else
                    strCkPot = "NEAG41_cboIDoYMDGG&NEAG41_cboIDoYMDYY&NEAG41_cboIDoYMDMM&NEAG41_cboIDoYMDDD"
                    Call NEAG41_ColorSet(strCkPot)
                    NEAG41_InputCheck = False
                    Exit Function
                End If

                ' This value is later passed through Convert.ToInt32 for the integer parameter, so
                ' it must be numeric text.
                KensakuJyuuKen.strIDoYMD = NEAG04.NEAG04_GetTYMD( _
                                               NEA_Comn.NEA_GetValue(NEAG41_cboIDoYMDGG.Text, 2), _
                                               (NEAG41_cboIDoYMDYY.Text), _
                                               (NEAG41_cboIDoYMDMM.Text), _
                                               (NEAG41_cboIDoYMDDD.Text))

            End If

            ' Stored as "1" or "0"; the query itself rereads the checkboxes.
            If NEAG41_chkSaisin.Checked Then
                KensakuJyuuKen.strSaiSinData = "1"
            Else
                KensakuJyuuKen.strSaiSinData = "0"
            End If

            If NEAG41_chkEndOmit.Checked Then
                KensakuJyuuKen.strEndOmit = "1"
            Else
                KensakuJyuuKen.strEndOmit = "0"
            End If

        Catch ex As Exception
            '例外が発生した時の処理
            Dim rslt As String
            rslt = String.Format("{0}(NEAG41_InputCheck関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={1}" & vbCrLf & " Reason={2}", GAMEN_ID, Err.Number, Err.Description)
            MessageBox.Show(rslt, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An unexpected error is reported and treated as a failed check, so the caller also
            ' shows its general warning and does not search.
            NEAG41_InputCheck = False
        End Try
    End Function
#End Region

#Region "NEAG41_TextBox_Check　文字数チェック・全角２バイトチェック"
    ''' <summary>
    ''' Empty text passes because the field is optional. Otherwise the character check runs before
    ''' the length check, and either one failing returns False. Whitespace-only text is not "" and
    ''' so reaches the checks: with flag "1" it passes the character check but fails the
    ''' exact-length check.
    ''' </summary>
    Public Function NEAG41_TextBox_Check( _
                                ByVal txtText As System.Windows.Forms.TextBox, _
                                ByVal intLength As Integer, _
                                ByVal sCheckFlag As String _
                                ) As Boolean

        If txtText.Text = "" Then
            'テキストの内容はない場合
            ' Trueを返す
            NEAG41_TextBox_Check = True
            Exit Function
        End If

        If Not NEAG41_HankakuEisuji_Check(txtText.Text, sCheckFlag) Then
            NEAG41_TextBox_Check = False
            Exit Function
        End If

        If Not NEAG41_Length_Check(txtText, intLength, sCheckFlag) Then
            NEAG41_TextBox_Check = False
            Exit Function
        End If

        NEAG41_TextBox_Check = True
    End Function
#End Region

#Region "NEAG41_HankakuEisuji_Check　文字数チェック"
    ''' <summary>
    ''' Flag "1" accepts blank text and otherwise defers to NEAP01_isEnNumber on the upper-cased
    ''' text. Flag "2" passes only when the character count equals the byte count under
    ''' Encoding.Default, meaning every character takes one byte. For example, three characters with
    ''' one double-byte character give 4 bytes against 3 characters and fail. Any other flag leaves
    ''' the result False.
    ''' </summary>
    Public Function NEAG41_HankakuEisuji_Check( _
                                ByVal strContentName As String, _
                                ByVal sCheckFlag As String _
                               ) As Boolean

        Select Case sCheckFlag
            Case "1" '半角英数字チェック

                '未入力の場合
                If strContentName.Trim.Length = 0 Then
                    NEAG41_HankakuEisuji_Check = True
                    Exit Function
                End If
                '入力がある場合、半角か全角チェックする
                NEAG41_HankakuEisuji_Check = NEAP01_isEnNumber(strContentName.ToUpper())
            Case "2" '全角２バイトチェック
                If strContentName.Length <> System.Text.Encoding.Default.GetByteCount(strContentName) Then
                    NEAG41_HankakuEisuji_Check = False
                    Exit Function
                End If
                NEAG41_HankakuEisuji_Check = True
        End Select
    End Function
#End Region

#Region "NEAG41_Length_Check　文字数チェック"
    ''' <summary>
    ''' Flag "1" needs the trimmed length to equal intLength exactly, so 5 characters against 6
    ''' fails. Flag "2" needs the untrimmed length to be at most intLength. Any other flag leaves
    ''' the result False.
    ''' </summary>
    Public Function NEAG41_Length_Check( _
                                ByVal txtText As System.Windows.Forms.TextBox, _
                                ByVal intLength As Integer, _
                                ByVal sCheckFlag As String _
                               ) As Boolean

        Select Case sCheckFlag
            Case "1" '半角チェック
                If Len(txtText.Text.Trim) = intLength Then
                    NEAG41_Length_Check = True
                Else
                    NEAG41_Length_Check = False
                End If
            Case "2" ' 全角２バイトチェック
                If Len(txtText.Text) <= intLength Then
                    NEAG41_Length_Check = True
                Else
                    NEAG41_Length_Check = False
                End If
        End Select
    End Function
#End Region

#Region "日付存在チェック　NEAG41_Date_Check"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : 日付の存在チェック
    '引数      : 
    '戻り値    : Boolean
    '機能説明  : 入力チェック、返り状態復元
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Public Function NEAG41_Date_Check( _
                        ByVal cmbYMDGG As System.Windows.Forms.ComboBox, _
                        ByVal cmbYMDYY As System.Windows.Forms.ComboBox, _
                        ByVal cmbYMDMM As System.Windows.Forms.ComboBox, _
                        ByVal cmbYMDDD As System.Windows.Forms.ComboBox _
                                     ) As Boolean

        ' Joins the era value from NEA_GetValue(text, 2) with YY/MM/DD as era/YY/MM/DD and treats
        ' an empty result from NEAG00.FormatDate as an invalid date.
        Dim strGengou As String
        Dim strTmp As String

        Try
            strGengou = NEA_Comn.NEA_GetValue(cmbYMDGG.Text, 2)

            ' When all four combos are blank, the test is skipped and the method passes.
            If cmbYMDGG.Text <> "" Or cmbYMDYY.Text <> "" Or cmbYMDMM.Text <> "" Or cmbYMDDD.Text <> "" Then
                strTmp = NEAG00.FormatDate(strGengou & "/" & cmbYMDYY.Text & "/" & _
                                           cmbYMDMM.Text & "/" & cmbYMDDD.Text, "yyyy/MM/dd")
                If strTmp.Length = 0 Then
                    NEAG41_Date_Check = False
                    Exit Function
                End If
            End If
        Catch ex As Exception
            '例外が発生した時の処理
            Dim rslt As String
            rslt = String.Format("{0}(NEAG41_Date_Check関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={1}" & vbCrLf & " Reason={2}", GAMEN_ID, Err.Number, Err.Description)
            MessageBox.Show(rslt, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An exception is reported and counted as an invalid date.
            NEAG41_Date_Check = False
            Exit Function
        End Try

        NEAG41_Date_Check = True

    End Function
#End Region

#Region "入力チェック　NEAG41_YoKaiGKBN_Check"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : 要介護状態区分正常チェック、返り状態復元
    '引数      : 
    '戻り値    : Boolean
    '機能説明  : 入力チェック、返り状態復元
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Public Function NEAG41_YoKaiGKBN_Check(ByVal cmbYoKai As System.Windows.Forms.ComboBox) As Boolean
        ' Blank passes. Otherwise the code extracted by NEA_GetValue(text, 1) must give a
        ' non-empty result from NEAG04_GetValueByCode and must be exactly two characters long.
        Dim strCode As String

        If cmbYoKai.Text = "" Then
            '要介護状態区分がコンボボックスに空白の場合、Trueを返す
            NEAG41_YoKaiGKBN_Check = True
            Exit Function
        End If

        strCode = NEA_Comn.NEA_GetValue(cmbYoKai.Text, 1)

        If NEAG04.NEAG04_GetValueByCode(strCode, "1") = "" Then
            '要介護状態区分の入力が正しくない場合
            ' Falseを返す
            NEAG41_YoKaiGKBN_Check = False
            Exit Function
        End If

        If strCode.Length <> 2 Then
            '要介護状態区分の入力された漢字の桁数は2と異なる場合
            ' Falseを返す
            NEAG41_YoKaiGKBN_Check = False
            Exit Function
        End If
        ' Trueを返す
        NEAG41_YoKaiGKBN_Check = True
    End Function
#End Region


    ''' <summary>
    ''' Formats an eight-digit yyyyMMdd string with the Japanese era calendar as gyy年MM月dd日, taking
    ''' characters 0-3 as the year, 4-5 as the month and 6-7 as the day. Null or empty input gives
    ''' "". A string made only of '0' characters gives the bare 年月日, because TrimEnd leaves nothing
    ''' only when every character is '0'. Shorter strings, non-digits or an impossible date throw.
    ''' </summary>
    Public Shared Function ToJapaneseTime(ByVal yyyyMMdd As String) As String
        If String.IsNullOrEmpty(yyyyMMdd) Then
            Return ""
        Else
            '0のみの場合、「年月日」を返す
            If yyyyMMdd.TrimEnd("0").Length = 0 Then
                Return "年月日"
            Else
                Try
                    Return New Date(Integer.Parse(yyyyMMdd.Substring(0, 4)), Integer.Parse(yyyyMMdd.Substring(4, 2)), Integer.Parse(yyyyMMdd.Substring(6, 2))).ToString("gyy年MM月dd日", GetJapaneseCulture)
                Catch ex As Exception
                    Throw ex
                End Try
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a new ja-JP culture with JapaneseCalendar on each call. With it, the "g" specifier
    ''' yields the era name and "yy" the year within that era rather than the Gregorian year.
    ''' </summary>
    Private Shared Function GetJapaneseCulture() As Globalization.CultureInfo
        Dim japaneseCulture As New Globalization.CultureInfo("ja-JP", True)
        japaneseCulture.DateTimeFormat.Calendar = New Globalization.JapaneseCalendar()
        Return japaneseCulture
    End Function

#Region "NEAG41_ColorSet 背景色設定処理"
    ''' <summary>
    ''' Splits strCode on "&amp;", highlights every named control (Controls.Find also searches child
    ''' containers) and focuses the first one. Every name must match an existing control, because
    ''' taking element (0) of an empty Find result throws.
    ''' </summary>
    Private Sub NEAG41_ColorSet(ByRef strCode As String)
        Dim arrayCode() As String

        arrayCode = strCode.Split("&")
        Dim i As Integer
        For i = 0 To arrayCode.Length - 1
            CType(Controls.Find(arrayCode(i), True)(0), Control).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
        Next

        CType(Controls.Find(arrayCode(0), True)(0), Control).Focus()
    End Sub
#End Region

#Region "NEAG41_ColorReset 項目の色を戻す"
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    '機能      : 項目の色を戻す
    '引数      : なし
    '戻り値    : なし
    '機能説明  : 項目の色を戻す
    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
    Private Sub NEAG41_ColorReset()

        ' Restores the background on all twelve controls that NEAG41_InputCheck can highlight, so
        ' only this attempt's failure stays marked.
        NEAG41_txtKiSaiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_txtHiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_txtHiHKNKaNa.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboBirthdayGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboBirthdayYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboBirthdayMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboBirthdayDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboYoKaiGKBN.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboIDoYMDGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboIDoYMDYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboIDoYMDMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG41_cboIDoYMDDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
    End Sub
#End Region

#Region "キャンセル押下処理　NEAG41_cmdCancel_Click"
    Private Sub NEAG41_cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG41_cmdCancel.Click
        'フォームを閉じる
        Me.Close()
    End Sub
#End Region

#Region "FormClosed　イベント"
    ''' <summary>
    ''' フォームが閉じられた時の処理
    ''' </summary>
    Private Sub NEAG41_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes any result table still held when the form closes.
        If Not workDataTable Is Nothing Then
            workDataTable.Dispose()
            workDataTable = Nothing
        End If
    End Sub
#End Region

#Region "最新データのみチェック時の処理　NEAG41_chkSaisin_CheckedChanged"
    ''' <summary>
    ''' Checking latest-only clears and disables the four move-date combos, and unchecking
    ''' re-enables them empty. The query applies the latest-date join independently of any date
    ''' filter, so this keeps the two from being entered together.
    ''' </summary>
    Private Sub NEAG41_chkSaisin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG41_chkSaisin.CheckedChanged

        '最新データのみ選択された場合、異動年月日の組は使用不可とする
        If NEAG41_chkSaisin.Checked = True Then
            NEAG41_cboIDoYMDGG.Text = ""
            NEAG41_cboIDoYMDYY.Text = ""
            NEAG41_cboIDoYMDMM.Text = ""
            NEAG41_cboIDoYMDDD.Text = ""
        End If
        NEAG41_cboIDoYMDGG.Enabled = Not NEAG41_chkSaisin.Checked
        NEAG41_cboIDoYMDYY.Enabled = Not NEAG41_chkSaisin.Checked
        NEAG41_cboIDoYMDMM.Enabled = Not NEAG41_chkSaisin.Checked
        NEAG41_cboIDoYMDDD.Enabled = Not NEAG41_chkSaisin.Checked

    End Sub
#End Region

#Region "NEAG41_cboBirthdayGG_KeyUp"
    ''' <summary>
    ''' Once the combo holds at least one character, each key release selects the whole text, so the
    ''' next keystroke replaces the era instead of appending to it. The year, month, day and
    ''' care-level handlers below do the same from two characters.
    ''' </summary>
    Private Sub NEAG41_cboBirthdayGG_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboBirthdayGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboBirthdayGG.Text) > 0 Then
            NEAG41_cboBirthdayGG.SelectionStart = 0
            NEAG41_cboBirthdayGG.SelectionLength = Len(NEAG41_cboBirthdayGG.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayGG_KeyPress"
    ''' <summary>
    ''' Enter (code 13) moves focus to the year combo, and any other key code is stored in the
    ''' shared g_intKeyCd. Because KeyAscii comes from the typed character and is written back
    ''' unchanged, Handled is set only for a null character.
    ''' </summary>
    Private Sub NEAG41_cboBirthdayGG_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboBirthdayGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG41_cboBirthdayYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayGG_TextChanged"
    Private Sub NEAG41_cboBirthdayGG_TextChanged( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.EventArgs _
                            ) Handles NEAG41_cboBirthdayGG.TextChanged
        Dim objControl As Object = NEAG41_cboBirthdayGG
        ' Proc_Change runs on every text change of the era combo, including the clearing done by
        ' an Enter-free edit or programmatic reset.
        Proc_Change(objControl)
        objControl = Nothing
    End Sub
#End Region

#Region "NEAG41_cboBirthdayYY_KeyPress"
    Private Sub NEAG41_cboBirthdayYY_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboBirthdayYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter moves on through the birthday group to the month combo; other keys pass
            ' through unchanged.
            NEAG41_cboBirthdayMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayYY_KeyUp"
    Private Sub NEAG41_cboBirthdayYY_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboBirthdayYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboBirthdayYY.Text) > 1 Then
            NEAG41_cboBirthdayYY.SelectionStart = 0
            NEAG41_cboBirthdayYY.SelectionLength = Len(NEAG41_cboBirthdayYY.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayMM_KeyPress"
    Private Sub NEAG41_cboBirthdayMM_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboBirthdayMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter moves from month to day within the birthday group.
            NEAG41_cboBirthdayDD.Focus()
        Else

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayMM_KeyUp"
    Private Sub NEAG41_cboBirthdayMM_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboBirthdayMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboBirthdayMM.Text) > 1 Then
            NEAG41_cboBirthdayMM.SelectionStart = 0
            NEAG41_cboBirthdayMM.SelectionLength = Len(NEAG41_cboBirthdayMM.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayDD_KeyPress"
    Private Sub NEAG41_cboBirthdayDD_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboBirthdayDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter on the birthday day jumps to the care-level combo, which comes before the
            ' move-date group in this focus chain.
            NEAG41_cboYoKaiGKBN.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboBirthdayDD_KeyUp"
    Private Sub NEAG41_cboBirthdayDD_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboBirthdayDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboBirthdayDD.Text) > 1 Then
            NEAG41_cboBirthdayDD.SelectionStart = 0
            NEAG41_cboBirthdayDD.SelectionLength = Len(NEAG41_cboBirthdayDD.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDGG_KeyUp"
    Private Sub NEAG41_cboIDoYMDGG_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboIDoYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboIDoYMDGG.Text) > 0 Then
            NEAG41_cboIDoYMDGG.SelectionStart = 0
            NEAG41_cboIDoYMDGG.SelectionLength = Len(NEAG41_cboIDoYMDGG.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDGG_KeyPress"
    Private Sub NEAG41_cboIDoYMDGG_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboIDoYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Same pattern as the birthday era combo: Enter moves to the year combo, and other key
            ' codes go to g_intKeyCd.
            NEAG41_cboIDoYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDGG_TextChanged"
    Private Sub NEAG41_cboIDoYMDGG_TextChanged( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.EventArgs _
                            ) Handles NEAG41_cboIDoYMDGG.TextChanged
        Dim objControl As Object = NEAG41_cboIDoYMDGG
        ' Proc_Change also runs when the latest-only checkbox clears this combo.
        Proc_Change(objControl)
        objControl = Nothing
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDYY_KeyPress"
    Private Sub NEAG41_cboIDoYMDYY_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboIDoYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter advances from year to month within the move-date group.
            NEAG41_cboIDoYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDYY_KeyUp"
    Private Sub NEAG41_cboIDoYMDYY_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboIDoYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboIDoYMDYY.Text) > 1 Then
            NEAG41_cboIDoYMDYY.SelectionStart = 0
            NEAG41_cboIDoYMDYY.SelectionLength = Len(NEAG41_cboIDoYMDYY.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDMM_KeyPress"
    Private Sub NEAG41_cboIDoYMDMM_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboIDoYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter advances from month to day within the move-date group.
            NEAG41_cboIDoYMDDD.Focus()
        Else

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDMM_KeyUp"
    Private Sub NEAG41_cboIDoYMDMM_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboIDoYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboIDoYMDMM.Text) > 1 Then
            NEAG41_cboIDoYMDMM.SelectionStart = 0
            NEAG41_cboIDoYMDMM.SelectionLength = Len(NEAG41_cboIDoYMDMM.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDDD_KeyPress"
    Private Sub NEAG41_cboIDoYMDDD_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboIDoYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter on the last move-date combo ends the chain at the latest-only checkbox.
            NEAG41_chkSaisin.Focus()
        Else

        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

#Region "NEAG41_cboIDoYMDDD_KeyUp"
    Private Sub NEAG41_cboIDoYMDDD_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboIDoYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboIDoYMDDD.Text) > 1 Then
            NEAG41_cboIDoYMDDD.SelectionStart = 0
            NEAG41_cboIDoYMDDD.SelectionLength = Len(NEAG41_cboIDoYMDDD.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboYoKaiGKBN_KeyUp"
    Private Sub NEAG41_cboYoKaiGKBN_KeyUp( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyEventArgs _
                            ) Handles NEAG41_cboYoKaiGKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG41_cboYoKaiGKBN.Text) > 1 Then
            NEAG41_cboYoKaiGKBN.SelectionStart = 0
            NEAG41_cboYoKaiGKBN.SelectionLength = Len(NEAG41_cboYoKaiGKBN.Text)
        End If
    End Sub
#End Region

#Region "NEAG41_cboYoKaiGKBN_KeyPress"
    Private Sub NEAG41_cboYoKaiGKBN_KeyPress( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs _
                            ) Handles NEAG41_cboYoKaiGKBN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' Enter on the care-level combo moves to the move-date era combo, and other key codes
            ' go to g_intKeyCd.
            NEAG41_cboIDoYMDGG.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
#End Region

#Region "NEAG41_cboYoKaiGKBN_TextChanged"
    Private Sub NEAG41_cboYoKaiGKBN_TextChanged( _
                        ByVal eventSender As System.Object, _
                        ByVal eventArgs As System.EventArgs _
                            ) Handles NEAG41_cboYoKaiGKBN.TextChanged
        Dim objControl As Object = NEAG41_cboYoKaiGKBN
        ' Unlike the era combos, Proc_Change runs here only once the text has at least two
        ' characters. objControl is typed as Object, so .Text is late-bound under Option Strict
        ' Off.
        If Not (Len(objControl.Text) < 2) Then
            Proc_Change(objControl)
        End If
        objControl = Nothing
    End Sub
#End Region


End Class
