' Edits one set of claim-correction request rows in N9003_KAGOTBL for the insurer number taken
' from NEA_Comn.g_strHihknNo, using four date combos and an eight-column grid.
' NEAG02_SetCreateDate must run before the form loads: Load reads the creation timestamp and
' update flag it stores. With a timestamp, Load fills the grid from the stored set; without one,
' it only presets the date combos to today. While the user edits, LeaveCell switches the
' service-month cell between a compact and an era form and looks up names in two ledger databases,
' and KeyPress picks combo entries from typed codes. Exec validates every row, then deletes and
' reinserts the set in one transaction under a fresh timestamp, closes the form and shows NEAG00
' again.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Friend Class NEAG02
    ''' <summary>
    ''' Creation timestamp of the stored set being edited, set by NEAG02_SetCreateDate; empty means
    ''' a new entry, and both Load and cmdExec branch on it.
    ''' </summary>
    Private m_strTblCreateDate As String
    ''' <summary>
    ''' Characters 2 to 11 of NEA_Comn.g_strHihknNo, set in Load; every query and insert in this
    ''' form uses it as N9003_HOKENSYANO.
    ''' </summary>
    Private m_strHonkenId As String
    ''' <summary>
    ''' Update flag from NEAG02_SetCreateDate; "1" makes cmdExec replace all TRANSKBN '0' rows of
    ''' the insurer, and "0" with a timestamp makes it rewrite only the loaded set.
    ''' </summary>
    Private m_strTranskbn As String
    ''' <summary>
    ''' Rows of the loaded set in RECSEQ order; NEAG02_GetGMousi reads its current record, and the
    ''' rewrite branch of cmdExec reads TRANSKBN and SYSREGDATE from its first record.
    ''' </summary>
    Private m_retNEAG02info As ADODB.Recordset

    ''' <summary>
    ''' SQL text shared by Load, cmdExec, NEAG02_GetJname and NEAG02_GetHname; each builds it from
    ''' scratch before use.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Form-level loop counter used by Load, LeaveCell and NEAG02_InputSpCheck_Proc; cmdExec and
    ''' KeyPress declare their own i, so the check called inside cmdExec's row loop does not disturb
    ''' that loop.
    ''' </summary>
    Private i As Integer
    ''' <summary>
    ''' Keystroke buffer for code type-ahead in grid columns 6 and 7, grown by KeyPress and emptied
    ''' by LeaveCell when the user leaves either column.
    ''' </summary>
    Private strCode As String
    ''' <summary>
    ''' Reason-list entries and form-number-list entries; their first two characters are the code
    ''' that Load and KeyPress match against.
    ''' </summary>
    Private arrSaisin() As String
    Private arrNumber() As String
    ''' <summary>
    ''' Service month as yyyyMM, written by NEAG02_InputSpCheck_Proc for its own date check only.
    ''' </summary>
    Private strServerDate As String
    ''' <summary>
    ''' Counts every KeyPress in the grid; on even counts a key in a non-empty cell is ignored.
    ''' </summary>
    Private iCount As Integer

    ''' <summary>
    ''' One cell-type instance per column; the same object is assigned to column 6 (or 7) of every
    ''' row, so its Items list is shared by all rows.
    ''' </summary>
    Dim cmbNumberType As ComboBoxCellType = New ComboBoxCellType
    Dim cmbSaisinType As ComboBoxCellType = New ComboBoxCellType

    Dim lActiveNum As Long    'ｷｰが押下されたときのActiveWindow

    Private Sub NEAG02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strMSG As String
        Dim strwMSG As String
        Dim strTitle As String
        Dim j As Integer
        Dim strSaisin As String
        Dim strNumber As String

        strSaisin = ""
        strNumber = ""
        strTitle = ""

        ' Taken before the error handler is armed, so a failure here is not reported through
        ' LoadERR.
        lActiveNum = NEA_Comn.GetActiveWindow()

        ' Any failure below shows the code and reason, then End terminates the whole application,
        ' not just this form.
        On Error GoTo LoadERR
        Me.Cursor = Windows.Forms.Cursors.WaitCursor

        '到達されれば常にMDBと接続されている為インスタンスの生成とオープンは行わない
        m_retNEAG02info = New ADODB.Recordset()

        '接続されているMDBの保険者番号のセット（コード体系の変換用：通信用コード→保険者台帳上）
        m_strHonkenId = Mid(NEA_Comn.g_strHihknNo, 2, 10)

        ' Centres the form on the primary screen; for a 1920-pixel-wide screen and a 1000-pixel
        ' form, Left becomes 460.
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        '/************************************************************/
        ' 申立年月日：年号の選択リストの追加とシステム日付と時間の表示
        '/************************************************************/
        '年号の選択リストの追加
        NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
        ' g_arrNengou is also read by GetGMousi, LeaveCell and the row check, which match an
        ' entry's last two characters against an era name and reuse its first two characters as a
        ' prefix.
        For i = 0 To UBound(NEA_Comn.g_arrNengou) Step 1
            NEAG02_cboUKEGG.Items.Add(NEA_Comn.g_arrNengou(i))
        Next

        'システム日付と時間の表示
        _NEAG02_stbInf_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
        ' Timer02_Tick keeps these two panels current afterwards.
        _NEAG02_stbInf_Panel3.Text = Date.Now.ToString("HH:mm")

        '年月日の選択リストの追加
        Call NEA_Comn.NEA_DateLoad(NEAG02_cboUKEYY, NEAG02_cboUKEMM, NEAG02_cboUKEDD)

        '/************************************************************/
        '   明細情報：列数の指定とコードの入力チェック
        '/************************************************************/
        '   *** 列数の指定
        With NEAG02_vaSp.Sheets(0)
            ' Columns 0 to 7 are addressed by index everywhere in this form; cmdExec reads them
            ' back 1-based through NEAG02_GetMatrixValue.
            .ColumnCount = 8
        End With

        '   *** 列幅の指定とヘッダーの表示
        NEAG02_vaSp.ActiveSheet.Columns(0).Width = 98
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 0).Value = "事業所番号"

        NEAG02_vaSp.ActiveSheet.Columns(1).Width = 240
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 1).Value = "事業所名"

        NEAG02_vaSp.ActiveSheet.Columns(2).Width = 140
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 2).Value = "証記載保険者番号"

        NEAG02_vaSp.ActiveSheet.Columns(3).Width = 120
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 3).Value = "被保険者番号"

        NEAG02_vaSp.ActiveSheet.Columns(4).Width = 140
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 4).Value = "被保険者氏名"

        NEAG02_vaSp.ActiveSheet.Columns(5).Width = 145
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 5).Value = "サービス提供年月"

        NEAG02_vaSp.ActiveSheet.Columns(6).Width = 260
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 6).Value = "様式番号"

        NEAG02_vaSp.ActiveSheet.Columns(7).Width = 685
        NEAG02_vaSp.ActiveSheet.ColumnHeader.Cells(0, 7).Value = "申立理由"

        ' Remaps Enter before the rows are filled; it also gives the grid focus.
        Call NEAG02_EditEnter()

        'ComboBox用の保険者台帳情報の取得
        '様式番号
        arrNumber = NEA_Comn.NEA_GetEntryDBInfo(502)
        For i = 0 To UBound(arrNumber) Step 1
            If Len(strNumber) <> 0 Then
                strNumber = strNumber & vbTab & arrNumber(i)

            Else
                strNumber = arrNumber(i)

            End If
        Next

        '申立理由
        arrSaisin = NEA_Comn.NEA_GetEntryDBInfo(503)
        For i = 0 To UBound(arrSaisin) Step 1
            If Len(strSaisin) <> 0 Then
                strSaisin = strSaisin & vbTab & arrSaisin(i)
            Else
                strSaisin = arrSaisin(i)
            End If
        Next


        ' With AutoSearch off, typing does not select entries by itself; NEAG02_vaSp_KeyPress
        ' matches the typed two-character codes instead.
        cmbNumberType.AutoSearch = AutoSearch.None
        cmbNumberType.Items = arrNumber


        cmbSaisinType.AutoSearch = AutoSearch.None
        cmbSaisinType.Items = arrSaisin

        ' Covers only the rows that exist at this point; rows loaded from the table get the types
        ' again in the loop below, and rows added later get them in cmdAddLine.
        For i = 0 To NEAG02_vaSp.Sheets(0).RowCount - 1
            NEAG02_vaSp.Sheets(0).Cells(i, 6).CellType = cmbNumberType

        Next

        For i = 0 To NEAG02_vaSp.Sheets(0).RowCount - 1
            NEAG02_vaSp.Sheets(0).Cells(i, 7).CellType = cmbSaisinType

        Next



        '/************************************************************/
        ' 画面の初期化部分
        '/************************************************************/
        '申立年月日の設定とデータ表示
        If m_strTblCreateDate <> "" Then
            '前画面からの申立年月日ありの場合はテーブルから該当データを抽出し、その内容を表示する
            'ADOレコードセットの生成
            If m_retNEAG02info.State = ADODB.ObjectStateEnum.adStateOpen Then
                ' A recordset left open from before is closed so the Execute result below can
                ' replace it.
                m_retNEAG02info.Close()
            End If

            'SQL文の作成、実行
            strSQL = "SELECT * FROM N9003_KAGOTBL where " &
                     "N9003_HOKENSYANO='" & m_strHonkenId & "' and " &
                     " N9003_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#" &
                     " order by N9003_RECSEQ"

            m_retNEAG02info = NEA_Comn.g_objADOCn.Execute(strSQL)

            'レコード数のチェック
            If m_retNEAG02info.RecordCount = 0 Then
                'データが存在しない場合エラーとする
                MsgBox("介護給付費過誤申立書情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & j & vbCrLf & " Reason=" & strTitle, MsgBoxStyle.Critical, Me.Text)
                End
            End If

            '申立年月日：年号，年，月，日の表示
            '明細情報の行数設定
            NEAG02_cboUKEGG.Text = NEAG02_GetGMousi("1")
            ' Together with the era line above, these calls each split the current record's
            ' N9003_MOUSITATEYMD again and return the era, year, month and day for the four date
            ' combos.
            NEAG02_cboUKEYY.Text = NEAG02_GetGMousi("2")
            NEAG02_cboUKEMM.Text = NEAG02_GetGMousi("3")
            NEAG02_cboUKEDD.Text = NEAG02_GetGMousi("4")

            ' The grid gets exactly one row per stored record, which replaces the default rows.
            NEAG02_vaSp.Sheets(0).RowCount = m_retNEAG02info.RecordCount

            '明細情報の表示
            m_retNEAG02info.MoveFirst()

            ' Walks the records in step with the grid rows; MoveNext at the end of each pass keeps
            ' row i paired with record i.
            For i = 0 To m_retNEAG02info.RecordCount - 1
                With NEAG02_vaSp.Sheets(0)
                    '事業所番号
                    .Cells(i, 0).Text = m_retNEAG02info.Fields("N9003_JIGYOSYONO").Value

                    '事業所名
                    .Cells(i, 1).Text = IIf(IsDBNull(m_retNEAG02info.Fields("N9003_JIGYOSYONAME").Value),
                                            "", Trim(m_retNEAG02info.Fields("N9003_JIGYOSYONAME").Value.ToString()))

                    '証記載保険者番号
                    .Cells(i, 2).Text = m_retNEAG02info.Fields("N9003_KISAIHKNNO").Value

                    '被保険者番号
                    .Cells(i, 3).Text = m_retNEAG02info.Fields("N9003_HIHKNNO").Value

                    '被保険者氏名
                    .Cells(i, 4).Text = IIf(IsDBNull(m_retNEAG02info.Fields("N9003_HIHKNNAME").Value),
                                            "", Trim(m_retNEAG02info.Fields("N9003_HIHKNNAME").Value.ToString()))

                    '申請書のサービス提供年月については、内部は2018/04及び和暦表示が必要⇒和暦の表示操作をしていてサービス提供年月表示が必要
                    .Cells(i, 5).Text = m_retNEAG02info.Fields("N9003_SVCETEIKYOYM").Value

                    ' The stored yyyyMM value first goes into column 5 as it is; it is then
                    ' formatted as "0000/00" and converted to era text, and if an era entry
                    ' matches, the cell is overwritten with that entry's two-character prefix plus
                    ' the era text.
                    Dim gengoSVCETEIKYOYM As String
                    gengoSVCETEIKYOYM = NEAG00.FormatDate(NEAG00.FormatDate(m_retNEAG02info.Fields("N9003_SVCETEIKYOYM").Value, "0000/00"), "gggee年mm月")

                    NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
                    For j = 0 To UBound(NEA_Comn.g_arrNengou) Step 1

                        ' Compares the first two characters of the era text with an entry's last
                        ' two characters; the loop does not exit, so every matching entry rewrites
                        ' the cell.
                        If Microsoft.VisualBasic.Left(gengoSVCETEIKYOYM, 2) = Microsoft.VisualBasic.Right(NEA_Comn.g_arrNengou(j), 2) Then
                            gengoSVCETEIKYOYM = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(j), 2) & gengoSVCETEIKYOYM
                            .Cells(i, 5).Text = gengoSVCETEIKYOYM
                        End If

                    Next
                    '様式番号
                    .Cells(i, 6).CellType = cmbNumberType

                    ' Cleared first so that a stored form number matching no list entry leaves the
                    ' cell empty, and the row check then rejects the row at save time.
                    .Cells(i, 6).Text = ""

                    For j = 0 To UBound(arrNumber) Step 1

                        ' Matches the stored code against the first two characters of each list
                        ' entry and shows the whole entry text; the first match wins.
                        If m_retNEAG02info.Fields("N9003_KAGOYOSIKINO").Value.ToString = arrNumber(j).Substring(0, 2) Then

                            .Cells(i, 6).Text = arrNumber(j)
                            Exit For

                        End If

                    Next


                    '申立理由
                    .Cells(i, 7).CellType = cmbSaisinType
                    .Cells(i, 7).Text = ""

                    ' Same lookup for the reason code against the reason list; no match leaves the
                    ' cell empty.
                    For j = 0 To UBound(arrSaisin) Step 1

                        If m_retNEAG02info.Fields("N9003_KAGORIYUCD").Value.ToString = arrSaisin(j).Substring(0, 2) Then

                            .Cells(i, 7).Text = arrSaisin(j)
                            Exit For

                        End If

                    Next
                End With

                m_retNEAG02info.MoveNext()

            Next

        Else
            '前画面からの申立年月日なしの場合はシステム日付から西暦→和暦へ変換して表示する
            Dim arrNowDate() As String
            Dim strNowDate As String
            Dim arryear() As String

            ReDim Preserve arrNowDate(0)

            ' Splits Now as text on "/"; in a culture whose date text is year/month/day followed
            ' by the time, element 1 is the month and element 2 starts with the day, hence Left(…,
            ' 2) below.
            arrNowDate = Split(Now, "/")
            ' Era form of today; splitting it on 年 leaves the era name followed by the year in
            ' element 0.
            strNowDate = NEAG00.FormatDate(Date.Now.ToString("yyyy/MM/dd"), "ggge年m月d日")
            arryear = Split(strNowDate, "年")

            For i = 0 To UBound(NEA_Comn.g_arrNengou) Step 1
                ' Picks the era entry whose text ends with the first two characters of the era
                ' date, i.e. the era name.
                If NEA_Comn.g_arrNengou(i).EndsWith(Mid(strNowDate, 1, 2)) Then
                    NEAG02_cboUKEGG.Text = NEA_Comn.g_arrNengou(i)
                    Exit For
                End If
            Next

            ' Drops the two-character era name from element 0, leaving the era year.
            NEAG02_cboUKEYY.Text = Mid(arryear(0), 3)
            NEAG02_cboUKEMM.Text = arrNowDate(1)
            NEAG02_cboUKEDD.Text = Microsoft.VisualBasic.Left(arrNowDate(2), 2)

        End If

        Me.Cursor = Windows.Forms.Cursors.Default

        Exit Sub

' Reached on any Load failure; after the message, End stops the application.
LoadERR:
        strwMSG = "NEAG02(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                 & " Code=" & Err.Number & vbCrLf _
                 & " Reason=" & Err.Description
        MsgBox(strwMSG, MsgBoxStyle.Critical, Me.Text)
        End


    End Sub

    ''' <summary>
    ''' Runs on every close, whether by the title bar, cmdEnd or a successful cmdExec, and shows
    ''' NEAG00 again.
    ''' </summary>
    Private Sub NEAG02_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim strMSG As String
        On Error GoTo UnloadERR

        NEAG00.Visible = True

        Exit Sub

UnloadERR:
        strMSG = "NEAG02(Form_Unload関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Selects the whole text after each key once the era combo is non-empty, so the next key
    ''' replaces it instead of appending.
    ''' </summary>
    Private Sub NEAG02_cboUKEGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG02_cboUKEGG.Text) > 0 Then
            NEAG02_cboUKEGG.SelectionStart = 0
            NEAG02_cboUKEGG.SelectionLength = Len(NEAG02_cboUKEGG.Text)
        End If

    End Sub

    Private Sub NEAG02_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cmdAddLine.Click
        Dim strMSG As String

        On Error GoTo AddLineERR

        ' Caps the grid at 9999 rows, which also keeps RECSEQ within the four digits of the "0000"
        ' pattern used by cmdExec.
        If NEAG02_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG02_vaSp.Sheets(0)
                .RowCount = .RowCount + 1
                ' A new row needs the combo cell types explicitly, because Load assigned them only
                ' to rows that existed then.
                .Cells(.RowCount - 1, 6).CellType = cmbNumberType
                .Cells(.RowCount - 1, 7).CellType = cmbSaisinType
            End With

        Else
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)

        End If
        Exit Sub

AddLineERR:
        strMSG = "NEAG02(NEAG02_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description

        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub NEAG02_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cmdDelLine.Click
        Dim strMSG As String

        On Error GoTo DelLineERR
        With NEAG02_vaSp.Sheets(0)
            ' Never removes the last remaining row; with more than one row it asks for
            ' confirmation and removes the active row.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    .Rows.Item(.ActiveRowIndex).Remove()
                End If
            End If
        End With
        Exit Sub

DelLineERR:
        strMSG = "NEAG02(NEAG02_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Leaves without saving; Close fires FormClosed, which already shows NEAG00.
    ''' </summary>
    Private Sub NEAG02_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cmdEnd.Click
        Dim strMSG As String

        On Error GoTo EndERR
        Me.Close()

        NEAG00.Visible = True

        Exit Sub

EndERR:
        strMSG = "NEA02(NEAG02_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Must be called before the form loads, since Load decides between the stored set and a new
    ''' entry from m_strTblCreateDate; an empty strCreateDate means a new entry.
    ''' </summary>
    Public Sub NEAG02_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
        Dim strMSG As String

        On Error GoTo SetCreateDateERR
        'NEAG02で更新するテーブルのキーとなる作成日付をフォーム変数にセット
        m_strTblCreateDate = strCreateDate

        'NEAG02で更新するテーブルの更新区分をフォーム変数にセット
        m_strTranskbn = strTranskbn

        Exit Sub

SetCreateDateERR:

        strMSG = "NEAG02(NEAG02_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Returns one date part of the current record's filing date: "1" the era with its list prefix,
    ''' "2" the era year, "3" and "4" the stored two-digit month and day. An empty field, an unknown
    ''' code or an error gives "".
    ''' </summary>
    Private Function NEAG02_GetGMousi(ByVal strCode As String) As String
        Dim errMSG As String
        Dim strGMousi As String

        On Error GoTo GetGMousiERR
        strGMousi = ""
        If m_retNEAG02info.Fields("N9003_MOUSITATEYMD").Value <> "" Then
            Dim strGMousiTemp(2) As String
            Dim strGMousitatebi As String
            Dim gengo As String
            Dim nen As String
            Dim k As Integer
            Dim arrDate() As String

            'DBには申立年月日は20180509の形式でセットされている為、年・月・日に分割格納
            strGMousiTemp(0) = Microsoft.VisualBasic.Left(m_retNEAG02info.Fields("N9003_MOUSITATEYMD").Value, 4)
            ' The field holds eight digits yyyymmdd: characters 1 to 4 are the year, 5 and 6 the
            ' month, and the last two the day.
            strGMousiTemp(1) = Mid(m_retNEAG02info.Fields("N9003_MOUSITATEYMD").Value, 5, 2)
            strGMousiTemp(2) = Microsoft.VisualBasic.Right(m_retNEAG02info.Fields("N9003_MOUSITATEYMD").Value, 2)

            'yyyy/mm/dd形式を格納したものを和暦に変換
            strGMousitatebi = NEAG00.FormatDate(strGMousiTemp(0) & "/" & strGMousiTemp(1) & "/" & strGMousiTemp(2), "gggee年mm月dd日")

            '変換されたものを和暦の元号、年号、年月に分割
            arrDate = Split(strGMousitatebi, "年")

            ' Element 0 of the era text is the era name followed by the two-digit era year, so the
            ' first two characters give the era and the rest gives the year.
            gengo = Microsoft.VisualBasic.Left(arrDate(0), 2)
            nen = Mid(arrDate(0), 3)

            ' Rebuilds the era as the matching entry's first two characters plus the era name, so
            ' the result lines up with the entry text that the era combo lists.
            For k = 0 To UBound(NEA_Comn.g_arrNengou) Step 1
                If gengo = Microsoft.VisualBasic.Right(NEA_Comn.g_arrNengou(k), 2) Then
                    gengo = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(k), 2) & gengo
                End If
            Next

            ' The month and day come from the raw stored digits, not from the era text, so they
            ' keep their leading zeros.
            Select Case strCode
                Case "1"
                    '元号
                    strGMousi = gengo

                Case "2"
                    '年
                    strGMousi = nen

                Case "3"
                    '月
                    strGMousi = strGMousiTemp(1)

                Case "4"
                    '日
                    strGMousi = strGMousiTemp(2)

            End Select
        Else

            Return ""

        End If

        Return strGMousi

GetGMousiERR:
        errMSG = "NEAG02(NEAG02_GetGMousi関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf _
               & " Reason=" & Err.Description
        MsgBox(errMSG, MsgBoxStyle.Critical, Me.Text)
        Return strGMousi

    End Function

    ''' <summary>
    ''' Saves the grid: it resets the highlights, validates the date and then every row, confirms
    ''' the replace case, and deletes and reinserts rows in one transaction. It then closes the
    ''' form, so any early Exit Sub keeps the form open with the faulty input highlighted.
    ''' </summary>
    Private Sub NEAG02_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cmdExec.Click
        Dim strErrMSG As String

        'データ更新用のADOセット
        Dim ropNEA01Cmn As New ADODB.Recordset()

        Dim blnRet As Boolean
        Dim i As Integer
        Dim iCnt As Integer
        Dim strJyusyaNO As String
        Dim strKibanNO As String
        Dim strHnsyaNO As String
        Dim strSvcdate As String

        Dim strSyosikiNO As String
        Dim strSaisinsyaCode As String
        Dim strValue As String

        Dim iRet As Short
        Dim strCreateDate As Date
        Dim blnTrans As Boolean

        'エラーメッセージの初期化
        strErrMSG = ""

        Dim strTsuuichi As String

        strValue = ""

        On Error GoTo ExecErr
        Me.Cursor = Windows.Forms.Cursors.WaitCursor


        'スプレッドの背景色設定
        For i = 1 To NEAG02_vaSp.Sheets(0).RowCount
            For iCnt = 1 To 8
                If iCnt = 2 Or iCnt = 5 Then
                Else
                    NEAG02_vaSp.Sheets(0).Cells(i - 1, iCnt - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)

                End If
            Next
        Next

        'プルダウンの背景色をリセット（フレームにある明細部以外）
        NEAG02_cboUKEGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG02_cboUKEYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG02_cboUKEMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG02_cboUKEDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)      '#FFFFFF=白色


        '申立年月日の入力チェック
        blnRet = NEA_Comn.NEAP01_InputYMDCheck_Proc(NEAG02_cboUKEGG.Text, NEAG02_cboUKEYY.Text, NEAG02_cboUKEMM.Text, NEAG02_cboUKEDD.Text, strErrMSG)
        If Not blnRet Then

            MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMSG, MsgBoxStyle.Exclamation, Me.Text)
            NEAG02_cboUKEGG.Focus()
            NEAG02_cboUKEGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG02_cboUKEYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG02_cboUKEMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG02_cboUKEDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)   '#C0FFFF=黄色

            Me.Cursor = Windows.Forms.Cursors.Default
            Exit Sub

        End If
        '申立年月日については、元号表示⇒西暦表示が必要
        Dim serverSVCETEIKYOYM As String = NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG02_cboUKEGG.Text, 2) & "/" & NEAG02_cboUKEYY.Text & "/" & NEAG02_cboUKEMM.Text & "/" & NEAG02_cboUKEDD.Text, "yyyy/MM/dd")
        Dim serverDateTemp() As String
        serverDateTemp = Split(serverSVCETEIKYOYM, "/")
        serverSVCETEIKYOYM = serverDateTemp(0) & serverDateTemp(1) & serverDateTemp(2)


        '明細情報の入力チェック
        For i = 0 To NEAG02_vaSp.Sheets(0).RowCount - 1

            strKibanNO = NEAG02_vaSp.Sheets(0).Cells(i, 2).Text
            strJyusyaNO = NEAG02_vaSp.Sheets(0).Cells(i, 0).Text
            strHnsyaNO = NEAG02_vaSp.Sheets(0).Cells(i, 3).Text
            strSvcdate = NEAG02_vaSp.Sheets(0).Cells(i, 5).Text
            strSyosikiNO = NEAG02_vaSp.Sheets(0).Cells(i, 6).Text
            strSaisinsyaCode = NEAG02_vaSp.Sheets(0).Cells(i, 7).Text

            ' The argument order maps columns 2, 0, 3, 5, 6 and 7 onto the check's parameters; its
            ' column codes follow the grid, not the parameter names.
            blnRet = NEAG02_InputSpCheck_Proc(strKibanNO, strJyusyaNO, strHnsyaNO, strSvcdate, strSyosikiNO, strSaisinsyaCode, strValue, strErrMSG)
            If strValue <> "0" Then
                MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMSG, MsgBoxStyle.Exclamation, Me.Text)


                NEAG02_vaSp.Sheets(0).Cells(i, CInt(strValue) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
                Me.Cursor = Windows.Forms.Cursors.Default
                Exit Sub
            End If

        Next i

        ' ＤＢ更新処理ＳＴ
        '実行確認メッセージ表示
        If m_strTranskbn = "1" Then
            ropNEA01Cmn = CreateObject("ADODB.Recordset")

            'SQL文の作成、実行
            strSQL = "SELECT * FROM N9003_KAGOTBL WHERE "

            '条件：保険者番号
            strSQL = strSQL & "N9003_HOKENSYANO='" & m_strHonkenId & "'"

            '条件：更新区分
            strSQL = strSQL & " AND N9003_TRANSKBN='0'"

            'ADOコネクション取得
            Call ropNEA01Cmn.Open(strSQL, NEA_Comn.g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If ropNEA01Cmn.RecordCount = 0 Then
                ropNEA01Cmn.Close()
            Else
                ropNEA01Cmn.Close()
                iRet = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If iRet = vbNo Then    ' [いいえ]
                    Me.Cursor = Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        ' 作成日は共通テーブルに格納する書き込み基盤用のものは現在の日付として生成する
        strCreateDate = NEAG00.FormatDate(Date.Now, "yyyy/MM/dd HH:mm:ss")

        ' A new entry or replace mode takes this branch; an existing set with flag "0" takes the
        ' Else branch; any other flag with a timestamp writes nothing but still closes the form.
        If m_strTblCreateDate = "" Or m_strTranskbn = "1" Then

            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ExecErr, which rolls it back and leaves the entered set as it was.
            NEA_Comn.g_objADOCn.BeginTrans()
            ' Tells ExecErr whether a rollback is needed.
            blnTrans = True
            '更新区分「1:変更」の場合、同一保険者のデータを削除
            If m_strTranskbn = "1" Then
                strTsuuichi = "delete from N9003_KAGOTBL where "

                '保険者番号
                strTsuuichi = strTsuuichi & "N9003_HOKENSYANO='" & m_strHonkenId & "'"

                '更新区分
                strTsuuichi = strTsuuichi & " and N9003_TRANSKBN= '0'"

                'SQL文の実行
                NEA_Comn.g_objADOCn.Execute(strTsuuichi)

            End If

            ' i runs 1-based because NEAG02_GetMatrixValue subtracts 1, and the same i, in the
            ' "0000" pattern, becomes RECSEQ, so grid order becomes stored order.
            For i = 1 To NEAG02_vaSp.Sheets(0).RowCount
                strTsuuichi = "insert into N9003_KAGOTBL" &
                    " (N9003_HOKENSYANO,N9003_CREDATE,N9003_RECSEQ,N9003_MOUSITATEYMD,N9003_MOUSITATEKBN,N9003_JIGYOSYONO,N9003_JIGYOSYONAME,N9003_KISAIHKNNO,N9003_HIHKNNO,N9003_HIHKNNAME,N9003_SVCETEIKYOYM," &
                    "N9003_KAGOYOSIKINO,N9003_KAGOYOSIKINONM,N9003_KAGORIYUCD,N9003_KAGORIYUCDNM,N9003_TRANSKBN,N9003_TRANSDATE,N9003_SINSAYM,N9003_MEDIAKBN,N9003_SYSUSERID,N9003_SYSREGDATE,N9003_SYSUPDDATE,N9003_DUMM)" &
                    " values("

                '保険者番号
                strTsuuichi = strTsuuichi & "'" & m_strHonkenId & "',"

                ' Each text value below passes through NEAG02_GetMatrixValue, which trims it and
                ' doubles apostrophes so it fits inside the quoted literal.
                strTsuuichi = strTsuuichi & "#" & strCreateDate & "#,"

                '連番
                strTsuuichi = strTsuuichi & "'" & NEAG00.FormatDate(i, "0000") & "',"
                '申立年月日
                strTsuuichi = strTsuuichi & "'" & serverSVCETEIKYOYM & "',"

                '申立区分
                strTsuuichi = strTsuuichi & "'2',"

                '事業所番号
                strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 1) & "',"

                '事業所名
                strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 2) & "',"

                '上記証記載保険者番号
                strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 3) & "',"

                '被保険者番号
                strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 4) & "',"

                '被保険者氏名
                strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 5) & "',"

                'サービス提供年月
                strTsuuichi = strTsuuichi & "'" & NEAG02_FormatYMD(NEAG02_GetMatrixValue(i, 6)) & "',"

                '様式番号
                strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 7), 1) & "',"


                ' The chosen form-number entry is split by NEA_Comn.NEA_GetValue: part 1 goes to
                ' KAGOYOSIKINO above and part 2 to KAGOYOSIKINONM here.
                strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 7), 2) & "',"

                ' The reason entry in column 8 is split the same way: part 1 goes to KAGORIYUCD
                ' and part 2 to KAGORIYUCDNM.
                strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 8), 1) & "',"


                strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 8), 2) & "',"

                ' New rows always start with TRANSKBN '0', the flag the replace check and the
                ' replace delete look for.
                strTsuuichi = strTsuuichi & "'" & "0" & "',"

                ' TRANSDATE starts as null.
                strTsuuichi = strTsuuichi & "null" & ","
                '申請処理日
                strTsuuichi = strTsuuichi & "null" & ","
                'メディア区分
                strTsuuichi = strTsuuichi & "null" & ","
                ' SYSUSERID is the fixed text "NEA01".
                strTsuuichi = strTsuuichi & "'" & "NEA01" & "',"

                ' SYSREGDATE and SYSUPDDATE below both take the new timestamp in this branch.
                strTsuuichi = strTsuuichi & "#" & strCreateDate & "#,"

                strTsuuichi = strTsuuichi & "#" & strCreateDate & "#,"

                ' N9003_DUMM is null; this closes the values list.
                strTsuuichi = strTsuuichi & "null)"

                'SQL文の実行
                NEA_Comn.g_objADOCn.Execute(strTsuuichi)

            Next
            ' Commits only after every row is inserted; clearing the flag keeps a later error from
            ' rolling back work that is already committed.
            NEA_Comn.g_objADOCn.CommitTrans()
            blnTrans = False

        Else
            '作成日を更新日として書き込み、作成日は再取得

            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ExecErr, which rolls it back and leaves the stored set as it was.
            If m_strTranskbn = "0" Then
                ' Deletes the loaded set by insurer and its original timestamp, then reinserts the
                ' grid rows under the new timestamp, so the set gets a new key.
                NEA_Comn.g_objADOCn.BeginTrans()
                blnTrans = True
                strTsuuichi = "delete from N9003_KAGOTBL where "

                '保険者番号
                strTsuuichi = strTsuuichi & "N9003_HOKENSYANO='" & m_strHonkenId & "'"

                '作成日
                strTsuuichi = strTsuuichi & " and N9003_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"


                'SQL文の実行
                NEA_Comn.g_objADOCn.Execute(strTsuuichi)

                For i = 1 To NEAG02_vaSp.Sheets(0).RowCount
                    ' Rewinds on every row, so every reinserted row takes TRANSKBN and SYSREGDATE
                    ' from the first loaded record.
                    m_retNEAG02info.MoveFirst()

                    strTsuuichi = "insert into N9003_KAGOTBL" &
                         " (N9003_HOKENSYANO,N9003_CREDATE,N9003_RECSEQ,N9003_MOUSITATEYMD,N9003_MOUSITATEKBN,N9003_JIGYOSYONO,N9003_JIGYOSYONAME,N9003_KISAIHKNNO,N9003_HIHKNNO,N9003_HIHKNNAME,N9003_SVCETEIKYOYM," &
                         "N9003_KAGOYOSIKINO,N9003_KAGOYOSIKINONM,N9003_KAGORIYUCD,N9003_KAGORIYUCDNM,N9003_TRANSKBN,N9003_TRANSDATE,N9003_SINSAYM,N9003_MEDIAKBN,N9003_SYSUSERID,N9003_SYSREGDATE,N9003_SYSUPDDATE,N9003_DUMM)" &
                         " values("

                    '保険者番号
                    strTsuuichi = strTsuuichi & "'" & m_strHonkenId & "',"

                    '作成日
                    strTsuuichi = strTsuuichi & "#" & strCreateDate & "#,"

                    '連番
                    strTsuuichi = strTsuuichi & "'" & NEAG00.FormatDate(i, "0000") & "',"
                    strTsuuichi = strTsuuichi & "'" & serverSVCETEIKYOYM & "',"

                    strTsuuichi = strTsuuichi & "'" & "2" & "',"


                    '事業所番号
                    strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 1) & "',"

                    '事業所名
                    strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 2) & "',"

                    '上記証記載保険者番号
                    strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 3) & "',"

                    '被保険者番号
                    strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 4) & "',"

                    '被保険者氏名
                    strTsuuichi = strTsuuichi & "'" & NEAG02_GetMatrixValue(i, 5) & "',"

                    'サービス提供年月
                    strTsuuichi = strTsuuichi & "'" & NEAG02_FormatYMD(NEAG02_GetMatrixValue(i, 6)) & "',"

                    '様式番号
                    strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 7), 1) & "',"


                    strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 7), 2) & "',"

                    strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 8), 1) & "',"


                    strTsuuichi = strTsuuichi & "'" & NEA_Comn.NEA_GetValue(NEAG02_GetMatrixValue(i, 8), 2) & "',"

                    ' Keeps the loaded set's update flag instead of resetting it to '0'.
                    strTsuuichi = strTsuuichi & "'" & m_retNEAG02info.Fields("N9003_TRANSKBN").Value & "',"

                    strTsuuichi = strTsuuichi & "null" & ","
                    '申請処理日
                    strTsuuichi = strTsuuichi & "null" & ","
                    'メディア区分
                    strTsuuichi = strTsuuichi & "null" & ","
                    strTsuuichi = strTsuuichi & "'" & "NEA01" & "',"

                    ' SYSREGDATE keeps the first loaded record's registration time; only
                    ' SYSUPDDATE below takes the new timestamp.
                    strTsuuichi = strTsuuichi & "#" & NEAG00.FormatDate(m_retNEAG02info.Fields("N9003_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"

                    strTsuuichi = strTsuuichi & "#" & strCreateDate & "#,"

                    strTsuuichi = strTsuuichi & "null)"

                    'SQL文の実行
                    NEA_Comn.g_objADOCn.Execute(strTsuuichi)

                Next
                NEA_Comn.g_objADOCn.CommitTrans()
                blnTrans = False


            End If
        End If

        ' Appended only after a save that reaches this point; validation exits, a No answer and
        ' errors all skip it.
        NEA_Comn.g_strChange = NEA_Comn.g_strChange & "NEAG02"
        'カーソルを元に戻す
        Me.Cursor = Windows.Forms.Cursors.Default

        '画面を閉じかつNEAG00を表示。
        Me.Close()


        ' FormClosed also sets this, so NEAG00 is shown either way.
        NEAG00.Visible = True

        Exit Sub

' Rolls back only while a transaction is open; the form stays open with its input so the user can
' correct it and save again. Errors raised inside helpers without their own handler, such as
' NEAG02_FormatYMD, also end up here.
ExecErr:
        strErrMSG = "NEAG02(NEAG02_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                  & " Code=" & Err.Number & vbCrLf _
                  & " Reason=" & Err.Description
        If blnTrans Then
            blnTrans = False
            NEA_Comn.g_objADOCn.RollbackTrans()
        End If

        MsgBox(strErrMSG, MsgBoxStyle.Critical, Me.Text)
        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Empties the date combos and shrinks the grid to one blank row; the stored timestamp and the
    ''' update flag stay as they are, so a later save still takes the branch chosen at load.
    ''' </summary>
    Private Sub NEAG02_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cmdReset.Click
        Dim strMSG As String

        On Error GoTo ResetERR

        'クリアボタン押下時の処理
        '申立年月日の情報の初期化
        NEAG02_cboUKEGG.Text = ""
        NEAG02_cboUKEYY.Text = ""
        NEAG02_cboUKEMM.Text = ""
        NEAG02_cboUKEDD.Text = ""

        '明細情報の初期化
        With NEAG02_vaSp.Sheets(0)
            .ColumnCount = 8
            ' The cell types on row 0 stay in place, so its combo columns keep working.
            .RowCount = 1
        End With

        NEAG02_vaSp.ActiveSheet.Columns(0).Width = 98
        NEAG02_vaSp.ActiveSheet.Cells(0, 0).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(1).Width = 240
        NEAG02_vaSp.ActiveSheet.Cells(0, 1).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(2).Width = 140
        NEAG02_vaSp.ActiveSheet.Cells(0, 2).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(3).Width = 120
        NEAG02_vaSp.ActiveSheet.Cells(0, 3).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(4).Width = 140
        NEAG02_vaSp.ActiveSheet.Cells(0, 4).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(5).Width = 136
        NEAG02_vaSp.ActiveSheet.Cells(0, 5).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(6).Width = 260
        NEAG02_vaSp.ActiveSheet.Cells(0, 6).Text = ""

        NEAG02_vaSp.ActiveSheet.Columns(7).Width = 685
        NEAG02_vaSp.ActiveSheet.Cells(0, 7).Text = ""

        Exit Sub

ResetERR:
        strMSG = "NEAG02(NEAG02_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
              & " Code=" & Err.Number & vbCrLf _
              & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Handles the grid's Advance event: it puts the active cell back at (0, 0), scrolls it into
    ''' view and moves focus to the add-line button.
    ''' </summary>
    Private Sub NEAG02_vaSp_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles NEAG02_vaSp.Advance
        With NEAG02_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            NEAG02_vaSp.ActiveSheet.SetActiveCell(0, 0)
            NEAG02_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With

        NEAG02_cmdAddLine.Focus()

    End Sub

    ''' <summary>
    ''' Handles three jobs on leaving a cell: it locks the name columns, converts the service month
    ''' between its compact and era forms, and fills the names by lookup. Errors are reported and
    ''' the move goes on.
    ''' </summary>
    Private Sub NEAG02_vaSp_LeaveCell(ByVal sender As Object, ByVal EventArgs As LeaveCellEventArgs) Handles NEAG02_vaSp.LeaveCell
        Dim strYMD As String
        Dim strMSG As String
        Dim strCurrent As String

        On Error GoTo LeaveCellERR

        '事業所名
        If EventArgs.NewColumn = 1 Then
            ' Locks the office-name cell of the row being entered while it is active and unlocks
            ' it when any other column is entered, so the name cannot be typed directly.
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 1).Locked = True
        Else
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 1).Locked = False
        End If

        '被保険者氏名
        If EventArgs.NewColumn = 4 Then
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Locked = True
        Else
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Locked = False
        End If

        'サービス提供年月
        If EventArgs.Column = 5 Then
            If Len(NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 5).Text) = 5 Then
                strYMD = NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 5).Text

                NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
                For i = 0 To UBound(NEA_Comn.g_arrNengou) Step 1
                    If Microsoft.VisualBasic.Left(strYMD, 1) = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 1) Then
                        strCurrent = NEA_Comn.g_arrNengou(i) & Mid(strYMD, 2, 2) & "年" & Mid(strYMD, 4, 2) & "月"

                        ' The date check drops the first two characters of the built text, and
                        ' only a text that passes replaces the cell; otherwise the five characters
                        ' stay.
                        If NEA_Comn.IsDate_Check(Microsoft.VisualBasic.Right(strCurrent, Len(strCurrent) - 2)) Then
                            NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 5).Text = strCurrent
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        '和暦Format_START
        If EventArgs.NewColumn = 5 Then
            If Not NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text = "" Then
                strCurrent = NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text
                If IsDate(NEAG00.FormatDate(Mid(NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text, 3, Len(NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text) - 1), "yyyy/MM")) Then
                    strYMD = Microsoft.VisualBasic.Left(NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text, 1) & Mid(NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text, 5, 2) _
                           & Mid(NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text, 8, 2)
                    ' Any result other than five characters, or a text that is not a date, puts
                    ' the original text back unchanged.
                    If Len(strYMD) = 5 Then
                        NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text = strYMD
                    Else
                        NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text = strCurrent
                    End If
                Else
                    NEAG02_vaSp.Sheets(0).Cells(EventArgs.NewRow, 5).Text = strCurrent
                End If
            End If
        End If

        '事業所名
        If EventArgs.Column = 0 Then
            strYMD = NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 0).Text
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 1).Text = NEAG02_GetJname(strYMD)
        End If

        '被保険者氏名
        If EventArgs.Column = 3 Then
            strYMD = NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 3).Text
            NEAG02_vaSp.Sheets(0).Cells(EventArgs.Row, 4).Text = NEAG02_GetHname(strYMD)
        End If

        ' Emptying the buffer here means each visit to a code column starts its type-ahead fresh.
        If EventArgs.Column = 6 Or EventArgs.Column = 7 Then
            strCode = ""
        End If

        Exit Sub

LeaveCellERR:
        strMSG = "NEAG02(NEAG02_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
              & " Code=" & Err.Number & vbCrLf _
              & " Reason=" & Err.Description
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Opens the office ledger through NEA_Comn.NEA_MdbConnection_HCAD, then queries
    ''' NEA_Comn.g_objADOCn_HCAD for the name; with several rows, the one with the newest 異動年月日
    ''' wins. It returns "" on connection failure, no match or a null name.
    ''' </summary>
    Private Function NEAG02_GetJname(ByVal strJNo As String) As String
        Dim objHCAD As ADODB.Connection       '事業所台帳DBへの接続オブジェクト
        Dim ropHCAD As ADODB.Recordset = New ADODB.Recordset        '事業所台帳(サービス)レコードセット
        Dim reason As String
        Dim strJname As String
        Dim strErrCode As Integer

        On Error GoTo HCAD_ConnectERR
        ropHCAD = New ADODB.Recordset

        strJname = ""

        '事業所情報の取得
        reason = ""
        If Not NEA_Comn.NEA_MdbConnection_HCAD("HCADaichou", strErrCode, reason) Then

            MsgBox("事業所名情報取得でエラーが発生しました。" & vbCrLf & " Code=" & strErrCode & vbCrLf & " Reason=" & reason, MsgBoxStyle.Critical, Me.Text)
            NEAG02_GetJname = ""
            Exit Function

        End If

        If ropHCAD.State = ADODB.ObjectStateEnum.adStateOpen Then
            ropHCAD.Close()
        End If

        'SQL文の設定
        strSQL = "SELECT 事業所名 FROM D5211_事業所台帳_サービス"

        '条件：事業所番号
        strSQL = strSQL & " where 事業所番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        'クエリーの発行及びレコードセットの生成
        ropHCAD = NEA_Comn.g_objADOCn_HCAD.Execute(strSQL)

        If ropHCAD.RecordCount = 0 Then
            ' The ledger connection is closed on both the no-match and the found paths, so each
            ' lookup opens it again.
            NEA_Comn.g_objADOCn_HCAD.Close()
            NEAG02_GetJname = ""
            Exit Function
        End If

        If IsDBNull(ropHCAD.Fields("事業所名").Value) Then
            strJname = ""
        Else
            strJname = Trim(ropHCAD.Fields("事業所名").Value)
        End If
        '事業所台帳DBのCLOSE
        NEA_Comn.g_objADOCn_HCAD.Close()
        NEA_Comn.g_objADOCn_HCAD = Nothing

        NEAG02_GetJname = strJname
        Exit Function

HCAD_ConnectERR:
        reason = "事業所名情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf _
           & " Code=" & Err.Number & vbCrLf _
           & " Reason=" & Err.Description

        MsgBox(reason, MsgBoxStyle.Critical, Me.Text)
        ' On error, the message is shown and whatever name was read so far is returned, which is
        ' "" unless the failure came after the read.
        NEAG02_GetJname = strJname

    End Function

    ''' <summary>
    ''' Same lookup against the recipient ledger through NEA_Comn.NEA_MdbConnection_HCAJ, returning
    ''' the newest 氏名カナ; unlike NEAG02_GetJname, a connection failure returns "" without a message.
    ''' </summary>
    Private Function NEAG02_GetHname(ByVal strHNo As String) As String
        Dim objHCAJ As ADODB.Connection       '受給者台帳DBへの接続オブジェクト
        Dim ropHCAJ As ADODB.Recordset = New ADODB.Recordset        '受給者台帳レコードセット
        Dim reason As String
        Dim strName As String
        Dim strErrCode As Integer

        On Error GoTo HCAJ_ConnectERR

        strName = ""

        '個人情報の取得
        reason = ""
        If Not NEA_Comn.NEA_MdbConnection_HCAJ("HCAJukyuusha", strErrCode, reason) Then

            NEAG02_GetHname = ""
            Exit Function

        End If

        If ropHCAJ.State = ADODB.ObjectStateEnum.adStateOpen Then
            ropHCAJ.Close()
        End If

        'SQL文の設定
        strSQL = "SELECT 氏名カナ FROM D5311_受給者台帳"

        '条件：被保険者番号
        strSQL = strSQL & " where 被保険者番号='" & Replace(strHNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        'クエリーの発行及びレコードセットの生成
        ropHCAJ = NEA_Comn.g_objADOCn_HCAJ.Execute(strSQL)

        If ropHCAJ.RecordCount = 0 Then
            NEA_Comn.g_objADOCn_HCAJ.Close()
            NEAG02_GetHname = ""
            Exit Function
        End If

        If IsDBNull(ropHCAJ.Fields("氏名カナ").Value) Then
            strName = ""
        Else
            strName = Trim(ropHCAJ.Fields("氏名カナ").Value)
        End If
        '受給者台帳DBのCLOSE
        NEA_Comn.g_objADOCn_HCAJ.Close()
        NEA_Comn.g_objADOCn_HCAJ = Nothing

        NEAG02_GetHname = strName
        Exit Function

HCAJ_ConnectERR:
        reason = "被保険者氏名情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf _
           & " Code=" & Err.Number & vbCrLf _
           & " Reason=" & Err.Description

        MsgBox(reason, MsgBoxStyle.Critical, Me.Text)
        NEAG02_GetHname = strName

    End Function

    ''' <summary>
    ''' Checks one grid row in a fixed order and stops at the first failure, writing its 1-based
    ''' grid column to strSpCode and a message to strErrMSG and returning False. When every check
    ''' passes, it returns True with strSpCode 0, which cmdExec compares as "0".
    ''' </summary>
    Public Function NEAG02_InputSpCheck_Proc(ByRef strSpCol1 As String, ByRef strSpCol2 As String, ByRef strSpCol4 As String, ByRef strSpCol6 As String,
                                   ByRef strSpCol7 As String, ByRef strSpCol8 As String, ByRef strSpCode As String, ByRef strErrMSG As String) As Boolean
        Dim strReSpCol6 As String
        Dim strResult7 As String
        Dim strResult8 As String

        On Error GoTo ErrorHandler
        NEAG02_InputSpCheck_Proc = False

        '事業所番号必須項目チェック
        If strSpCol2 = "" Then
            strSpCode = 1
            strErrMSG = "事業所番号が設定されていません。設定してください。"
            Exit Function
        End If

        '事業所番号英数字チェック
        If Not (System.Text.RegularExpressions.Regex.Match(strSpCol2, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success) Then
            strSpCode = 1
            strErrMSG = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            Exit Function
        End If

        '事業所番号桁数チェック
        If Not (Len(strSpCol2) = 10) Then
            strSpCode = 1
            strErrMSG = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        End If

        '証記載保険者番号必須項目チェック
        If strSpCol1 = "" Then
            strSpCode = 3
            strErrMSG = "証記載保険者番号が設定されていません。設定してください。"
            Exit Function
        End If

        '証記載保険者番号数字チェック
        For i = 1 To Len(strSpCol1)
            If Not IsNumeric(Mid(strSpCol1, i, 1)) Then
                strSpCode = 3
                strErrMSG = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                Exit Function

            End If
        Next i

        '証記載保険者番号桁数チェック
        If Not (Len(strSpCol1) = 6) Then
            strSpCode = 3
            strErrMSG = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        End If

        '被保険者番号必須項目チェック
        If strSpCol4 = "" Then
            strSpCode = 4
            strErrMSG = "被保険者番号が設定されていません。設定してください。"
            Exit Function
        End If

        '被保険者番号英数字チェック
        If Not NEA_Comn.NEAP01_isEnNumber(strSpCol4) Then
            strSpCode = 4
            strErrMSG = "入力した被保険者番号が英数字ではありません。もう一度入力してください。"
            Exit Function
        End If

        '被保険者番号桁数チェック
        If Not (Len(strSpCol4) = 10) Then
            strSpCode = 4
            strErrMSG = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        End If

        'サービス提供年月必須チェック
        If strSpCol6 = "" Then
            strSpCode = 6
            strErrMSG = "サービス提供年月が設定されていません。設定してください。"
            Exit Function
        End If

        '申請書のサービス提供年月については、内部は2018/04及び和暦表示が必要⇒和暦の表示操作をしていてサービス提供年月表示が必要
        'サービス提供年月日付判定Start
        Dim errFlg_SVCEYM As Boolean
        errFlg_SVCEYM = False
        ' The month must begin with a whole era entry, as in the era form LeaveCell builds, so the
        ' five-character compact form fails here. Dropping the two-character prefix leaves the era
        ' text, which is converted to yyyyMM.
        For i = 0 To UBound(NEA_Comn.g_arrNengou) Step 1
            If Microsoft.VisualBasic.Left(strSpCol6, 4) = NEA_Comn.g_arrNengou(i) Then
                strServerDate = NEAG00.FormatDate(Mid(strSpCol6, 3, Len(strSpCol6) - 2), "yyyyMM")
                errFlg_SVCEYM = True
                Exit For
            End If
        Next

        If errFlg_SVCEYM = False Then
            strSpCode = 6
            strErrMSG = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            Exit Function
        End If

        ' The yyyyMM value is formatted with the "0000/00" pattern and must then pass IsDate.
        strReSpCol6 = NEAG00.FormatDate(strServerDate, "0000/00")

        If Not (IsDate(strReSpCol6)) Then
            strSpCode = 6
            strErrMSG = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            Exit Function
        End If

        '様式番号必須項目チェック
        strResult7 = NEA_Comn.NEA_GetValue(strSpCol7, 1)
        If strResult7 = "" Then
            strSpCode = 7
            strErrMSG = "様式番号が設定されていません。設定してください。"
            Exit Function
        End If

        '申立理由必須項目チェック
        strResult8 = NEA_Comn.NEA_GetValue(strSpCol8, 1)
        If strResult8 = "" Then
            strSpCode = 8
            strErrMSG = "申立理由コードが設定されていません。設定してください。"
            Exit Function
        End If

        strSpCode = 0
        strErrMSG = Nothing

        Return True

ErrorHandler:
        ' On an unexpected error strSpCode keeps whatever value it had, and only the message is
        ' set.
        strErrMSG = Err.Number & Err.Description
        Return False

    End Function

    ''' <summary>
    ''' Takes 1-based row and column, matching cmdExec's loops, and returns the trimmed cell text
    ''' with apostrophes doubled for an SQL literal; on error it shows a message and returns
    ''' Nothing, which joins as empty text.
    ''' </summary>
    Private Function NEAG02_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
        On Error GoTo ErrorHandler

        Return Trim(CStr(NEAG02_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)).Replace("'", "''")

ErrorHandler:
        Dim strUserMsg As String

        strUserMsg = "NEAG02(NEAG02_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                  & " Code=" & Err.Number & vbCrLf _
                  & " Reason=" & Err.Description

        MsgBox(strUserMsg, MsgBoxStyle.Critical, Me.Text)

    End Function

    Private Sub NEAG02_cboUKEGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter moves focus along era, year, month, day and then the grid; the "13" text is
        ' converted to the Enter key code because Option Strict is off.
        If KeyCode = "13" Then
            NEAG02_cboUKEYY.Focus()
        End If

    End Sub


    Private Sub NEAG02_cboUKEYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Year, month and day select their whole text from two characters on, so the next key
        ' starts a new value.
        If Len(NEAG02_cboUKEYY.Text) > 1 Then
            NEAG02_cboUKEYY.SelectionStart = 0
            NEAG02_cboUKEYY.SelectionLength = Len(NEAG02_cboUKEYY.Text)
        End If

    End Sub


    Private Sub NEAG02_cboUKEYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = "13" Then
            NEAG02_cboUKEMM.Focus()
        End If
    End Sub

    Private Sub NEAG02_cboUKEMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG02_cboUKEMM.Text) > 1 Then
            NEAG02_cboUKEMM.SelectionStart = 0
            NEAG02_cboUKEMM.SelectionLength = Len(NEAG02_cboUKEMM.Text)
        End If

    End Sub

    Private Sub NEAG02_cboUKEMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = "13" Then
            NEAG02_cboUKEDD.Focus()
        End If

    End Sub


    Private Sub NEAG02_cboUKEDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG02_cboUKEDD.Text) > 1 Then
            NEAG02_cboUKEDD.SelectionStart = 0
            NEAG02_cboUKEDD.SelectionLength = Len(NEAG02_cboUKEDD.Text)
        End If

    End Sub

    Private Sub NEAG02_cboUKEDD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG02_cboUKEDD.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = "13" Then
            NEAG02_vaSp.Focus()
        End If

    End Sub

    Private Sub NEAG02_cboUKEGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG02_cboUKEGG.TextChanged
        Call NEA_Comn.Proc_Change(NEAG02_cboUKEGG)
    End Sub

    ''' <summary>
    ''' Type-ahead for the two combo columns: each key is added to strCode, and any entry whose
    ''' first two characters equal the first two of the buffer becomes the cell text; the loop does
    ''' not exit, so the last match wins.
    ''' </summary>
    Private Sub NEAG02_vaSp_KeyPress(ByVal sender As Object, ByVal EventArgs As KeyPressEventArgs) Handles NEAG02_vaSp.KeyPress
        Dim ERR_Message As String
        Dim i As Integer

        Dim keyFlag As Boolean

        On Error GoTo NEAG02_vaSp_KeyPress_Err
        keyFlag = False

        iCount = iCount + 1

        ' On even-numbered key events, a key pressed in a non-empty cell is ignored before any
        ' matching happens.
        If Trim(NEAG02_vaSp.Sheets(0).ActiveCell.Text) <> "" And iCount Mod 2 = 0 Then
            Exit Sub

        End If

        With NEAG02_vaSp.Sheets(0)

            '様式番号
            If .ActiveColumnIndex = 6 Then
                ' Once the buffer holds three characters it keeps only the last one, so typed keys
                ' "1", "2", "3", "4" give "1", "12", "123" (still matching on "12"), then "34".
                If Len(strCode) > 2 Then
                    strCode = Microsoft.VisualBasic.Right(strCode, 1)

                End If

                strCode = strCode & CStr(EventArgs.KeyChar)

                For i = 0 To UBound(arrNumber) Step 1

                    If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrNumber(i), 2) Then
                        .Cells(.ActiveRowIndex, 6).Text = arrNumber(i)
                        keyFlag = True

                    End If

                Next

                If keyFlag = False Then
                    .Cells(.ActiveRowIndex, 6).Text = .Cells(.ActiveRowIndex, 6).Text
                End If


            End If

        End With


        ' The reason column repeats the same matching against the reason list, sharing the same
        ' strCode buffer.
        With NEAG02_vaSp.Sheets(0)

            '申立理由
            If .ActiveColumnIndex = 7 Then
                If Len(strCode) > 2 Then
                    strCode = Microsoft.VisualBasic.Right(strCode, 1)

                End If

                strCode = strCode & CStr(EventArgs.KeyChar)
                For i = 0 To UBound(arrSaisin) Step 1
                    If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrSaisin(i), 2) Then
                        .Cells(.ActiveRowIndex, 7).Text = arrSaisin(i)
                        keyFlag = True

                    End If

                Next

                If keyFlag = False Then
                    .Cells(.ActiveRowIndex, 7).Text = .Cells(.ActiveRowIndex, 7).Text
                End If

            End If

        End With

        Exit Sub

NEAG02_vaSp_KeyPress_Err:
        ERR_Message = "NEA02(NEAG02_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                    & " Code=" & Err.Number & vbCrLf _
                    & " Reason=" & Err.Description

        MsgBox(ERR_Message, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Turns the displayed era month into yyyyMM for N9003_SVCETEIKYOYM: it drops the two-character
    ''' prefix, formats with "yyyy/MM", then removes the slash; Load reads the stored value back
    ''' with "0000/00".
    ''' </summary>
    Private Function NEAG02_FormatYMD(ByRef strDate As String) As String
        Dim strResult As String
        Dim strResultHead As String
        Dim strResultTail As String

        strResult = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM")

        ' With no slash in the formatted text, InStr returns 0 and Left fails; there is no handler
        ' here, so the error goes to cmdExec's ExecErr and the transaction is rolled back.
        strResultHead = Microsoft.VisualBasic.Left(strResult, InStr(strResult, "/") - 1)
        strResultTail = Mid(strResult, InStr(strResult, "/") + 1)
        strResult = strResultHead & strResultTail
        Return strResult

    End Function

    ''' <summary>
    ''' The date panel is rewritten only when the day changes; the time panel is rewritten on every
    ''' tick.
    ''' </summary>
    Private Sub Timer02_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer02.Tick
        If Date.Now.ToString("yyyy/MM/dd") <> _NEAG02_stbInf_Panel2.Text Then
            _NEAG02_stbInf_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
        End If
        _NEAG02_stbInf_Panel3.Text = Date.Now.ToString("HH:mm")

    End Sub

    ''' <summary>
    ''' Makes Enter and Shift+Enter move to the next or previous column with wrapping, both while a
    ''' cell is focused and while it is being edited, so the keys behave the same in both modes.
    ''' </summary>
    Private Sub NEAG02_EditEnter()
        Dim iMap As New FarPoint.Win.Spread.InputMap

        '通常応対
        iMap = NEAG02_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        iMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        iMap.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        '編集時用対応
        iMap = NEAG02_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        iMap.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        iMap.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        '移動
        NEAG02_vaSp.Focus()

    End Sub

    Private Sub NEAG02_vaSp_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles NEAG02_vaSp.ComboCloseUp

    End Sub


End Class
