' Builds fixed-layout comma-separated transmission files from database rows and marks a table's
' pending rows as processed. Each file writer selects rows for the current insurer key and
' creation date over the shared g_objADOCn connection, then writes a header record, one body
' record per row and a trailer record to g_strDensoCsvFileName. The writers share the globals
' g_strHihknNo, g_strCreDate, g_strOwnNo and g_strSinsaYm. The update method changes flags inside
' a transaction and commits only if the file it then writes succeeds. Every method reports failure
' through its Boolean result and the ByRef error code and message.
Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form

#Region "メンバー定義"

#End Region

#Region "処理内容"

    '*****************************************************************************
    '*   機能：TXTデータを作成する関数
    '*       （ケアマネジメント関連請求書分付票情報）
    '*   戻値：True=作成成功、False=作成失敗
    '*****************************************************************************
    Public Function NEAG05_SKCsvFile_Create( _
                                ByRef lngErrCode As Integer, _
                                ByRef strErrMsg As String _
                                            ) As Boolean
        ' Any runtime error jumps to the handler, which fills the ByRef error outputs and returns
        ' False.
        On Error GoTo NEAG05_SKCsvFile_Create_ERR

        Dim strData As String
        Dim strData2 As String
        Dim i As Short
        Dim strFileName As String
        Dim lngFileNo As Integer
        Dim strStr As String
        Dim rs9009 As New ADODB.Recordset
        Dim j As Short

        ' Set to True first, so the early exit when no rows match counts as success even though no
        ' file is written.
        NEAG05_SKCsvFile_Create = True
        rs9009 = CreateObject("ADODB.Recordset")


        '**** N9007_SGKAGOTBL(総括情報) ****
        ' N9007_SGKAGOTBL(総括情報)を作成
        '請求情報取得
        strStr = "SELECT * FROM N9007_SGKAGOTBL" & _
                 " WHERE N9007_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'" & _
                 " AND N9007_CREDATE=#" & g_strCreDate & "#" & _
                 " ORDER BY N9007_RECSEQ"
        ' A keyset cursor makes RecordCount return the real row count, which the header count and
        ' the loop bound rely on; a forward-only cursor can report -1.
        rs9009.Open(strStr, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        '情報がなければExit
        If rs9009.EOF = True Then
            ' The output file is neither created nor truncated on this path, so an existing file
            ' with that name is left as it was.
            rs9009.Close()
            Exit Function
        End If

        strFileName = g_strDensoCsvFileName
        lngFileNo = FreeFile()
        ' Output mode creates the file or truncates an existing one.
        FileOpen(lngFileNo, strFileName, OpenMode.Output)

        '１件目：ヘッダー情報
        strData = "1,"                                                          '固定値"1"
        strData = strData & "1,"                                                 '固定値"1"
        strData = strData & "0,"                                                 '固定値"0"
        ' This count equals the number of body lines written below, because the loop runs exactly
        ' RecordCount times.
        strData = strData & CStr(rs9009.RecordCount) & ","                       '件数
        strData = strData & """" & "179" & ""","                                 '固定値"179"

        ' A key beginning with "H" gets prefecture "00"; otherwise characters 4 and 5 are used,
        ' e.g. "X001312345" gives "13". The WHERE clause above uses characters 2 to 11, dropping
        ' the first character.
        If Strings.Left(g_strHihknNo, 1) = "H" Then
            strData = strData & "00,"              '都道府県番号（固定値 00）
            ' Both branches write the same office field: the last six characters of g_strOwnNo, in
            ' quotes.
            strData = strData & """" & Strings.Right(g_strOwnNo, 6) & ""","              '事業所番号 Bホスの場合左側４桁は (0+提供法人コード）、 Bその他の場合 　左側４桁は 第1被保険者番号の都道府県番号と保険者番号
        Else
            strData = strData & Mid(g_strHihknNo, 4, 2) & ","              '都道府県番号（都道府県番号部分を取得）
            strData = strData & """" & Strings.Right(g_strOwnNo, 6) & ""","              '事業所番号 Bホスの場合左側４桁は (0+提供法人コード）、 Bその他の場合 　左側４桁は 第1被保険者番号の都道府県番号と保険者番号
        End If

        ' In this writer the ten-zero filler is quoted, whereas the other writer leaves it
        ' unquoted.
        strData = strData & """0000000000"","

        strData = strData & "00,"                                                '負担区分（固定値 00）
        strData = strData & """1"","                                             '事業者区分　（固定値 １）
        strData = strData & g_strSinsaYm & ","                                   '現在請求対象年月
        strData = strData & "0"                                                  '旧請求対象年月(予備)
        PrintLine(lngFileNo, strData)

        ' The header line is sequence 1, so the first body line gets 2.
        i = 1

        ' 2件目以降：ボディー情報
        For j = 1 To rs9009.RecordCount
            strData2 = ""

            'レコードシーケンス番号、事業所種別、サービスコードを格納
            i = i + 1
            strData2 = "2,"                          'データ区分（２）
            strData2 = strData2 & CStr(i) & ","       'レコードシーケンス番号(i)
            ' strData is reused as scratch here; the header has already been written, so
            ' overwriting it is harmless.
            strData = "1791"
            strData2 = strData2 & """" & strData & ""","       'サービスコード(1791)

            ' A DBNull column becomes an empty string, which leaves two adjacent commas and keeps
            ' later fields in their positions.
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9007_MOUSITATEYMD").Value), "", rs9009.Fields("N9007_MOUSITATEYMD").Value) & ","       '受付年月日


            strData2 = strData2 & """2"","       '事業所種別(2)
            strData2 = strData2 & """" & IIf(IsDBNull(rs9009.Fields("N9007_JIGYOSYONO").Value), "", rs9009.Fields("N9007_JIGYOSYONO").Value) & ""","

            ' Only the last six characters of the stated insurer number are written, unquoted.
            ' If() short-circuits, so Right never sees a DBNull.
            strData2 = strData2 & If(IsDBNull(rs9009.Fields("N9007_KISAIHKNNO").Value), "", Strings.Right(rs9009.Fields("N9007_KISAIHKNNO").Value, 6)) & ","       '記載保険者番号
            strData2 = strData2 & """" & IIf(IsDBNull(rs9009.Fields("N9007_HIHKNNO").Value), "", rs9009.Fields("N9007_HIHKNNO").Value) & ""","

            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9007_SVCETEIKYOYM").Value), "", rs9009.Fields("N9007_SVCETEIKYOYM").Value) & ","       'サービス提供年月
            ' Two columns are joined into one quoted final field with no trailing comma.
            strData2 = strData2 & """" & IIf(IsDBNull(rs9009.Fields("N9007_KAGOYOSIKINO").Value), "", rs9009.Fields("N9007_KAGOYOSIKINO").Value) & IIf(IsDBNull(rs9009.Fields("N9007_KAGORIYUCD").Value), "", rs9009.Fields("N9007_KAGORIYUCD").Value) & """"
            PrintLine(lngFileNo, strData2)

            '次のレコードへ
            rs9009.MoveNext()
        Next

        '最終件目：トレイラー情報
        'トータルレコード件数を格納
        strData = "3,"
        ' The trailer counts every line, including the header and the trailer itself. With 3 rows,
        ' i ends at 4, so the trailer is "3,5".
        strData = strData & CStr(i + 1)
        PrintLine(lngFileNo, strData)

        ' The file is closed before the recordset so the output is flushed on the success path.
        FileClose(lngFileNo)
        rs9009.Close()
        Exit Function

NEAG05_SKCsvFile_Create_ERR:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' lngFileNo is non-zero only after FreeFile has run, so the handler closes a file only if
        ' one was obtained.
        If lngFileNo <> 0 Then FileClose(lngFileNo)
        ' The error may come before Open or after Close, so the recordset is closed only when it
        ' is open.
        If rs9009.State = ADODB.ObjectStateEnum.adStateOpen Then rs9009.Close()
        NEAG05_SKCsvFile_Create = False
        Exit Function

    End Function

    '*****************************************************************************
    '*   機能：TXTデータを作成する関数
    '*       （提供地域設定）
    '*   戻値：True=作成成功、False=作成失敗
    '*****************************************************************************
    Public Function NEAG05_CRCsvFile_Create( _
                                ByRef lngErrCode As Integer, _
                                ByRef strErrMsg As String _
                                            ) As Boolean
        ' Same error contract as the writer above: ByRef code and message, with a False result.
        On Error GoTo NEAG05_CRCsvFile_Create_ERR

        Dim strData As String
        Dim strData2 As String
        Dim i As Short
        Dim strFileName As String
        Dim lngFileNo As Integer
        Dim strStr As String
        Dim rs9009 As New ADODB.Recordset
        Dim j As Short

        NEAG05_CRCsvFile_Create = True
        rs9009 = CreateObject("ADODB.Recordset")


        '**** N9005_CMSARVTBLを作成 ****
        ' N9005_CMSARVTBLを作成
        '請求情報取得
        strStr = "SELECT * FROM N9005_CMSARVTBL" & _
                 " WHERE N9005_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'" & _
                 " AND N9005_CREDATE=#" & g_strCreDate & "#" & _
                 " ORDER BY N9005_RECSEQ"
        ' Same insurer key and creation-date filter as the first writer, applied to a different
        ' table and ordered by its record sequence.
        rs9009.Open(strStr, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        '情報がなければExit
        If rs9009.EOF = True Then
            ' No rows means success with no file written, because the result was already set to
            ' True.
            rs9009.Close()
            Exit Function
        End If

        strFileName = g_strDensoCsvFileName
        lngFileNo = FreeFile()
        FileOpen(lngFileNo, strFileName, OpenMode.Output)

        '１件目：ヘッダー情報
        strData = "1,"                    '固定値"1"
        strData = strData & "1,"          '固定値"1"
        strData = strData & "0,"          '固定値"0"
        strData = strData & CStr(rs9009.RecordCount) & ","         '件数
        ' Record-type code for this file, written quoted in the header's fifth field.
        strData = strData & """" & "5F1" & ""","                '固定値"5F1"
        If Strings.Left(g_strHihknNo, 1) = "H" Then
            strData = strData & "00,"              '都道府県番号（固定値 00）
            strData = strData & """" & Strings.Right(g_strOwnNo, 6) & ""","              '事業所番号 Bホスの場合左側４桁は (0+提供法人コード）、 Bその他の場合 　左側４桁は 第1被保険者番号の都道府県番号と保険者番号
        Else
            strData = strData & Mid(g_strHihknNo, 4, 2) & ","              '都道府県番号（都道府県番号部分を取得）
            strData = strData & """" & Strings.Right(g_strOwnNo, 6) & ""","              '事業所番号 Bホスの場合左側４桁は (0+提供法人コード）、 Bその他の場合 　左側４桁は 第1被保険者番号の都道府県番号と保険者番号
        End If
        ' Unlike the first writer, this filler is written without quotes.
        strData = strData & "0000000000,"  '予備
        strData = strData & "00,"          '負担区分（固定値）
        strData = strData & """1"","       '事業所区分（固定値）
        strData = strData & g_strSinsaYm & ","        '現在請求対象年月
        strData = strData & "0"            '旧請求対象年月(予備)
        PrintLine(lngFileNo, strData)
        ' The header is sequence 1, so body lines are numbered from 2 upward.
        i = 1

        ' 2件目以降：ボディー情報
        For j = 1 To rs9009.RecordCount
            strData2 = ""
            'レコードシーケンス番号、サービスコードを格納
            i = i + 1
            strData2 = "2,"                       'データ区分（２）
            strData2 = strData2 & CStr(i) & ","       'レコードシーケンス番号(i)
            ' Every body line carries the same fixed service code, 5F11.
            strData = "5F11"
            strData2 = strData2 & """" & strData & ""","       'サービスコード(5F11)
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_IDOYMD").Value), "", rs9009.Fields("N9005_IDOYMD").Value) & ","       '異動年月
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_IDOKBNCD").Value), "", rs9009.Fields("N9005_IDOKBNCD").Value) & ","       '異動区分
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_IDOJIYUU").Value), "", rs9009.Fields("N9005_IDOJIYUU").Value) & ","       '異動事由
            ' The insurer number is cut to its last six characters and quoted, unlike the unquoted
            ' insurer field in the first writer.
            strData2 = strData2 & """" & IIf(IsDBNull(rs9009.Fields("N9005_HOKENSYANO").Value), "", Strings.Right(rs9009.Fields("N9005_HOKENSYANO").Value, 6)) & ""","       '保険者番号
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_SVCESRCD").Value), "", rs9009.Fields("N9005_SVCESRCD").Value) & ","       'サービス種類コード
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_SVCEKOCD").Value), "", rs9009.Fields("N9005_SVCEKOCD").Value) & ","       'サービス項目コード
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_IDOSTRYMD").Value), "", rs9009.Fields("N9005_IDOSTRYMD").Value) & ","       '異動開始年月日
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_IDOENDYMD").Value), "", rs9009.Fields("N9005_IDOENDYMD").Value) & ","       '異動終了年月日
            ' The last field has no trailing comma, which closes the line.
            strData2 = strData2 & IIf(IsDBNull(rs9009.Fields("N9005_TANNISU").Value), "", rs9009.Fields("N9005_TANNISU").Value)       '単位数
            PrintLine(lngFileNo, strData2)

            '次のレコードへ
            rs9009.MoveNext()
        Next

        '最終件目：トレイラー情報
        'トータルレコード件数を格納
        strData = "3,"
        ' Total line count, e.g. 2 rows give i = 3 and a trailer of "3,4".
        strData = strData & CStr(i + 1)
        PrintLine(lngFileNo, strData)

        FileClose(lngFileNo)
        rs9009.Close()
        Exit Function

NEAG05_CRCsvFile_Create_ERR:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        If lngFileNo <> 0 Then FileClose(lngFileNo)
        ' Closes the recordset only when it is open, as in the first writer's handler.
        If rs9009.State = ADODB.ObjectStateEnum.adStateOpen Then rs9009.Close()
        NEAG05_CRCsvFile_Create = False
        Exit Function

    End Function

    ''' <summary>
    ''' Marks pending rows as processed and writes the related file, committing both steps or
    ''' neither.
    ''' </summary>
    Public Function NEAG05_N9009_CMFUTANTBL_Update( _
                                ByRef lngErrCode As Integer, _
                                ByRef strErrMsg As String, _
                                ByRef strflag As String _
                                ) As Boolean

        Dim rsSIME As New ADODB.Recordset
        Dim strSQL As String

        On Error GoTo NEAG05_N9009_CMFUTANTBL_Update_Err

        ' strflag is cleared here and set to "false" only when file creation fails; other errors
        ' leave it empty.
        strflag = ""


        'トランザクション
        g_objADOCn.BeginTrans()


        'N9009_CMFUTANTBLの更新
        strSQL = "UPDATE N9009_CMFUTANTBL "
        ' Only rows still flagged '0' are matched, and they are set to '1', so a second run finds
        ' nothing left to update.
        strSQL = strSQL & "SET N9009_TRANSKBN='1'"                                     '処理区分

        strSQL = strSQL & ", N9009_TRANSDATE=#" & datSystem & "#"                      '処理日時
        ' g_strSinsaYm is put into the SQL without quotes, so it has to be a numeric year-month.
        strSQL = strSQL & ", N9009_SINSAYM=" & g_strSinsaYm                            '請求書作成年月
        strSQL = strSQL & ", N9009_MEDIAKBN='1'"
        strSQL = strSQL & ", N9009_SYSUPDDATE=#" & datSystem & "#"                     'レコード作成年月日

        ' Uses the same key derivation as the file writers, characters 2 to 11 of g_strHihknNo
        ' with quotes doubled.
        strSQL = strSQL & " WHERE N9009_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
        strSQL = strSQL & " AND N9009_TRANSKBN='0'"

        rsSIME = g_objADOCn.Execute(strSQL)


        'TXTデータ作成
        If NEAG05_FTCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("介護予防ケアマネジメント負担金調整依頼書情報伝送用CSVファイルの作成でエラーが発生しました。" & vbNewLine & _
               vbNewLine & " Code=" & lngErrCode & vbNewLine & " Reason=" & strErrMsg, vbCritical, Me.Text)

            'ロールバック
            g_objADOCn.RollbackTrans()
            ' The result was never set, so it stays False and the caller sees a failure.
            Exit Function
        End If


        'コミット
        g_objADOCn.CommitTrans()

        ' Success clears any values that the file step may have left in the error outputs.
        lngErrCode = 0
        strErrMsg = vbNullString
        NEAG05_N9009_CMFUTANTBL_Update = True
        Exit Function

NEAG05_N9009_CMFUTANTBL_Update_Err:

        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9009_CMFUTANTBL_Update = False

        ' Resume Next stops the rollback from raising again, for example when the error happened
        ' before any transaction existed.
        On Error Resume Next
        '履歴ロールバック
        g_objADOCn.RollbackTrans()

    End Function

#End Region

End Class
