' Initialises the NEAG52 form when it loads. It centres the window, stamps the status bar with the
' current date and time, builds a 27-column Spread grid with headers, and attaches editable combo
' editors whose lists come from NEA_Comn.NEA_GetEntryDBInfo. When m_strTblCreateDate holds a
' value, it reads the N9006_SGSARVIDOTBL rows stored for m_strHonkenId at that creation timestamp
' and writes one grid row per record. Stored codes are turned back into full list entries by
' matching them against the leading one or two characters of each entry. Option Strict Off lets
' the Object-typed field values pass straight to Trim and NEAG52_FormatGYMD, and any runtime error
' or empty result shows a message box and ends the application.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Partial Friend Class NEAG52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event. The order matters: the grid columns are created first, the
    ''' lookup arrays and combo cell types are built next, and only then are stored rows filled in,
    ''' because that filling step relies on both the columns and the arrays.
    ''' </summary>
    Private Sub NEAG52_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' i is the grid row index and also the record position while the recordset is walked.
        Dim i As Integer
        Dim varData As String = String.Empty
        Dim strValue As String = String.Empty
        Dim strKaigoHoumon As String = String.Empty
        Dim strKaigoKanrikey As String = String.Empty
        Dim strTencodeYokaigo As String = String.Empty
        Dim strTencodeYoshien As String = String.Empty
        Dim strTekiouOrKariTekiou As String = String.Empty
        Dim strsOldData As String = String.Empty

        '20/10/02 権限チェック Mod Start
        Dim cmdidokbncd As New AutoCompleteStringCollection
        ' Each list gets its own AutoCompleteStringCollection holding the same strings as the
        ' combo's Items, so typed text can be completed to a full entry.
        Dim cmdsvcesrcd As New AutoCompleteStringCollection
        Dim cmdsougojgsttycd As New AutoCompleteStringCollection
        Dim cmdsanteikyscd As New AutoCompleteStringCollection
        Dim cmdkyugdtskbncd As New AutoCompleteStringCollection
        Dim cmdjigyotyskbncd As New AutoCompleteStringCollection
        Dim cmbundoknktseicd As New AutoCompleteStringCollection
        Dim cmbeiyomngtseicd As New AutoCompleteStringCollection
        Dim cmbkokuknktseicd As New AutoCompleteStringCollection
        Dim cmbjigyohyokksncd As New AutoCompleteStringCollection

        ' Only the error handler composes a value for this, together with the Code and Reason text
        ' of the message box.
        Dim strErrMsg As String = ""    'エラーメッセージ

        Dim lResult As Integer          '４．ウィンドウのチェック用

        ' CodeCount indexes into whichever lookup array is being searched; it is reused for every
        ' code column in each row.
        Dim CodeCount As Integer

        '20/10/02 権限チェック Mod End

        On Error GoTo Form_Load_Err

        ' The wait cursor lasts until the normal path ends. m_strHonkenId, set just below, takes
        ' up to ten characters starting at the second character of g_strHihknNo, so "X0123456789Y"
        ' gives "0123456789"; a shorter source string gives fewer characters.
        Me.Cursor = Cursors.WaitCursor

        '１．出力用レコードセットの定義(選択された)
        m_retNEAG52info = New ADODB.Recordset()

        '保険者番号取得
        ' 11/21 複合キー対応 保険者単位管理 
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)

        ' strCode is cleared each time the form loads, so no value survives from an earlier load.
        strCode = String.Empty

        '2.WINﾊﾝﾄﾞﾙの取得
        lActiveNum = GetActiveWindow

        '3.フォームの移動
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        ' Top, like Left above it, centres the form on the primary screen. A 1080-pixel-high
        ' screen and a 600-pixel form give (1080 − 600) / 2 = 240. CInt rounds a .5 result to the
        ' nearest even number.
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

        '西暦変換の為に元号データを分割しておく。
        g_arrNengou = Split(g_strNengou, "/")

        '4.表示日付の設定
        _StatusBar1_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")

        '5.表示時刻(時刻)の設定
        _StatusBar1_Panel3.Text = Date.Now.ToString("HH:mm")

        'スプレードフォーマット

        With NEAG52_vaSp.Sheets(0)
            ' 27 columns means indexes 0 to 26. Every ColumnHeader and Cells index below must stay
            ' in that range, and the combo assignments and the row filling both assume this exact
            ' column order.
            .ColumnCount = 27
            '20/10/02 権限チェック Mod Start
            .Columns(0).Width = 150
            ' Each header is set on row 0 of the column header, which is the only header row
            ' addressed here.
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Columns(1).Width = 85
            .ColumnHeader.Cells(0, 1).Value = "異動区分"
            .Columns(2).Width = 85
            ' vbCrLf inside a header value splits the caption over two lines in the header cell.
            .ColumnHeader.Cells(0, 2).Value = "証記載" & vbCrLf & "保険者番号"
            .Columns(3).Width = 150
            .ColumnHeader.Cells(0, 3).Value = "サービス種類"
            .Columns(4).Width = 100
            .ColumnHeader.Cells(0, 4).Value = "サービス" & vbCrLf & "項目コード"
            .Columns(5).Width = 120
            .ColumnHeader.Cells(0, 5).Value = "適用開始年月"
            .Columns(6).Width = 120
            .ColumnHeader.Cells(0, 6).Value = "適用終了年月"
            ' The service name column is the widest because it takes free text from N9006_SVCENM
            ' rather than a list entry.
            .Columns(7).Width = 460
            .ColumnHeader.Cells(0, 7).Value = "サービス名称"
            .Columns(8).Width = 60
            .ColumnHeader.Cells(0, 8).Value = "単位数"
            .Columns(9).Width = 145
            .ColumnHeader.Cells(0, 9).Value = "算定単位"
            .Columns(10).Width = 85
            .ColumnHeader.Cells(0, 10).Value = "制限日数" & vbCrLf & "・回数"
            .Columns(11).Width = 145
            .ColumnHeader.Cells(0, 11).Value = "算定回数" & vbCrLf & "制限期間"
            .Columns(12).Width = 230
            .ColumnHeader.Cells(0, 12).Value = "支給限度額対象区分"
            .Columns(13).Width = 60
            .ColumnHeader.Cells(0, 13).Value = "給付率"
            .Columns(14).Width = 60
            .ColumnHeader.Cells(0, 14).Value = "利用者" & vbCrLf & "負担額"
            .Columns(15).Width = 120
            .ColumnHeader.Cells(0, 15).Value = "事業対象者" & vbCrLf & "実施区分"
            .Columns(16).Width = 120
            .ColumnHeader.Cells(0, 16).Value = "要支援１受給者" & vbCrLf & "実施区分"
            .Columns(17).Width = 120
            .ColumnHeader.Cells(0, 17).Value = "要支援２受給者" & vbCrLf & "実施区分"
            .Columns(18).Width = 120
            .ColumnHeader.Cells(0, 18).Value = "要介護１受給者" & vbCrLf & "実施区分"
            .Columns(19).Width = 120
            .ColumnHeader.Cells(0, 19).Value = "要介護２受給者" & vbCrLf & "実施区分"
            .Columns(20).Width = 120
            .ColumnHeader.Cells(0, 20).Value = "要介護３受給者" & vbCrLf & "実施区分"
            .Columns(21).Width = 120
            .ColumnHeader.Cells(0, 21).Value = "要介護４受給者" & vbCrLf & "実施区分"
            .Columns(22).Width = 120
            .ColumnHeader.Cells(0, 22).Value = "要介護５受給者" & vbCrLf & "実施区分"
            .Columns(23).Width = 120
            .ColumnHeader.Cells(0, 23).Value = "運動器機能" & vbCrLf & "向上体制"
            .Columns(24).Width = 150
            .ColumnHeader.Cells(0, 24).Value = "栄養マネジメント" & vbCrLf & "（改善）体制"
            .Columns(25).Width = 120
            .ColumnHeader.Cells(0, 25).Value = "口腔機能" & vbCrLf & "向上体制"
            .Columns(26).Width = 120
            ' The last header, index 26, must match the ColumnCount set above; adding a column
            ' means raising that count first.
            .ColumnHeader.Cells(0, 26).Value = "事業所評価" & vbCrLf & "加算"
            '20/10/02 権限チェック Mod End
        End With

        'セル高さ設定
        Call NEAG52_EditEnter()


        ' Each call loads one list of display strings, selected by the number passed. The results
        ' are form-level arrays, not locals. The row filling below compares a stored code with the
        ' first one or two characters of each entry, so each entry is expected to begin with its
        ' code.
        arrIdokbn = NEA_Comn.NEA_GetEntryDBInfo(24)                 '異動区分
        arrSvcesr = NEA_Comn.NEA_GetEntryDBInfo(515)                'サービス種類
        arrSougojgstty = NEA_Comn.NEA_GetEntryDBInfo(516)           '総合事業種類
        arrSanteikys = NEA_Comn.NEA_GetEntryDBInfo(517)             '算定単位
        arrSikyugd = NEA_Comn.NEA_GetEntryDBInfo(518)               '支給限度額対象区分
        ' This one list serves eight grid columns, indexes 15 to 22, each through its own combo
        ' cell type.
        arrJissiKBN519 = NEA_Comn.NEA_GetEntryDBInfo(519)           '実施区分
        arrUndoknktSei = NEA_Comn.NEA_GetEntryDBInfo(524)            '運動器機能向上体制
        arrEiyomngtSei = NEA_Comn.NEA_GetEntryDBInfo(525)            '栄養マネジメント（改善）体制
        arrKokuknktSei = NEA_Comn.NEA_GetEntryDBInfo(526)            '口腔機能向上体制
        arrJigyohyokkSn = NEA_Comn.NEA_GetEntryDBInfo(527)          '事業所評価加算 

        'コードコンボの関連付け
        cmdidokbncd.AddRange(arrIdokbn)
        ' Items is given the whole entry strings, and the grid cells below are set to those same
        ' strings so that the combo shows a matching item.
        cmbIdokbnType.Items = arrIdokbn                                         'わすれず
        ' Editable lets the user type into the cell instead of only choosing from the drop-down.
        cmbIdokbnType.Editable = True
        ' The custom source has the same strings as Items, so typed text can only be completed to
        ' an existing entry.
        cmbIdokbnType.AutoCompleteCustomSource = cmdidokbncd                    '手入力用に追加
        ' Append mode fills in the rest of the first entry that starts with the typed text, so
        ' typing a code's leading characters is enough to pick its entry.
        cmbIdokbnType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        ' Without CustomSource as the source, the collection assigned above would not be used for
        ' completion.
        cmbIdokbnType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加


        'コードコンボの関連付け
        cmdsvcesrcd.AddRange(arrSvcesr)
        ' The service type list is wired in exactly the same way as the change category list above
        ' it.
        cmbSvcesrType.Items = arrSvcesr                                         'わすれず
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = cmdsvcesrcd                    '手入力用に追加
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        'コードコンボの関連付け
        cmdsougojgsttycd.AddRange(arrSougojgstty)
        ' This list is later shown in grid column 9.
        cmbSougojgsttyType.Items = arrSougojgstty                                         'わすれず
        cmbSougojgsttyType.Editable = True
        cmbSougojgsttyType.AutoCompleteCustomSource = cmdsougojgsttycd                    '手入力用に追加
        cmbSougojgsttyType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbSougojgsttyType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        'コードコンボの関連付け
        cmdsanteikyscd.AddRange(arrSanteikys)
        ' This list is later shown in grid column 11.
        cmbSanteikysType.Items = arrSanteikys                                         'わすれず
        cmbSanteikysType.Editable = True
        cmbSanteikysType.AutoCompleteCustomSource = cmdsanteikyscd                    '手入力用に追加
        cmbSanteikysType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbSanteikysType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        'コードコンボの関連付け
        cmdkyugdtskbncd.AddRange(arrSikyugd)
        ' This list is later shown in grid column 12.
        cmbSikyugdType.Items = arrSikyugd                                         'わすれず
        cmbSikyugdType.Editable = True
        cmbSikyugdType.AutoCompleteCustomSource = cmdkyugdtskbncd                    '手入力用に追加
        cmbSikyugdType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbSikyugdType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        'コードコンボの関連付け
        cmdjigyotyskbncd.AddRange(arrJissiKBN519)
        ' cmdjigyotyskbncd is filled once here and then shared by this combo and the seven
        ' care-level combos below, so its strings are never added twice.
        cmbJigyotysType.Items = arrJissiKBN519                                         'わすれず
        cmbJigyotysType.Editable = True
        cmbJigyotysType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbJigyotysType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbJigyotysType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        ' This and the next six combos reuse arrJissiKBN519 and cmdjigyotyskbncd without calling
        ' AddRange again. They differ only in the column they are assigned to.
        cmbYosienYitiType.Items = arrJissiKBN519                                         'わすれず
        cmbYosienYitiType.Editable = True
        cmbYosienYitiType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYosienYitiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYosienYitiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYosienNiType.Items = arrJissiKBN519                                         'わすれず
        cmbYosienNiType.Editable = True
        cmbYosienNiType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYosienNiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYosienNiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYokaigoYitiType.Items = arrJissiKBN519                                         'わすれず
        cmbYokaigoYitiType.Editable = True
        cmbYokaigoYitiType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYokaigoYitiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYokaigoYitiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYokaigoNiType.Items = arrJissiKBN519                                         'わすれず
        cmbYokaigoNiType.Editable = True
        cmbYokaigoNiType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYokaigoNiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYokaigoNiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYokaigoSanType.Items = arrJissiKBN519                                         'わすれず
        cmbYokaigoSanType.Editable = True
        cmbYokaigoSanType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYokaigoSanType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYokaigoSanType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYokaigoSiType.Items = arrJissiKBN519                                         'わすれず
        cmbYokaigoSiType.Editable = True
        cmbYokaigoSiType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYokaigoSiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYokaigoSiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        cmbYokaigoGoType.Items = arrJissiKBN519                                         'わすれず
        cmbYokaigoGoType.Editable = True
        cmbYokaigoGoType.AutoCompleteCustomSource = cmdjigyotyskbncd                    '手入力用に追加
        cmbYokaigoGoType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbYokaigoGoType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        '運動器機能向上体制
        cmbundoknktseicd.AddRange(arrUndoknktSei)
        ' From here, the last four combos each have their own list and their own completion
        ' collection, following the same pattern.
        cmbUndoknktSeiType.Items = arrUndoknktSei
        cmbUndoknktSeiType.Editable = True
        cmbUndoknktSeiType.AutoCompleteCustomSource = cmbundoknktseicd                    '手入力用に追加
        cmbUndoknktSeiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbUndoknktSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        '栄養マネジメント（改善）体制
        cmbeiyomngtseicd.AddRange(arrEiyomngtSei)
        ' Works the same as the previous combo, for column 24.
        cmbEiyomngtSeiType.Items = arrEiyomngtSei
        cmbEiyomngtSeiType.Editable = True
        cmbEiyomngtSeiType.AutoCompleteCustomSource = cmbeiyomngtseicd                    '手入力用に追加
        cmbEiyomngtSeiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbEiyomngtSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        '口腔機能向上体制
        cmbkokuknktseicd.AddRange(arrKokuknktSei)
        ' Works the same as the previous combo, for column 25.
        cmbKokuknktSeiType.Items = arrKokuknktSei
        cmbKokuknktSeiType.Editable = True
        cmbKokuknktSeiType.AutoCompleteCustomSource = cmbkokuknktseicd                    '手入力用に追加
        cmbKokuknktSeiType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbKokuknktSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        '事業所評価加算
        cmbjigyohyokksncd.AddRange(arrJigyohyokkSn)
        ' Works the same as the previous combo, for column 26.
        cmbJigyohyokkSnType.Items = arrJigyohyokkSn
        cmbJigyohyokkSnType.Editable = True
        cmbJigyohyokkSnType.AutoCompleteCustomSource = cmbjigyohyokksncd                    '手入力用に追加
        cmbJigyohyokkSnType.AutoCompleteMode = AutoCompleteMode.Append                '手入力用に追加
        cmbJigyohyokkSnType.AutoCompleteSource = AutoCompleteSource.CustomSource      '手入力用に追加

        '先頭行のセルタイプ設定
        With NEAG52_vaSp.Sheets(0)
            ' Row 0 receives its combo editors whether or not stored data is loaded, so an empty
            ' screen still offers the drop-downs. When records are loaded, each row i receives the
            ' same cell types again.
            .Cells(0, 1).CellType = cmbIdokbnType
            .Cells(0, 3).CellType = cmbSvcesrType
            ' Column 9 uses the cmbSougojgsttyType list and column 11 uses cmbSanteikysType. The
            ' row filling below follows the same pairing.
            .Cells(0, 9).CellType = cmbSougojgsttyType
            .Cells(0, 11).CellType = cmbSanteikysType
            .Cells(0, 12).CellType = cmbSikyugdType
            .Cells(0, 15).CellType = cmbJigyotysType
            .Cells(0, 16).CellType = cmbYosienYitiType
            .Cells(0, 17).CellType = cmbYosienNiType
            .Cells(0, 18).CellType = cmbYokaigoYitiType
            .Cells(0, 19).CellType = cmbYokaigoNiType
            .Cells(0, 20).CellType = cmbYokaigoSanType
            .Cells(0, 21).CellType = cmbYokaigoSiType
            .Cells(0, 22).CellType = cmbYokaigoGoType
            .Cells(0, 23).CellType = cmbUndoknktSeiType
            .Cells(0, 24).CellType = cmbEiyomngtSeiType
            .Cells(0, 25).CellType = cmbKokuknktSeiType
            .Cells(0, 26).CellType = cmbJigyohyokkSnType
        End With


        '更新後に抽出を行うと作成日付をCloseDateに記録がしているので
        '抽出時の条件に使用する日付によって格納データ取得対象を変更する。
        ' m_strTblCreateDate 更新時に格納
        ' m_strTblCloseDate  抽出時は現状データを開いただけなので値が無い。
        If m_strTblCreateDate <> "" Then

            ' The recordset is closed only when open, because calling
            ' Close on a closed ADO recordset raises an error, which would go to Form_Load_Err and
            ' end the program.
            If m_retNEAG52info.State = ADODB.ObjectStateEnum.adStateOpen Then m_retNEAG52info.Close()

            ' 11/21 複合キー対応 送信ファイル作成履歴
            '20/06/22 テーブルの統一対応 Mod Start
            strSQL = "SELECT * FROM N9006_SGSARVIDOTBL where N9006_HOKENSYANO=? and  N9006_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# order by N9006_RECSEQ"
            '20/06/22 テーブルの統一対応 Mod End

            Dim cmdSelect As New ADODB.Command
            ' The query has a single ? placeholder, filled by the one parameter appended below.
            ' The creation timestamp is instead written into the SQL text between # delimiters,
            ' formatted to the second, so only rows with exactly that timestamp are returned,
            ' ordered by N9006_RECSEQ.
            cmdSelect.ActiveConnection = g_objADOCn
            cmdSelect.CommandText = strSQL
            cmdSelect.CommandType = ADODB.CommandTypeEnum.adCmdText
            ' The parameter is an input Unicode string of up to 255 characters carrying
            ' m_strHonkenId. ADO binds it to the ? by position.
            cmdSelect.Parameters.Append(cmdSelect.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, m_strHonkenId))
            ' Execute returns a new recordset that replaces the one created at the start of the
            ' method. Rows are then read forward with MoveFirst and MoveNext.
            m_retNEAG52info = cmdSelect.Execute()


            ' レコードセットの取得数が０の場合
            If m_retNEAG52info.RecordCount = 0 Then
                ' With no matching rows, a critical message is shown and End then stops the whole
                ' application, so nothing after this point runs.
                MsgBox("介護予防・日常生活支援総合事業サービスコード異動連絡票情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & lResult & vbCrLf & " Reason=" & strErrMsg,
                       MsgBoxStyle.Critical, Me.Text)
                End
            End If

            '行数設定
            NEAG52_vaSp.Sheets(0).RowCount = m_retNEAG52info.RecordCount

            ' The grid was just given one row per record, so grid row i maps to the i-th record.
            ' MoveFirst puts the cursor on the first record before the walk begins.
            m_retNEAG52info.MoveFirst()
            ' With three records, i runs 0, 1, 2. The same RecordCount sets both the row count and
            ' this loop's bound.
            For i = 0 To m_retNEAG52info.RecordCount - 1

                With NEAG52_vaSp.Sheets(0)

                    ' The change date uses NEAG52_FormatGYMD, the same formatter as the start and
                    ' end months in columns 5 and 6.
                    .Cells(i, 0).Text = NEAG52_FormatGYMD(m_retNEAG52info.Fields("N9006_IDOYMD").Value)

                    ' The combo type is set on every row before the text, so the cell shows and
                    ' edits its value as a list entry.
                    .Cells(i, 1).CellType = cmbIdokbnType
                    For CodeCount = 0 To UBound(arrIdokbn)
                        ' A one-character code is matched against the first character of each
                        ' entry. The first entry that matches is shown in full, and Exit For means
                        ' that when two entries share a first character, the earlier one wins. If
                        ' nothing matches, the cell stays blank.
                        If m_retNEAG52info.Fields("N9006_IDOKBNCD").Value.ToString = Strings.Left(arrIdokbn(CodeCount), 1) Then
                            .Cells(i, 1).Text = arrIdokbn(CodeCount)
                            Exit For
                        End If
                    Next

                    ' A DBNull leaves the cell blank. Trim removes padding the column may hold.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_KISAIHKNNO").Value) Then
                        .Cells(i, 2).Text = Trim(m_retNEAG52info.Fields("N9006_KISAIHKNNO").Value)
                    End If

                    .Cells(i, 3).CellType = cmbSvcesrType
                    For CodeCount = 0 To UBound(arrSvcesr)
                        ' Service type codes are compared on two characters. A stored value of a
                        ' different length cannot equal a two-character prefix, so such a value
                        ' leaves the cell blank.
                        If m_retNEAG52info.Fields("N9006_SVCESRCD").Value.ToString = Strings.Left(arrSvcesr(CodeCount), 2) Then
                            .Cells(i, 3).Text = arrSvcesr(CodeCount)
                            Exit For
                        End If
                    Next

                    ' The service item code is shown as trimmed free text, with no list lookup.
                    .Cells(i, 4).Text = Trim(m_retNEAG52info.Fields("N9006_SVCEKOCD").Value)

                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_TEKIYOUSTRYM").Value) Then
                        .Cells(i, 5).Text = NEAG52_FormatGYMD(Trim(m_retNEAG52info.Fields("N9006_TEKIYOUSTRYM").Value))
                    End If

                    ' The end month follows the same rule as the start month: it is formatted only
                    ' when not DBNull, and blank otherwise.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_TEKIYOUENDYM").Value) Then
                        .Cells(i, 6).Text = NEAG52_FormatGYMD(Trim(m_retNEAG52info.Fields("N9006_TEKIYOUENDYM").Value))
                    End If

                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_SVCENM").Value) Then
                        .Cells(i, 7).Text = Trim(m_retNEAG52info.Fields("N9006_SVCENM").Value)
                    End If

                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_TANNISU").Value) Then
                        .Cells(i, 8).Text = Trim(m_retNEAG52info.Fields("N9006_TANNISU").Value)
                    End If

                    ' 変更 20/05/26
                    .Cells(i, 9).CellType = cmbSougojgsttyType
                    ' From this column on, each code column is checked in three steps. DBNull
                    ' leaves the cell blank. A value equal to g_strInit is shown as it is, without
                    ' a lookup. Any other value is looked up by its prefix.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_SANTEITANICD").Value) Then
                        ' String.Equals compares ordinally and case-sensitively. Only an exact
                        ' match with g_strInit skips the list search.
                        If String.Equals(m_retNEAG52info.Fields("N9006_SANTEITANICD").Value.ToString, g_strInit) Then
                            .Cells(i, 9).Text = g_strInit
                        Else
                            ' This lookup compares two characters, like the service type lookup,
                            ' but searches arrSougojgstty.
                            For CodeCount = 0 To UBound(arrSougojgstty)
                                If String.Equals(m_retNEAG52info.Fields("N9006_SANTEITANICD").Value.ToString, Strings.Left(arrSougojgstty(CodeCount), 2)) Then
                                    .Cells(i, 9).Text = arrSougojgstty(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' The limit count is shown as trimmed text, with no lookup.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_SEIGENSU").Value) Then
                        .Cells(i, 10).Text = Trim(m_retNEAG52info.Fields("N9006_SEIGENSU").Value)
                    End If

                    .Cells(i, 11).CellType = cmbSanteikysType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_SANTEIKKNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_SANTEIKKNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 11).Text = g_strInit
                        Else
                            ' Column 11 also compares two-character prefixes, using arrSanteikys.
                            For CodeCount = 0 To UBound(arrSanteikys)
                                If String.Equals(m_retNEAG52info.Fields("N9006_SANTEIKKNCD").Value.ToString, Strings.Left(arrSanteikys(CodeCount), 2)) Then
                                    .Cells(i, 11).Text = arrSanteikys(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 12).CellType = cmbSikyugdType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_GENDOTSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_GENDOTSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 12).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrSikyugd)
                                ' This list is compared on one character, so a stored
                                ' two-character value here never matches and the cell stays blank.
                                If String.Equals(m_retNEAG52info.Fields("N9006_GENDOTSKBNCD").Value.ToString, Strings.Left(arrSikyugd(CodeCount), 1)) Then
                                    .Cells(i, 12).Text = arrSikyugd(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' The benefit rate and the user charge in the next column are shown as trimmed
                    ' text only when not DBNull.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_KYUUFURITU").Value) Then
                        .Cells(i, 13).Text = Trim(m_retNEAG52info.Fields("N9006_KYUUFURITU").Value)
                    End If

                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_FUTANNGAKU").Value) Then
                        .Cells(i, 14).Text = Trim(m_retNEAG52info.Fields("N9006_FUTANNGAKU").Value)
                    End If

                    ' Columns 15 to 22 all look up one-character codes in arrJissiKBN519. Each
                    ' reads its own N9006 field, so adding a care level means adding a column, a
                    ' combo and a block like this one.
                    .Cells(i, 15).CellType = cmbJigyotysType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_JIGYOTSSJSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_JIGYOTSSJSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 15).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_JIGYOTSSJSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 15).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 16).CellType = cmbYosienYitiType
                    ' The same pattern as column 15, reading N9006_YOSIEN1JSKBNCD.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOSIEN1JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOSIEN1JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 16).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOSIEN1JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 16).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 17).CellType = cmbYosienNiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOSIEN2JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOSIEN2JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 17).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOSIEN2JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 17).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 18).CellType = cmbYokaigoYitiType
                    ' The same pattern, reading N9006_YOKAIG1JSKBNCD. The four blocks after it
                    ' differ only in field name and column index.
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOKAIG1JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG1JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 18).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG1JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 18).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 19).CellType = cmbYokaigoNiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOKAIG2JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG2JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 19).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG2JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 19).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 20).CellType = cmbYokaigoSanType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOKAIG3JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG3JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 20).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG3JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 20).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 21).CellType = cmbYokaigoSiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOKAIG4JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG4JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 21).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG4JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 21).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 22).CellType = cmbYokaigoGoType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_YOKAIG5JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG5JSKBNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 22).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJissiKBN519)
                                If String.Equals(m_retNEAG52info.Fields("N9006_YOKAIG5JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN519(CodeCount), 1)) Then
                                    .Cells(i, 22).Text = arrJissiKBN519(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' The last four columns each search their own list, still comparing on the
                    ' first character.
                    .Cells(i, 23).CellType = cmbUndoknktSeiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_UNDOKNKTSEICD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_UNDOKNKTSEICD").Value.ToString, g_strInit) Then
                            .Cells(i, 23).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrUndoknktSei)
                                If String.Equals(m_retNEAG52info.Fields("N9006_UNDOKNKTSEICD").Value.ToString, Strings.Left(arrUndoknktSei(CodeCount), 1)) Then
                                    .Cells(i, 23).Text = arrUndoknktSei(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 24).CellType = cmbEiyomngtSeiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_EIYOMNGTSEICD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_EIYOMNGTSEICD").Value.ToString, g_strInit) Then
                            .Cells(i, 24).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrEiyomngtSei)
                                If String.Equals(m_retNEAG52info.Fields("N9006_EIYOMNGTSEICD").Value.ToString, Strings.Left(arrEiyomngtSei(CodeCount), 1)) Then
                                    .Cells(i, 24).Text = arrEiyomngtSei(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    .Cells(i, 25).CellType = cmbKokuknktSeiType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_KOKUKNKTSEICD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_KOKUKNKTSEICD").Value.ToString, g_strInit) Then
                            .Cells(i, 25).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrKokuknktSei)
                                If String.Equals(m_retNEAG52info.Fields("N9006_KOKUKNKTSEICD").Value.ToString, Strings.Left(arrKokuknktSei(CodeCount), 1)) Then
                                    .Cells(i, 25).Text = arrKokuknktSei(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' Column 26 is the final column created by ColumnCount, and its lookup uses
                    ' arrJigyohyokkSn.
                    .Cells(i, 26).CellType = cmbJigyohyokkSnType
                    If Not IsDBNull(m_retNEAG52info.Fields("N9006_JIGYOHYOKKSNCD").Value) Then
                        If String.Equals(m_retNEAG52info.Fields("N9006_JIGYOHYOKKSNCD").Value.ToString, g_strInit) Then
                            .Cells(i, 26).Text = g_strInit
                        Else
                            For CodeCount = 0 To UBound(arrJigyohyokkSn)
                                If String.Equals(m_retNEAG52info.Fields("N9006_JIGYOHYOKKSNCD").Value.ToString, Strings.Left(arrJigyohyokkSn(CodeCount), 1)) Then
                                    .Cells(i, 26).Text = arrJigyohyokkSn(CodeCount)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' The cursor moves to the next record only after all 27 columns of row i are
                    ' written. Without this call, every row would repeat the first record.
                    m_retNEAG52info.MoveNext()
                End With
            Next


        End If

        ' The normal cursor comes back only on the normal path. The error path ends the
        ' application instead.
        Me.Cursor = Cursors.Default

        ' Exit Sub keeps a successful load from falling through into the error handler below.
        Exit Sub

' On Error GoTo sends any runtime error from anywhere in the method here, including errors raised
' inside the row loop.
Form_Load_Err:
        ' Err.Number and Err.Description still describe the failing statement at this point,
        ' because nothing has cleared Err since the jump.
        strErrMsg = "NEAG52(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        ' After the message, End terminates the application, so the form is never shown after a
        ' failed load.
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
        End

    End Sub
End Class
