' Validates a six-digit processing year-month, picks a default CSV file name from the form kind in
' m_logFormName, lets the user choose where to save, then calls the table update function for that
' kind. For the re-examination request kind, NEAG05_N9002_SAISINTBL_Update opens a transaction on
' g_objADOCn, marks the matching N9002_SAISINTBL rows as sent, and then has
' NEAG05_SSCsvFile_Create write the CSV from those same rows. A failed file write rolls the update
' back, and success commits it. The steps share globals: g_strSinsaYm is set before any update,
' and g_strDensoCsvFileName must come from the dialog before the file is written. Only a full
' success sets g_blnSendFlg and closes the form.
Option Strict Off
Option Explicit On
Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------
    ' 処 理 名   : NEAG05_cmdOK_Click
    ' 機能　　   : 処理を実行し、閉じる
    '------------------------------------------------------------------------------------------------------
    Private Sub NEAG05_cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG05_cmdOK.Click

        Dim lngErrCode As Integer
        Dim strErrMsg As String
        Dim strErrBuf As String
        Dim strflag As String

        strErrMsg = ""
        ' strflag starts empty. An update function sets it to "false" when it has already shown
        ' its own message, so the caller can skip a second one.
        strflag = ""
        On Error GoTo NEAG05_cmdOK_Click_Err


        '-----------------------------------------------------------------------------------
        ' 処理対象年月のチェック
        '-----------------------------------------------------------------------------------
        strErrBuf = Trim(NEAG05_SINSAYM.Text)
        ' The checks run in order and stop at the first failure, returning focus to the input box.
        ' Nothing has been saved at this point.
        If strErrBuf = "" Then
            '''' 20060414 エラーMsgセット変更
            MsgBox("処理対象年月が設定されていません。入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            NEAG05_SINSAYM.Focus()
            Exit Sub
        End If
        ' Six characters are required, which means the year-month must be entered as yyyymm, for
        ' example 202404.
        If Len(strErrBuf) <> 6 Then
            '''' 20060414 エラーMsgセット変更
            MsgBox("処理対象年月の桁数に誤りがあります。もう一度入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            NEAG05_SINSAYM.Focus()
            Exit Sub
        End If
        If IsNumeric(strErrBuf) = False Then
            '''' 20060414 エラーMsgセット変更
            MsgBox("処理対象年月に非数字が入力されています。もう一度入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            NEAG05_SINSAYM.Focus()
            Exit Sub
        End If
        ' Under the default (multi-byte) encoding, a full-width digit takes more than one byte. A
        ' byte count larger than the character count therefore shows full-width input that passed
        ' IsNumeric.
        If (Len(strErrBuf) <> System.Text.Encoding.Default.GetByteCount(strErrBuf)) Then
            '''' 20060414 エラーMsgセット変更
            MsgBox("処理対象年月に全角文字が入力されています。もう一度入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            NEAG05_SINSAYM.Focus()
            Exit Sub
        End If
        g_strSinsaYm = NEAG00.FormatDate(strErrBuf, "yyyy/MM")

        ' The value is rebuilt as "yyyy/MM" so IsDate can check it. For example, "202413" becomes
        ' "2024/13", which is not a date and is rejected.
        g_strSinsaYm = Microsoft.VisualBasic.Left(strErrBuf, 4) & "/" & Microsoft.VisualBasic.Right(strErrBuf, 2)

        If IsDate(g_strSinsaYm) = False Then
            '''' 20060414 エラーMsgセット変更
            MsgBox("日付に誤りがあります。もう一度入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            NEAG05_SINSAYM.Focus()
            Exit Sub
        End If
        ' After the check, g_strSinsaYm goes back to the plain yyyymm digits. The N9002 SQL and
        ' the CSV header both use it in that form.
        g_strSinsaYm = strErrBuf

        'csvデータ作成
        '1.再審査申立書
        If m_logFormName = 3 Then
            ' Each form kind from 1 to 13 maps to one default file name. Any other value leaves
            ' g_strDataSr as it was.
            g_strDataSr = "SAISINSA.csv"
            '2.介護給付費再審査申立書候補
        ElseIf m_logFormName = 2 Then
            g_strDataSr = "KAGO.csv"
            '3.給付管理表
        ElseIf m_logFormName = 1 Then
            g_strDataSr = "KFKANRI.csv"
            '4.訂正
        ElseIf m_logFormName = 4 Then
            g_strDataSr = "TEISEI.csv"
            '5.介護保険・住所地特例者認定審査支払機関変更届(居宅介護支援)
        ElseIf m_logFormName = 5 Then
            g_strDataSr = "CSARVID.csv"
            '6.住所地特例者認定審査支払機関変更候補
        ElseIf m_logFormName = 6 Then
            g_strDataSr = "SJKAGO.csv"
            '7.介護保険・住所地特例者認定審査支払機関変更届
        ElseIf m_logFormName = 7 Then
            g_strDataSr = "SJSCIDO.csv"
            '8.住所地特例者認定審査支払機関訂正届
        ElseIf m_logFormName = 8 Then
            g_strDataSr = "SJSCTEI.csv"
            '9.国保連負担額一覧表
        ElseIf m_logFormName = 9 Then
            g_strDataSr = "CMFUTAN.csv"
            '10.被保険者異動情報
        ElseIf m_logFormName = 10 Then
            ' The "mmss" format gives minutes and seconds, so at 14:07:35 the name is IDO0735.csv.
            g_strDataSr = String.Format("IDO{0:mmss}.csv", DateTime.Now)
            '11.被保険者訂正情報
        ElseIf m_logFormName = 11 Then
            g_strDataSr = String.Format("TEI{0:mmss}.csv", DateTime.Now)
            '12.３－３．認定済異動情報
        ElseIf m_logFormName = 12 Then
            g_strDataSr = "GENIDO.csv"
            '13.３－４．認定済訂正情報
        ElseIf m_logFormName = 13 Then
            g_strDataSr = "GENTEI.csv"
        End If
        dlgFileSaveSave.Title = "ファイル名を付けて保存"
        ' The code adds a backslash only when g_strInCsvFolder does not already end with one, so
        ' the default path never contains a doubled separator.
        If Microsoft.VisualBasic.Right(g_strInCsvFolder, 1) = "\" Then
            g_strDensoCsvFileDefPath = g_strInCsvFolder & g_strDataSr
        Else
            g_strDensoCsvFileDefPath = g_strInCsvFolder & "\" & g_strDataSr
        End If
        dlgFileSaveSave.Filter = "CSV(カンマ区切り)(*.csv)|*.csv"
        dlgFileSaveSave.FileName = g_strDensoCsvFileDefPath
        Dim result As DialogResult = dlgFileSaveSave.ShowDialog()
        ' Cancelling leaves every table untouched, because no update has run yet.
        If (result = DialogResult.Cancel) Then
            Return
        End If
        'メモリバックアップされたファイル名を保存する
        g_strDensoCsvFileName = dlgFileSaveSave.FileName


        'データベースのUPDATE
        '1.再審査申立書
        If m_logFormName = 3 Then
            ' A False result with strflag equal to "false" means the callee already reported the
            ' problem. Otherwise the code and reason it returned are shown here. In both cases the
            ' form stays open.
            If NEAG05_N9002_SAISINTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9002_SAISINTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
            '5.介護保険・住所地特例者認定審査支払機関変更届(居宅介護支援)
        ElseIf m_logFormName = 5 Then
            If NEAG05_N9005_CMSARVTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9005_CMSARVTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        ElseIf m_logFormName = 7 Then
            If NEAG05_N9006_SGSARVIDOTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9006_SGSARVIDOTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        ElseIf m_logFormName = 6 Then
            If NEAG05_N9007_SGKAGOTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9007_SGKAGOTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
            '8.住所地特例者認定審査支払機関訂正届
        ElseIf m_logFormName = 8 Then
            If NEAG05_N9008_SGSARVTSTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9008_SGSARVTSTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        ElseIf m_logFormName = 2 Then
            If NEAG05_N9003_KAGOTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9003_KAGOTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        ElseIf m_logFormName = 1 Then
            If NEAG05_N9001_KYUFUTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9001_KYUFUTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
            '4.訂正
        ElseIf m_logFormName = 4 Then
            If NEAG05_N9004_TEISEITBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9004_TEISEITBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        ElseIf m_logFormName = 9 Then
            If NEAG05_N9009_CMFUTANTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9009_CMFUTANTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
            '10.被保険者異動情報
        ElseIf m_logFormName = 10 Then
            ' This update takes no error arguments, so on failure the handler leaves without
            ' showing a message of its own.
            If NEAG05_N9011_HIHGSIDOTBL_Update = False Then
                Exit Sub
            End If
            '11.被保険者訂正情報
        ElseIf m_logFormName = 11 Then
            If NEAG05_N9012_HIHGSTSTBL_Update = False Then
                Exit Sub
            End If
            '12.３－３．認定済異動情報
        ElseIf m_logFormName = 12 Then
            If NEAG05_N9014_GENIDOTBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9014_GENIDOTBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
            '13.３－４．認定済訂正情報
        ElseIf m_logFormName = 13 Then
            If NEAG05_N9015_GENTEITBL_Update(lngErrCode, strErrMsg, strflag) = False Then
                If strflag <> "false" Then
                    MsgBox("N9015_GENTEITBLテーブルの更新でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & _
                           " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        End If

        MsgBox("CSV作成処理が正常終了しました。", MsgBoxStyle.Information, Me.Text)
        ' The flag is set only after the update function for the selected kind has returned True.
        g_blnSendFlg = True
        Me.Close()
        Exit Sub

NEAG05_cmdOK_Click_Err:
        ' Error number 32755 makes the handler leave silently. Every other runtime error is shown
        ' with its number and description.
        If Err.Number = 32755 Then
            Exit Sub
        End If
        strErrBuf = "NEAG05(NEAG05_cmdOK_Click)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrBuf, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '------------------------------------------------------------------------------------------------------
    ' 処 理 名   : NEAG05_N9002_SAISINTBL_Update
    ' 機能       : csvファイル作成後テーブルを更新。
    '------------------------------------------------------------------------------------------------------
    Public Function NEAG05_N9002_SAISINTBL_Update(ByRef lngErrCode As Integer, _
                                                  ByRef strErrMsg As String, _
                                                  ByRef strflag As String) As Boolean

        ' blnRet is never set to True by the function itself. The function result only becomes
        ' True on the commit path.
        Dim blnRet As Boolean

        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim rs2 As New ADODB.Recordset

        On Error GoTo NEAG05_N9002_SAISINTBL_Update_Err

        ' The handler reads strflag after a failure. Clearing it here means the handler shows its
        ' own message unless the CSV branch below sets it.
        strflag = ""
        ' トランザクションの開始
        g_objADOCn.BeginTrans()

        '再審査申立書テーブルの更新
        strSQL = "UPDATE N9002_SAISINTBL "
        ' The update sets the sent flag, the send time, the processing year-month and the media
        ' flag on every row for this insurer number and creation time. The year-month is inserted
        ' unquoted, as the numeric yyyymm digits.
        strSQL = strSQL & "SET N9002_TRANSKBN='1'"
        strSQL = strSQL & ", N9002_TRANSDATE=#" & Now & "#"
        strSQL = strSQL & ", N9002_SINSAYM=" & g_strSinsaYm
        strSQL = strSQL & ", N9002_MEDIAKBN='1'"
        strSQL = strSQL & ", N9002_SYSUPDDATE=#" & Now & "#"
        ' Mid(…, 2, 10) takes characters 2 to 11 of g_strHihknNo. Single quotes are doubled so the
        ' value stays inside the SQL string literal.
        strSQL = strSQL & " WHERE N9002_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
        ' The creation time is matched as a #…# date literal formatted to the second. The same key
        ' is used in the CSV query, so both act on the same rows.
        strSQL = strSQL & " AND N9002_CREDATE=#" & Format(CDate(g_strCreDate), "yyyy/MM/dd HH:mm:ss") & "#"
        rs = g_objADOCn.Execute(strSQL)

        ' The file is built inside the open transaction, after the UPDATE. Its rows are read back
        ' through the same connection.
        blnRet = NEAG05_SSCsvFile_Create(lngErrCode, strErrMsg)
        If blnRet = False Then
            strflag = "false"
            MsgBox("介護給付費再審査申立書伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & _
                   " Code=" & lngErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            ' トランザクションの取り消し
            g_objADOCn.RollbackTrans()
            ' Returning here leaves the function result at its default of False. Because strflag
            ' is "false", the OK handler does not report the error again.
            Exit Function
        End If

        ' トランザクションの終了
        g_objADOCn.CommitTrans()

        ' On success, both error outputs are cleared so the caller never sees stale values.
        lngErrCode = 0
        strErrMsg = Nothing
        NEAG05_N9002_SAISINTBL_Update = True

        Exit Function

NEAG05_N9002_SAISINTBL_Update_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description

        NEAG05_N9002_SAISINTBL_Update = False
        ' Resume Next keeps a failing rollback from raising again inside the handler. strflag
        ' stays empty, so the caller shows the code and reason.
        On Error Resume Next

        ' トランザクションの取り消し
        g_objADOCn.RollbackTrans()

    End Function

    '------------------------------------------------------------------------------------------------------
    ' 処 理 名   : NEAG05_SSCsvFile_Create
    ' 機能       : 再審査申立書用csvファイル作成
    '------------------------------------------------------------------------------------------------------
    Public Function NEAG05_SSCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        ' The routine writes a CSV with one header record (type 1), one data record per table row
        ' (type 2) and a closing record (type 3) holding the running item count. It returns False
        ' with the error number and description when any step fails.
        Dim strKisai As String
        Dim intI As Short
        Dim strData As String
        Dim intlngCnt As Short

        Dim lngFileNo As Integer
        Dim strFileName As String

        Dim rs As New ADODB.Recordset
        Dim SVCETEIKYOYM As String
        Dim SVCEKOCD As String

        On Error GoTo NEAG05_SSCsvFile_Create_Err

        ' The result is True from the start, so every Exit Function that is not in the error
        ' handler reports success.
        NEAG05_SSCsvFile_Create = True

        ' Recordsetオブジェクト生成
        rs = CreateObject("ADODB.Recordset")

        ' A keyset cursor gives a usable RecordCount, which both the header count and the loop
        ' bound depend on. Rows come in N9002_RECSEQ order.
        rs.Open("SELECT * FROM N9002_SAISINTBL " & _
                "WHERE N9002_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'" & _
                " AND N9002_CREDATE=#" & Format(CDate(g_strCreDate), "yyyy/MM/dd HH:mm:ss") & "#" & _
                " ORDER BY N9002_RECSEQ" _
                , g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        'レコードが無い場合は終了
        If rs.EOF Then
            ' When no rows match, no file is created and the function still returns True. The
            ' caller then commits and reports success.
            rs.Close()
            Exit Function
        End If

        strFileName = g_strDensoCsvFileName
        ' OpenMode.Output creates the chosen file, or replaces its contents if it already exists.
        lngFileNo = FreeFile()
        FileOpen(lngFileNo, strFileName, OpenMode.Output)

        '１レコード目は総括票
        strData = "1,"      'レコード区分
        strData = strData & "1,"
        strData = strData & "0,"    '伝送情報区分
        ' The header's data record count is the number of table rows. It does not include the
        ' header or the closing record.
        strData = strData & rs.RecordCount & ","     'データレコード件数
        strData = strData & """" & "174" & ""","   '頭記号票
        ' A g_strHihknNo starting with "H" gives "00" in this field. Otherwise the field takes
        ' characters 4 and 5 of g_strHihknNo. Either way the submitter code is the last six
        ' characters of g_strOwnNo, in quotes.
        If Microsoft.VisualBasic.Left(g_strHihknNo, 1) = "H" Then
            strData = strData & "00" & ","  '月遅れ（01～12）又は誤り訂正回数（01～99）
            strData = strData & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & """" & ","   '提出先コード(5～12桁:市町村番号)
        Else
            strData = strData & Mid(g_strHihknNo, 4, 2) & ","  '月遅れ（01～12）又は誤り訂正回数（01～99）
            strData = strData & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & """" & ","   '提出先コード(5～12桁:市町村番号)
        End If
        strData = strData & "0000000000,"             '被保険者コード(5～12桁)
        strData = strData & "00,"         '医療券種区分
        strData = strData & """" & "1" & ""","    '事業区分
        ' g_strSinsaYm holds the validated yyyymm digits set in the OK handler.
        strData = strData & g_strSinsaYm & ","      '処理年月
        strData = strData & "0"           '予備
        PrintLine(lngFileNo, strData)

        '２レコード目から
        intlngCnt = 1
        ' The loop runs RecordCount times and moves forward once per pass. The counters are Short,
        ' so they cannot go past 32767.
        For intI = 1 To rs.RecordCount

            strKisai = ""
            intlngCnt = intlngCnt + 1


            'データレコード：１
            strKisai = "2,"                                           'レコード区分
            strKisai = strKisai & CStr(intlngCnt) & ","               '項番
            ' The service month is read once here to choose the claim kind, and read again below
            ' to go into its own field.
            SVCETEIKYOYM = IIf(IsDBNull(rs("N9002_SVCETEIKYOYM").Value), "", rs("N9002_SVCETEIKYOYM").Value)
            'サービス提供年月取得（老人の場合は"1741"*）
            If SVCETEIKYOYM = "" OrElse CInt(SVCETEIKYOYM) <= CInt("200303") Then
                strKisai = strKisai & """" & "1741" & """" & ","          '請求書種別区分
            Else
                strKisai = strKisai & """" & "1742" & """" & ","          '請求書種別区分
            End If
            '支払番号(接続番号)
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_MOUSITATEYMD").Value), "", rs("N9002_MOUSITATEYMD").Value) & ","
            ' Every nullable column is written as an empty string when it is DBNull. Some fields
            ' are quoted and others are bare, as each line builds them.
            strKisai = strKisai & """" & IIf(IsDBNull(rs("N9002_MOUSITATEKBN").Value), "", rs("N9002_MOUSITATEKBN").Value) & """" & ","
            '新規データ作成区分の代わりに事業所番号
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_JIGYOSYONO").Value), "", rs("N9002_JIGYOSYONO").Value) & ","
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_KISAIHKNNO").Value), "", rs("N9002_KISAIHKNNO").Value) & "," '記載保険者番号
            strKisai = strKisai & """" & IIf(IsDBNull(rs("N9002_HIHKNNO").Value), "", rs("N9002_HIHKNNO").Value) & """" & "," '被保険者番号
            'サービス提供年月
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_SVCETEIKYOYM").Value), "", rs("N9002_SVCETEIKYOYM").Value) & ","
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_SVCESRCD").Value), "", rs("N9002_SVCESRCD").Value) & "," 'サービス種類コード
            'サービス項目コード
            SVCEKOCD = IIf(IsDBNull(rs("N9002_SVCEKOCD").Value), "", rs("N9002_SVCEKOCD").Value)
            strKisai = strKisai & SVCEKOCD & ","
            strKisai = strKisai & IIf(IsDBNull(rs("N9002_TANNISU").Value), "", rs("N9002_TANNISU").Value) & "," '単位数
            ' The target and the reason code are joined with no separator into one quoted last
            ' field. This line has no trailing comma.
            strKisai = strKisai & """" & IIf(IsDBNull(rs("N9002_SAISINTAISYOU").Value), "", rs("N9002_SAISINTAISYOU").Value) & IIf(IsDBNull(rs("N9002_SAISINRIYUCD").Value), "", rs("N9002_SAISINRIYUCD").Value) & """"
            PrintLine(lngFileNo, strKisai)

            '次のレコードへ
            rs.MoveNext()

        Next

        'レコード区分：３
        'データ件数(a)
        strData = "3,"
        ' With 3 table rows, the data items are 2 to 4 and this record is "3,5". The count covers
        ' the header, the data records and this closing record.
        strData = strData & CStr(intlngCnt + 1)
        PrintLine(lngFileNo, strData)


        FileClose(lngFileNo)

        'Recordsetオブジェクト破棄
        rs.Close()

        Exit Function

NEAG05_SSCsvFile_Create_Err:
        ' The file may still be open at this point, so it and the recordset are closed here.
        ' Whoever calls this receives False, and the N9002 update rolls back.
        lngErrCode = Err.Number
        ' lngFileNo is still 0 if the error happened before FreeFile. The recordset state is
        ' checked so that only open objects are closed.
        strErrMsg = Err.Description

        NEAG05_SSCsvFile_Create = False
        ' Resume Next means a failing cleanup call cannot raise again, and the False result set
        ' above still reaches the caller.
        On Error Resume Next
        If lngFileNo <> 0 Then
            FileClose(lngFileNo)
        End If
        If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then
            rs.Close()
        End If

    End Function
End Class
