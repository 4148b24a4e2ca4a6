' Builds a transmission CSV from matching N9009_CMFUTANTBL rows, and marks pending
' N9011_HIHGSIDOTBL rows as sent inside a transaction that commits only when
' NEAG05_IDOCsvFile_Create succeeds. Both methods select on characters 2 to 11 of g_strHihknNo and
' use datSystem as the transfer date, so these globals and g_objADOCn must be set before either
' method is called. The CSV builder reads its rows twice. The first pass counts CREDATE groups so
' the header can hold the total line count. The second pass writes an H1 heading, one detail line
' per row and a T1 total line for each group, then a footer.
Imports ADODB
Imports FarPoint.Win.Spread

Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    '* 処理概要　レセプトデータ取込対象明細.csvファイル作成
    '* 戻り値　　True=正常終了、False=異常終了
    '************************************************************************************************
    Function NEAG05_FTCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        ' Any runtime error jumps to the handler at the end, which copies the error number and
        ' text into the ByRef arguments and returns False.
        On Error GoTo NEAG05_FTCsvFile_Create_Err

        ' The result stays True on the early exit when no rows match, so an empty selection counts
        ' as success and no file is written.
        NEAG05_FTCsvFile_Create = True

        Dim strSelect As String             'SQL分
        Dim rsTbl As New ADODB.Recordset    '読込んだﾚｺｰﾄﾞ
        Dim cmdSel As New ADODB.Command     '抽出コマンド
        Dim strFileName As String           'ファイル名
        Dim intFileNo As Integer            'ファイルナンバー
        Dim strFileDate As String = String.Empty
        Dim strMeiDateBk As String = String.Empty
        Dim i As Short
        Dim strBuf As String                'CSV行データー
        Dim intRowCnt As Integer            '明細行ｶｳﾝﾀ
        Dim intLineNo As Short              '出力行番号
        Dim lngTnitnbu As Long
        Dim strKoumoku As String            '項目見出し

        '変数初期化
        lngTnitnbu = 0

        'レコードセット作成
        rsTbl = CreateObject("ADODB.Recordset")

        'レセプトデータ取込対象明細を抽出（保険者番号＝本人、処理年月＝処理年月日）
        strSelect = "SELECT * FROM N9009_CMFUTANTBL " & _
                    "WHERE N9009_HOKENSYANO=? " & _
                    "AND N9009_TRANSDATE=? " & _
                    "ORDER BY N9009_H1_SISETUHKNNO,N9009_CREDATE, N9009_RECSEQ"

        cmdSel.ActiveConnection = g_objADOCn
        cmdSel.CommandText = strSelect
        ' Mid takes up to 10 characters starting at the second, e.g. "X1234567890" gives
        ' "1234567890"; the update below uses the same key.
        cmdSel.Parameters.Append(cmdSel.CreateParameter("HOKENSYANO", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Mid(g_strHihknNo, 2, 10)))
        cmdSel.Parameters.Append(cmdSel.CreateParameter("TRANSDATE", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, datSystem))

        ' A keyset cursor gives a real RecordCount for both For loops and lets MoveFirst rewind
        ' for the second pass.
        rsTbl.Open(cmdSel, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If rsTbl.EOF = True Then
            rsTbl.Close()
            Exit Function
        End If

        '１．ファイルオープン
        strFileName = g_strDensoCsvFileName

        ' intFileNo stays 0 until here, which is how the error handler tells whether a file needs
        ' closing.
        intFileNo = FreeFile()

        ' OpenMode.Output creates the file or overwrites an existing one.
        FileOpen(intFileNo, strFileName, OpenMode.Output)

        '２．出力（１行目）
        intRowCnt = 1

        ' Seeding with the first row's date means the first row is not counted as a break; the
        ' group count already starts at 1.
        strFileDate = IIf(IsDBNull(rsTbl.Fields("N9009_CREDATE").Value), "", rsTbl.Fields("N9009_CREDATE").Value)

        ' The first pass only counts groups: each CREDATE that differs from the previous row's
        ' adds one, e.g. dates A, A, B, B, C give 3.
        For i = 1 To rsTbl.RecordCount
            strMeiDateBk = IIf(IsDBNull(rsTbl.Fields("N9009_CREDATE").Value), "", rsTbl.Fields("N9009_CREDATE").Value)

            If strFileDate.Equals(strMeiDateBk) = False Then
                ''提供年月日ブレーク　行数加算
                intRowCnt = intRowCnt + 1
                ''提供年月日保存
                strFileDate = strMeiDateBk
            End If
            rsTbl.MoveNext()
        Next

        ' Each group adds two lines, its H1 heading and its T1 total, so 3 groups give 6.
        intRowCnt = intRowCnt * 2

        rsTbl.MoveFirst()

        ' Blanking the saved date makes the first row of the writing pass open a group.
        strMeiDateBk = ""
        strFileDate = ""

        ''ヘッダー　A
        strBuf = "1" & ","       '処理区分
        strBuf = strBuf & "1" & ","       'A_帳票区分
        strBuf = strBuf & "0" & ","       'A_レセ電種別
        ' The total is heading and total lines plus one detail line per row, e.g. 5 rows in 3
        ' groups give 6 + 5 = 11, the number of lines written between header and footer.
        strBuf = strBuf & intRowCnt + rsTbl.RecordCount & "," 'A_総件数
        strBuf = strBuf & """" & "181" & """" & ","  'A_提供情報
        strBuf = strBuf & "00" & ","                                        'A_管理用
        ' Right keeps the last 6 characters of g_strOwnNo.
        strBuf = strBuf & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & """" & ","                             'A_機関コード
        strBuf = strBuf & """" & "0000000000" & """" & ","                  'A_請求先機関コード
        strBuf = strBuf & "00" & ","                                        'A_管理用（外請区分）
        strBuf = strBuf & """" & "1" & """" & ","                           'A_データレイアウト区分
        strBuf = strBuf & g_strSinsaYm & ","                                'A_処理年月
        strBuf = strBuf & "0"                                               'A_レコード数

        PrintLine(intFileNo, strBuf)

        intLineNo = 1

        For i = 1 To rsTbl.RecordCount
            'レセプト種別
            strKoumoku = "1811"
            strMeiDateBk = IIf(IsDBNull(rsTbl.Fields("N9009_CREDATE").Value), "", rsTbl.Fields("N9009_CREDATE").Value)

            ' Only CREDATE is compared, so consecutive rows with different facility numbers but
            ' the same date stay in one group.
            If strFileDate.Equals(strMeiDateBk) = False Then

                ''提供年月日ブレーク　合計金額保存
                intLineNo = intLineNo + 1
                ' The group's T1 amount is the stored N9009_T1_GOUKEIKINGAKU of its first row, not
                ' a sum of the detail amounts; null becomes 0.
                lngTnitnbu = IIf(IsDBNull(rsTbl.Fields("N9009_T1_GOUKEIKINGAKU").Value), 0, rsTbl.Fields("N9009_T1_GOUKEIKINGAKU").Value)

                ''①点検項目見出し行

                strBuf = ""
                strBuf = "2" & ","       '項目見出しの種類
                strBuf = strBuf & intLineNo & ","     '行数
                strBuf = strBuf & """" & strKoumoku & """" & ","     '情報種別
                strBuf = strBuf & """" & "H1" & """" & ","           'H1
                strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_H1_SISETUHKNNO").Value), "", rsTbl.Fields("N9009_H1_SISETUHKNNO").Value) & "," '機関番号
                strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_H1_STRYM").Value), "", rsTbl.Fields("N9009_H1_STRYM").Value) & ","            '診療年月
                strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_H1_ENDYM").Value), "", rsTbl.Fields("N9009_H1_ENDYM").Value) & ","             '入院年月
                strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_H1_SAKUSEIYMD").Value), "", rsTbl.Fields("N9009_H1_SAKUSEIYMD").Value)         '作成年月日

                PrintLine(intFileNo, strBuf)
            End If

            ' A detail line takes the next number, after any H1 line just written.
            intLineNo = intLineNo + 1
            ''②明細行

            strBuf = ""
            strBuf = "2" & ","       '項目見出しの種類
            strBuf = strBuf & intLineNo & ","     '行数
            strBuf = strBuf & """" & strKoumoku & """" & ","     '情報種別
            strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_D1_KISAIHKNNO").Value), "", rsTbl.Fields("N9009_D1_KISAIHKNNO").Value) & "," '保険者番号
            strBuf = strBuf & """" & IIf(IsDBNull(rsTbl.Fields("N9009_D1_HIHKNNO").Value), "", rsTbl.Fields("N9009_D1_HIHKNNO").Value) & """" & "," '被保険者証番号
            strBuf = strBuf & """" & IIf(IsDBNull(rsTbl.Fields("N9009_D1_HIHKNNAME").Value), "", rsTbl.Fields("N9009_D1_HIHKNNAME").Value) & """" & "," 'カナ氏名
            strBuf = strBuf & IIf(IsDBNull(rsTbl.Fields("N9009_D1_KINGAKU").Value), 0, rsTbl.Fields("N9009_D1_KINGAKU").Value)                  '金額

            PrintLine(intFileNo, strBuf)

            ' Saves this row's date so the next row's break test compares against the current
            ' group.
            strFileDate = strMeiDateBk

            ' Advances before the total-line decision, because a group ends when the next row has
            ' another date or there is no next row.
            rsTbl.MoveNext()

            ''次レ無し
            If rsTbl.EOF = True Then
                ' On the last row, the final group is closed with its T1 line.
                intLineNo = intLineNo + 1
                ''③計行
                strBuf = ""
                strBuf = "2" & ","       '項目見出しの種類
                strBuf = strBuf & intLineNo & ","              '行数
                strBuf = strBuf & """" & strKoumoku & """" & "," '情報種別
                strBuf = strBuf & """" & "T1" & """" & ","           'T1
                strBuf = strBuf & lngTnitnbu
                PrintLine(intFileNo, strBuf)
            Else
                ' Looks ahead at the next row's date; when it differs, the current group's T1 line
                ' is written before the next iteration writes the new H1.
                Dim strMeiDate As String = IIf(IsDBNull(rsTbl.Fields("N9009_CREDATE").Value), "", rsTbl.Fields("N9009_CREDATE").Value)
                If strFileDate.Equals(strMeiDate) = False Then
                    intLineNo = intLineNo + 1
                    ''③計行
                    strBuf = ""
                    strBuf = "2" & ","       '項目見出しの種類
                    strBuf = strBuf & intLineNo & ","              '行数
                    strBuf = strBuf & """" & strKoumoku & """" & "," '情報種別
                    strBuf = strBuf & """" & "T1" & """" & ","           'T1
                    strBuf = strBuf & lngTnitnbu

                    PrintLine(intFileNo, strBuf)
                End If
            End If
        Next

        ''Fフッター　C
        strBuf = "3" & ","       'レコード識別区分
        strBuf = strBuf & intLineNo + 1

        PrintLine(intFileNo, strBuf)

        '③ファイルクローズ
        FileClose(intFileNo)

        rsTbl.Close()

        Exit Function
' Only On Error GoTo reaches this label, so Err still describes the failure here.
NEAG05_FTCsvFile_Create_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description

        ' Cleanup is best effort: the file or the recordset may already be closed or not yet opened.
        On Error Resume Next
        If intFileNo <> 0 Then FileClose(intFileNo)
        If rsTbl.State = ObjectStateEnum.adStateOpen Then rsTbl.Close()

        Return False
    End Function
    '************************************************************************************************
    '* 処理概要　N9011_HIHGSIDOTBL テーブル更新
    '* 戻り値　　True=正常終了、False=異常終了
    '************************************************************************************************
    Function NEAG05_N9011_HIHGSIDOTBL_Update() As Boolean

        '***********************
        'dim
        '***********************
        Dim rsTbl As New ADODB.Recordset
        Dim strSQL As String = String.Empty             'SQL文
        Dim lngErrCode As Integer = 0
        Dim strErrMsg As String = String.Empty

        ' The update and the CSV creation share one transaction, so the sent flag is committed
        ' only if the file step succeeds.
        Try

            g_objADOCn.BeginTrans()

            strSQL = "UPDATE N9011_HIHGSIDOTBL "
            strSQL = strSQL & "SET N9011_TRANSKBN='1'"
            strSQL = strSQL & ", N9011_TRANSDATE=?"
            strSQL = strSQL & ", N9011_SINSAYM=?"
            strSQL = strSQL & ", N9011_MEDIAKBN='1'"
            strSQL = strSQL & ", N9011_SYSUPDDATE=?"
            strSQL = strSQL & " WHERE N9011_FUKUSJMSNO=?"
            ' Only rows still at TRANSKBN '0' change, so rows already marked '1' keep their
            ' earlier transfer date and review month.
            strSQL = strSQL & " AND N9011_TRANSKBN='0'"

            Dim cmdUpd As New ADODB.Command
            cmdUpd.ActiveConnection = g_objADOCn
            cmdUpd.CommandText = strSQL
            cmdUpd.Parameters.Append(cmdUpd.CreateParameter("TRANSDATE", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, datSystem))
            ' A Nothing review month is stored as an empty string.
            cmdUpd.Parameters.Append(cmdUpd.CreateParameter("SINSAYM", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, If(g_strSinsaYm, String.Empty)))
            cmdUpd.Parameters.Append(cmdUpd.CreateParameter("SYSUPDDATE", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, datSystem))
            cmdUpd.Parameters.Append(cmdUpd.CreateParameter("FUKUSJMSNO", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Mid(g_strHihknNo, 2, 10)))

            ' An UPDATE returns no rows; the returned recordset is not used.
            rsTbl = cmdUpd.Execute()

            ' A CSV failure rolls the update back, so the rows stay at '0' and are picked up again
            ' on the next run.
            If NEAG05_IDOCsvFile_Create(lngErrCode, strErrMsg) = False Then
                MsgBox("被保護者異動連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & lngErrCode & vbNewLine & " Reason=" & strErrMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                g_objADOCn.RollbackTrans()
                Return False
            End If

            ' The commit happens only after the file step has returned True.
            g_objADOCn.CommitTrans()
            Return True

        Catch ex As Exception
            lngErrCode = Err.Number
            strErrMsg = ex.Message
            MsgBox("N9011_HIHGSIDOTBLテーブルの更新でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & lngErrCode & vbNewLine & " Reason=" & strErrMsg, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            'エラーまたはキャンセル時はロールバック
            g_objADOCn.RollbackTrans()
            Return False
        End Try

    End Function

End Class
