' Sets the transmission columns of a batch of rows in N9008_SGSARVTSTBL or N9007_SGKAGOTBL and
' builds the transmission CSV for that batch inside one database transaction. Each update function
' opens a transaction, runs an UPDATE keyed on characters 2 to 11 of g_strHihknNo and on
' g_strCreDate, then calls a CSV builder. It commits only when the builder returns True and rolls
' back otherwise. NEAG05_STCsvFile_Create reads the N9008 rows with the same key in N9008_RECSEQ
' order and writes a header line, one detail line per row and a trailer line to
' g_strDensoCsvFileName. The shared connection g_objADOCn and the globals g_strHihknNo,
' g_strCreDate, g_strSinsaYm, g_strOwnNo and g_strDensoCsvFileName must be set before either
' update function is called.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form
	
    '********************************************************************************
    '*  処理概要   : 介護予防・日常生活支援総合事業サービスコード訂正連絡票情報更新
    '*             : 処理
    '*  パラメタ   : lngErrCode (O) - Error Code
    '*             : strErrMsg (O) - Error Message
    '*             : strFlag   (O) - フラグ
    '*  返り値     : True  - 正常
    '*             : False - エラー
    '********************************************************************************
    Public Function NEAG05_N9008_SGSARVTSTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean
        ' Because the function result is never set on the CSV failure path, it stays at its
        ' default of False there; the caller can tell that path from a trapped error because only
        ' that path sets strflag to "false" and has already shown a message.
        Dim rsSelect As New ADODB.Recordset
        Dim strSQL As String

        'エラー時の処理 
        On Error GoTo ErrorHandler
        'エラートラップ用関数の初期化
        strflag = ""

        ' 更新開始

        g_objADOCn.BeginTrans() '介護予防・日常生活支援総合事業トランザクション開始

        ' The SQL is built by concatenation, with dates as #...# literals and g_strSinsaYm
        ' inserted without quotes. Mid(g_strHihknNo, 2, 10) drops the first character, so for
        ' "A1234567890" the key is "1234567890".
        strSQL = "UPDATE N9008_SGSARVTSTBL "
        strSQL = strSQL & "SET N9008_TRANSKBN='1'"
        strSQL = strSQL & ", N9008_TRANSDATE=#" & Now & "#"
        strSQL = strSQL & ", N9008_SINSAYM=" & g_strSinsaYm
        strSQL = strSQL & ", N9008_MEDIAKBN='1'"
        strSQL = strSQL & ", N9008_SYSUPDDATE=#" & Now & "#"
        strSQL = strSQL & " WHERE N9008_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strSQL = strSQL & " AND N9008_CREDATE=#" & g_strCreDate & "#"

        ' The UPDATE runs inside the open transaction, so a later CSV failure can still undo it.
        rsSelect = g_objADOCn.Execute(strSQL)

        '介護予防・日常生活支援総合事業サービスコード訂正連絡票情報伝送用CSVファイル作成時のエラーはこの処理でチェック
        If NEAG05_STCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("介護予防・日常生活支援総合事業サービスコード訂正連絡票情報伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            ' The rollback is done here, not in ErrorHandler, because a False return from the
            ' builder raises no error.
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        ' Reached only when the builder returned True. This includes the case where no rows
        ' matched and no file was written.
        g_objADOCn.CommitTrans() '介護予防・日常生活支援総合事業トランザクション終了

        ' On success, the error outputs are cleared so that values from an earlier call do not
        ' persist.
        lngErrCode = 0
        strErrMsg = Nothing
        NEAG05_N9008_SGSARVTSTBL_Update = True
        Exit Function

ErrorHandler:
        ' Err is read before On Error Resume Next, because that statement resets the Err object.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9008_SGSARVTSTBL_Update = False
        ' Error trapping is switched off so that the rollback cannot loop back into this handler,
        ' for example when the error happened before BeginTrans and no transaction is open.
        On Error Resume Next    'ｴﾗｰﾄﾗｯﾌﾟ解除(VB6.0 SP3以降)
        g_objADOCn.RollbackTrans()
    End Function

    '********************************************************************************
    '*  処理概要   : 介護予防・日常生活支援総合事業サービスコード訂正連絡票情報CSVデータ出力処理処理
    '*  パラメタ   : lngErrCode (O) - Error Code
    '*             : strErrMsg (O) - Error Message
    '*  返り値     : True  - 正常
    '*             : False - エラー
    '********************************************************************************
    Public Function NEAG05_STCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        ' The CSV has three line types, chosen by the first field: 1 is the header, 2 is a detail
        ' line and 3 is the trailer.
        Dim strWrite As String
        Dim strWriteSERV As String
        Dim strWriteMeisai As String

        Dim i As Short
        Dim lngFileNo As Integer
        Dim strFileName As String
        Dim rsMeisai As New ADODB.Recordset
        Dim strSQL As String

        Dim strSvCd As String
        Dim cntSV As Short

        'エラー時の処理 
        On Error GoTo ErrorHandler

        ' The result is set to True first, so both the empty-result exit and the normal end return
        ' True. Only ErrorHandler turns it to False.
        NEAG05_STCsvFile_Create = True
        ' This replaces the instance created by New in the declaration with a late-bound
        ' ADODB.Recordset.
        rsMeisai = CreateObject("ADODB.Recordset")

        '明細ﾚｺｰﾄﾞｾｯﾄの作成
        strSQL = "SELECT * FROM N9008_SGSARVTSTBL"
        ' The WHERE clause uses the same key as the UPDATE in NEAG05_N9008_SGSARVTSTBL_Update, so
        ' the file holds exactly the rows that were just flagged.
        strSQL = strSQL & " WHERE N9008_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strSQL = strSQL & " AND N9008_CREDATE=#" & g_strCreDate & "#"
        strSQL = strSQL & " ORDER BY N9008_RECSEQ"

        With rsMeisai
            ' Cursor type 1 is adOpenKeyset and lock type 1 is adLockReadOnly. A keyset cursor
            ' reports a real RecordCount, which the header and the loop bound both rely on.
            .Open(strSQL, g_objADOCn, 1, 1)
            ' With no matching rows, no file is opened or written, and the function returns True.
            If .EOF = True Then
                .Close()
                Exit Function
            End If

            '*******************************************
            'CSVファイルのOPEN
            '*******************************************
            strFileName = g_strDensoCsvFileName
            ' FreeFile supplies an unused file number, and OpenMode.Output creates or overwrites
            ' the file.
            lngFileNo = FreeFile()
            FileOpen(lngFileNo, strFileName, OpenMode.Output)

            '********************************************************************************
            '* 情報区分(0)
            '* 明細区分(0)
            '* 連番(0)
            '* レコード件数
            '* 様式識別
            '* 事業所番号
            '* 国保間連保険者番号
            '* 事業所処理年月
            '********************************************************************************
            ' ヘッダーデータの編集
            strWrite = "1,"                                      '情報区分(0)
            strWrite = strWrite & "1,"                           '明細区分(0)
            strWrite = strWrite & "0,"                           '連番(0)
            ' The record count in the header equals the number of detail lines written below.
            strWrite = strWrite & .RecordCount & ","             'レコード件数
            strWrite = strWrite & Chr(34) & "5H2" & Chr(34) & "," '様式識別
            ' When g_strHihknNo starts with "H", the field is fixed at "00". Otherwise it is
            ' characters 4 and 5, so "A1234567890" gives "34".
            If Strings.Left(g_strHihknNo, 1) = "H" Then
                strWrite = strWrite & "00,"                                                         '国保連に設定するデータを判別するためのデータ(簡)
                ' Strings.Right keeps the last six characters, or the whole value if it is
                ' shorter.
                strWrite = strWrite & Chr(34) & Strings.Right(g_strOwnNo, 6) & Chr(34) & ","        '日レセに登録してある事業所番号の下6桁
            Else
                strWrite = strWrite & Mid(g_strHihknNo, 4, 2) & ","                                 '国保連に設定するデータを判別するためのデータ(簡)
                strWrite = strWrite & Chr(34) & Strings.Right(g_strOwnNo, 6) & Chr(34) & ","        '日レセに登録してある事業所番号の下6桁
            End If
            strWrite = strWrite & Chr(34) & "0000000000" & Chr(34) & ","                                             '国保間連保険者番号
            strWrite = strWrite & "00,"                                                            '本人認証結果：保険証の写し(保持している場合)(簡)
            strWrite = strWrite & Chr(34) & "1" & Chr(34) & ","                                                                    '併用区分(R3.11改正対応)
            strWrite = strWrite & g_strSinsaYm & ","                                                                             '事業所処理年月
            ' The header's sequence number is 0.
            strWrite = strWrite & "0"                                                                                                '連番(0)
            ' PrintLine writes the line followed by a line break.
            PrintLine(lngFileNo, strWrite)

            '********************************************************************************
            '* 情報区分(1)
            '* 連番
            '* 様式識別(1)
            '* 異動年月日
            '* 訂正年月日
            '* 訂正区分コード
            '* 訂正保険者番号
            '* サービス提供事由コード
            '* サービス提供コード
            '* 単位数
            '* 算定単位
            '* 上限管理事業所数
            '* 限度額対象外・対象額／減額・免額割合（率）
            '* 利用者負担額
            '********************************************************************************
            'データ部の編集
            cntSV = 1

            ' The loop runs RecordCount times and calls MoveNext once per pass, so each row is
            ' written exactly once in N9008_RECSEQ order.
            For i = 1 To .RecordCount
                strWriteMeisai = ""
                ' cntSV starts at 1 and is incremented before use, so detail lines are numbered 2,
                ' 3, and so on. With 3 rows, the details get 2, 3 and 4.
                cntSV = cntSV + 1
                strWriteMeisai = "2,"                                            '情報区分(1)      
                strWriteMeisai = strWriteMeisai & cntSV & ","                                '連番(0) 
                strSvCd = "5H21"
                strWriteMeisai = strWriteMeisai & Chr(34) & strSvCd & Chr(34) & ","               '様式識別(1)    
                ' Each DBNull field becomes an empty string, so the column stays in place with no
                ' value. IIf evaluates both branches, which is harmless here because .Value itself
                ' does not throw on DBNull.
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_IDOYMD").Value), "", .Fields("N9008_IDOYMD").Value) & ","               '異動年月日
                ' This column is always left empty.
                strWriteMeisai = strWriteMeisai & ","               '加算減算識別
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_TEISEIYMD").Value), "", .Fields("N9008_TEISEIYMD").Value) & ","               '訂正年月日
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_TEISEIKBNCD").Value), "", .Fields("N9008_TEISEIKBNCD").Value) & ","               '訂正区分コード
                ' If() is used here instead of IIf because it short-circuits. IIf would call
                ' Strings.Right on a DBNull value, and that conversion throws.
                strWriteMeisai = strWriteMeisai & If(IsDBNull(.Fields("N9008_KISAIHKNNO").Value), "", Strings.Right(.Fields("N9008_KISAIHKNNO").Value, 6)) & ","               '訂正保険者番号
                ' Text columns are wrapped in double quotes, Chr(34), while numeric and date
                ' columns are written bare.
                strWriteMeisai = strWriteMeisai & Chr(34) & IIf(IsDBNull(.Fields("N9008_SVCESRCD").Value), "", .Fields("N9008_SVCESRCD").Value) & Chr(34) & ","               'サービス提供事由コード
                strWriteMeisai = strWriteMeisai & Chr(34) & IIf(IsDBNull(.Fields("N9008_SVCEKOCD").Value), "", .Fields("N9008_SVCEKOCD").Value) & Chr(34) & ","               'サービス提供コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_TEKIYOUSTRYM").Value), "", .Fields("N9008_TEKIYOUSTRYM").Value) & ","               '適用開始年月
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_TEKIYOUENDYM").Value), "", .Fields("N9008_TEKIYOUENDYM").Value) & ","               '適用終了年月
                strWriteMeisai = strWriteMeisai & Chr(34) & IIf(IsDBNull(.Fields("N9008_SVCENM").Value), "", .Fields("N9008_SVCENM").Value) & Chr(34) & ","               'サービス名称
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_TANNISU").Value), "", .Fields("N9008_TANNISU").Value) & ","               '単位数
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_SANTEITANICD").Value), "", .Fields("N9008_SANTEITANICD").Value) & ","               '算定単位
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_SEIGENSU").Value), "", .Fields("N9008_SEIGENSU").Value) & ","               '上限管理事業所数
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_SANTEIKKNCD").Value), "", .Fields("N9008_SANTEIKKNCD").Value) & ","               '限度額対象外・対象額／減額・免額割合（率）
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_GENDOTSKBNCD").Value), "", .Fields("N9008_GENDOTSKBNCD").Value) & ","               '限度額適用認定証表示区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_KYUUFURITU").Value), "", .Fields("N9008_KYUUFURITU").Value) & ","               '給付率
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_FUTANNGAKU").Value), "", .Fields("N9008_FUTANNGAKU").Value) & ","               '利用者負担額
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_JIGYOTSSJSKBNCD").Value), "", .Fields("N9008_JIGYOTSSJSKBNCD").Value) & ","               '事業対象者総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOSIEN1JSKBNCD").Value), "", .Fields("N9008_YOSIEN1JSKBNCD").Value) & ","               '要支援１総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOSIEN2JSKBNCD").Value), "", .Fields("N9008_YOSIEN2JSKBNCD").Value) & ","               '要支援２総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_UNDOKNKTSEICD").Value), "", .Fields("N9008_UNDOKNKTSEICD").Value) & ","               '運動器機能向上加算体制コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_EIYOMNGTSEICD").Value), "", .Fields("N9008_EIYOMNGTSEICD").Value) & ","               '栄養アセスメント・栄養マネジメント強化体制加算コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_KOKUKNKTSEICD").Value), "", .Fields("N9008_KOKUKNKTSEICD").Value) & ","               '口腔機能向上加算体制コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_JIGYOHYOKKSNCD").Value), "", .Fields("N9008_JIGYOHYOKKSNCD").Value) & ","               '事業所評価加算実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOKAIG1JSKBNCD").Value), "", .Fields("N9008_YOKAIG1JSKBNCD").Value) & ","               '要介護１総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOKAIG2JSKBNCD").Value), "", .Fields("N9008_YOKAIG2JSKBNCD").Value) & ","               '要介護２総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOKAIG3JSKBNCD").Value), "", .Fields("N9008_YOKAIG3JSKBNCD").Value) & ","               '要介護３総合事業等実施区分コード
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOKAIG4JSKBNCD").Value), "", .Fields("N9008_YOKAIG4JSKBNCD").Value) & ","               '要介護４総合事業等実施区分コード
                ' The last column has no trailing comma, so each detail line has a fixed number of
                ' fields.
                strWriteMeisai = strWriteMeisai & IIf(IsDBNull(.Fields("N9008_YOKAIG5JSKBNCD").Value), "", .Fields("N9008_YOKAIG5JSKBNCD").Value)               '要介護５総合事業等実施区分コード

                PrintLine(lngFileNo, strWriteMeisai)
                .MoveNext()
            Next

            'トレーラーデータの編集
            strWriteSERV = "3,"           '情報区分(0)        
            ' The trailer's sequence number follows the last detail line. With 3 rows, cntSV ends
            ' at 4 and the trailer gets 5.
            strWriteSERV = strWriteSERV & (cntSV + 1)
            PrintLine(lngFileNo, strWriteSERV)

            'CSVファイルのClose
            FileClose(lngFileNo)

            ' The recordset is closed only after the file is closed. On an error in between,
            ' ErrorHandler closes both.
            .Close()
        End With

        ' Keeps the normal path from falling into ErrorHandler.
        Exit Function

        '　エラー発生時の処理
ErrorHandler:
        ' The error is recorded and the file and recordset are closed here. The caller shows the
        ' message and rolls back the update.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_STCsvFile_Create = False
        On Error Resume Next
        ' lngFileNo is still 0 if the error happened before FreeFile, so no close is attempted
        ' then. A close of a number that failed to open is ignored under Resume Next.
        If lngFileNo <> 0 Then FileClose(lngFileNo)
        ' State is a bit mask, so the adStateOpen bit is tested rather than compared for equality.
        If (rsMeisai.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rsMeisai.Close()

    End Function

    '********************************************************************************
    '*  処理概要   : 介護予防・日常生活支援総合事業費過誤申立書更新処理
    '*  パラメタ   : lngErrCode (O) - Error Code
    '*             : strErrMsg (O) - Error Message
    '*             : strFlag   (O) - フラグ
    '*  返り値     : True  - 正常
    '*             : False - エラー
    '********************************************************************************
    Public Function NEAG05_N9007_SGKAGOTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean
        ' This follows the same order as NEAG05_N9008_SGSARVTSTBL_Update, but against
        ' N9007_SGKAGOTBL, and its file is built by NEAG05_SKCsvFile_Create.
        Dim rsSelect As New ADODB.Recordset
        Dim strSQL As String

        'エラー時の処理 
        On Error GoTo ErrorHandler
        'エラートラップ用関数の初期化
        strflag = ""

        ' 更新開始

        g_objADOCn.BeginTrans() '介護予防・日常生活支援総合事業トランザクション開始

        strSQL = "UPDATE N9007_SGKAGOTBL "
        strSQL = strSQL & "SET N9007_TRANSKBN='1'"
        strSQL = strSQL & ", N9007_TRANSDATE=#" & Now & "#"
        strSQL = strSQL & ", N9007_SINSAYM=" & g_strSinsaYm
        strSQL = strSQL & ", N9007_MEDIAKBN='1'"
        strSQL = strSQL & ", N9007_SYSUPDDATE=#" & Now & "#"
        strSQL = strSQL & " WHERE N9007_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        ' The key is built the same way as for N9008. NEAG05_SKCsvFile_Create must select the same
        ' rows for the file to match what is flagged here.
        strSQL = strSQL & " AND N9007_CREDATE=#" & g_strCreDate & "#"

        ' The update runs inside the transaction that begins just above.
        rsSelect = g_objADOCn.Execute(strSQL)

        '介護予防・日常生活支援総合事業費過誤申立書伝送用CSVファイル作成時のエラーはこの処理でチェック
        If NEAG05_SKCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("介護予防・日常生活支援総合事業費過誤申立書伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            ' The rollback happens on this path because a False return raises no trapped error.
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        ' The commit is reached only after both the UPDATE and the CSV builder have succeeded.
        g_objADOCn.CommitTrans() '介護予防・日常生活支援総合事業トランザクション終了

        ' The error outputs are cleared on success.
        lngErrCode = 0
        strErrMsg = Nothing
        NEAG05_N9007_SGKAGOTBL_Update = True
        Exit Function

' This handler records the error and rolls back. It leaves strflag empty and shows no message, so
' the caller is responsible for reporting.
ErrorHandler:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9007_SGKAGOTBL_Update = False
        ' With trapping switched off, a failing rollback, for example one with no open
        ' transaction, is ignored instead of re-entering the handler.
        On Error Resume Next    'ｴﾗｰﾄﾗｯﾌﾟ解除(VB6.0 SP3以降)
        g_objADOCn.RollbackTrans()
    End Function
End Class
