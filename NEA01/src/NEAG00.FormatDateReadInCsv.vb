' Converts date strings between Western dates, Japanese era dates and fixed numeric patterns,
' keeps the status bar date and time current, and imports a nine-field CSV file into
' N9003_KAGOTBL. The import checks each line, builds an INSERT statement by joining strings, and
' runs it on the shared ADO connection g_objADOCn. All inserts happen inside one transaction, so a
' rejected line discards every row inserted before it. FormatDate supplies both the import's
' shared timestamp and each row's zero-padded sequence number. The file named by
' g_strCsvReadFileName is deleted only after the commit.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports ADODB
Imports System.IO
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '日付変換(西暦から元号変更)
    Public Function FormatDate(ByVal sDate As String, ByRef sToLine As String) As String
        ' Returns the converted string, or an empty string when parsing fails or an era year is
        ' out of range. sToLine chooses the path: four numeric patterns, three Japanese era
        ' patterns, or any other date format string applied to the parsed date. sToLine is ByRef
        ' but is never assigned here.
        Try
            Dim dtmD As DateTime = Nothing
            Dim sWk1() As String = Nothing
            Dim nLen As Integer
            Dim sDat As String = ""
            Dim sEra As String = ""
            Dim sYer As String = ""
            Dim nNum As Integer

            FormatDate = ""

            nLen = sDate.Length

            '元号→年表示の場合
            If Strings.Left(sDate, 2) = "明治" And InStr(sDate, "年") = 0 Then
                ' Slash-separated era input is rewritten as a Western date. For 平成/31/04/30, 1988
                ' + 31 gives 2019, and InStr from position 4 finds the second slash at 6, so Mid
                ' keeps /04/30 and the result is 2019/04/30. A non-numeric year makes CInt raise,
                ' and the outer Catch then returns an empty string.
                sWk1 = Split(sDate, "/")
                sDate = CStr(1867 + CInt(sWk1(1))) & Mid(sDate, InStr(4, sDate, "/"))
                ' Each era accepts years only from 1 up to its own limit (45, 15, 65, 32, 99). Any
                ' other year returns an empty string, so the rewritten value is never used.
                If CInt(sWk1(1)) > 45 Or CInt(sWk1(1)) < 1 Then
                    FormatDate = ""
                    Exit Function
                End If
            ElseIf Strings.Left(sDate, 2) = "大正" And InStr(sDate, "年") = 0 Then
                sWk1 = Split(sDate, "/")
                sDate = CStr(1911 + CInt(sWk1(1))) & Mid(sDate, InStr(4, sDate, "/"))
                If CInt(sWk1(1)) > 15 Or CInt(sWk1(1)) < 1 Then
                    FormatDate = ""
                    Exit Function
                End If
            ElseIf Strings.Left(sDate, 2) = "昭和" And InStr(sDate, "年") = 0 Then
                sWk1 = Split(sDate, "/")
                sDate = CStr(1925 + CInt(sWk1(1))) & Mid(sDate, InStr(4, sDate, "/"))
                If CInt(sWk1(1)) > 65 Or CInt(sWk1(1)) < 1 Then
                    FormatDate = ""
                    Exit Function
                End If
            ElseIf Strings.Left(sDate, 2) = "平成" And InStr(sDate, "年") = 0 Then
                sWk1 = Split(sDate, "/")
                sDate = CStr(1988 + CInt(sWk1(1))) & Mid(sDate, InStr(4, sDate, "/"))
                If CInt(sWk1(1)) > 32 Or CInt(sWk1(1)) < 1 Then
                    FormatDate = ""
                    Exit Function
                End If
            ElseIf Strings.Left(sDate, 2) = "令和" And InStr(sDate, "年") = 0 Then
                sWk1 = Split(sDate, "/")
                sDate = CStr(2018 + CInt(sWk1(1))) & Mid(sDate, InStr(4, sDate, "/"))
                If CInt(sWk1(1)) > 99 Or CInt(sWk1(1)) < 1 Then
                    FormatDate = ""
                    Exit Function
                End If
            End If

            If Strings.Left(sDate, 2) = "明治" And InStr(sDate, "年") > 0 Then
                sDate = sDate
            ElseIf Strings.Left(sDate, 2) = "大正" And InStr(sDate, "年") > 0 Then
                sDate = sDate
            ElseIf Strings.Left(sDate, 2) = "昭和" And InStr(sDate, "年") > 0 Then
                sDate = sDate
            ElseIf Strings.Left(sDate, 2) = "平成" And InStr(sDate, "年") > 0 Then
                sDate = sDate
            ElseIf Strings.Left(sDate, 2) = "令和" And InStr(sDate, "年") > 0 Then
                sDate = sDate
            End If

            Try
                ' The numeric patterns need sDate to be a plain integer string. A slash is copied
                ' literally in numeric formats, so 202404 with 0000/00 gives 2024/04, and 20240430
                ' with 0000/00/00 gives 2024/04/30. If CInt cannot convert the text, for example
                ' when it already has slashes, the inner Catch returns sDate unchanged.
                If sToLine = "0000/00" Then
                    nNum = CInt(sDate)
                    FormatDate = nNum.ToString("0000/00")
                    Exit Function
                ElseIf (sToLine = "0000/00/00") Then
                    nNum = CInt(sDate)
                    FormatDate = nNum.ToString("0000/00/00")
                    Exit Function
                ElseIf (sToLine = "00") Then
                    nNum = CInt(sDate)
                    FormatDate = nNum.ToString("00")
                    Exit Function
                ElseIf (sToLine = "0000") Then
                    nNum = CInt(sDate)
                    FormatDate = nNum.ToString("0000")
                    Exit Function
                End If

            Catch ex As Exception
                FormatDate = sDate
                Exit Function
            End Try

            ' These patterns expect sDate as yyyy/mm/dd. The month-only form appends /01 so that a
            ' third part exists for the split and the era comparison.
            If sToLine = "gggee年mm月dd日" Or sToLine = "gggee年mm月" Or sToLine = "ggge年m月d日" Then
                If sToLine = "gggee年mm月" Then sDate = sDate & "/01"
                sWk1 = Split(sDate, "/")
                sDat = sWk1(0) & sWk1(1) & sWk1(2)
                ' The era is chosen by comparing yyyymmdd as text against the last day of each
                ' era, which orders correctly only when month and day have two digits. Example:
                ' 2019/05/01 gives 20190501, which is past 20190430, so the era is 令和 and the year
                ' is 2019 - 2018 = 1.
                If sDat <= "19120729" Then
                    sEra = "明治"
                    ' Subtracting a number from the text year works through implicit conversion
                    ' under Option Strict Off.
                    sYer = sWk1(0) - 1867
                ElseIf sDat <= "19261224" Then
                    sEra = "大正"
                    sYer = sWk1(0) - 1911
                ElseIf sDat <= "19890107" Then
                    sEra = "昭和"
                    sYer = sWk1(0) - 1925
                ElseIf sDat <= "20190430" Then
                    sEra = "平成"
                    sYer = sWk1(0) - 1988
                Else
                    sEra = "令和"
                    sYer = sWk1(0) - 2018
                End If
                ' The year is padded to two digits for all three patterns. So 2019/05/01 gives
                ' 令和01年05月01日, or 令和01年05月 for the month form. With ggge年m月d日 it gives 令和01年5月1日,
                ' because CInt strips the zeros only from month and day.
                If sYer.Length = 1 Then
                    sYer = "0" & sYer
                End If

                If sToLine = "gggee年mm月dd日" Then
                    FormatDate = sEra & sYer & "年" & sWk1(1) & "月" & sWk1(2) & "日"
                ElseIf sToLine = "gggee年mm月" Then
                    FormatDate = sEra & sYer & "年" & sWk1(1) & "月"
                ElseIf sToLine = "ggge年m月d日" Then
                    FormatDate = sEra & sYer & "年" & CInt(sWk1(1)).ToString & "月" & CInt(sWk1(2)).ToString & "日"
                End If

                Exit Function
            End If
            ' Any other pattern parses sDate with the current culture and applies sToLine through
            ' the VB Format function.
            dtmD = Convert.ToDateTime(sDate)
            FormatDate = Format(dtmD, sToLine)
        Catch ex As Exception
            FormatDate = ""
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the date panel only when the day has changed, but refreshes the time panel on every
    ''' tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        '日付表示
        Dim strDate As String = DateTime.Now.ToString("yyyy/MM/dd")

        '現在の日付を表示
        If strDate <> _NEAG01_stbInf_Panel2.Text Then
            _NEAG01_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If
        '時刻表示
        _NEAG01_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")

    End Sub

    'CSV取込
    Public Function NEAG00_ReadInCsv(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        ' Returns True with lngErrCode 0 when every line was inserted and committed. A validation
        ' failure returns False with lngErrCode -1 and a message; a runtime error returns the VB
        ' error number and description. Every exit path sets the cursor back to the default.
        Dim strLine As String
        Dim strSqlWk As String
        Dim datNow As Date
        Dim strNow As String
        Dim blnCommitted As Boolean = False


        ' Any runtime error after this point, including file and ADO errors, jumps to the handler
        ' at the end.
        On Error GoTo NEAG00_ReadInCsv_Err

        '砂時計の表示
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim RecCnt As Integer = 0

        '取込ファイル存在チェック
        If Not System.IO.File.Exists(g_strCsvReadFileName) Then
            ' A missing file is reported before the transaction begins, so there is nothing to
            ' roll back.
            lngErrCode = -1
            strErrMsg = "CSVファイルの読み込みでエラーが発生しました。"
            NEAG00_ReadInCsv = False

            '砂時計を元に戻す
            Me.Cursor = System.Windows.Forms.Cursors.Default

            Exit Function
        End If

        'トランザクション開始
        g_objADOCn.BeginTrans()

        '検索パラメータ用
        strNow = Now()
        ' Now is converted to text and back once, so every row of this import shares the same
        ' creation, registration and update timestamp.
        datNow = FormatDate(strNow, "yyyy/MM/dd HH:mm:ss")

        ' Leaving the Using block through Exit Function still disposes the reader, so a rejected
        ' line does not leave the file open.
        Using objReader As System.IO.StreamReader = System.IO.File.OpenText(g_strCsvReadFileName)

            'CSVの読み込み
            strLine = objReader.ReadLine()
            While strLine IsNot Nothing

                ' A line that starts with a double quote has every quote removed before it is
                ' split on commas. An empty line makes Substring raise, which goes to the handler
                ' and rolls back.
                If strLine.Substring(0, 1) = """" Then
                    strLine = strLine.Replace("""", "")
                Else
                    strLine = strLine
                End If

                Dim array As String() = strLine.Split(New Char() {","c})

                '項目の数チェック
                If array.Length <> 9 Then
                    ' Any failed check rejects the whole file: lines already inserted in this
                    ' transaction are discarded by the rollback. The ninth field is counted here
                    ' but is neither checked nor stored.
                    lngErrCode = -1
                    strErrMsg = "CSVファイルのデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '1項目目チェック
                If array(0).ToString <> "1731" Then
                    ' Fields are checked only by exact text or by length. The length-checked
                    ' fields are not tested as numbers or dates.
                    lngErrCode = -1
                    strErrMsg = "交換情報識別番号が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '2項目目チェック
                If array(1).Length <> 8 Then
                    lngErrCode = -1
                    strErrMsg = "申立年月日のデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '3項目目チェック
                If array(2).ToString <> "2" Then
                    lngErrCode = -1
                    strErrMsg = "申立者区分コードが誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '4項目目チェック
                If array(3).Length <> 10 Then
                    lngErrCode = -1
                    strErrMsg = "事業所番号のデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '5項目目チェック
                If array(4).Length <> 6 Then
                    lngErrCode = -1
                    strErrMsg = "証記載保険者番号のデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '6項目目チェック
                If array(5).Length <> 10 Then
                    lngErrCode = -1
                    strErrMsg = "被保険者番号のデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '7項目目チェック
                If array(6).Length <> 6 Then
                    lngErrCode = -1
                    strErrMsg = "サービス提供年月のデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '8項目目チェック
                If array(7).Length <> 4 Then
                    lngErrCode = -1
                    strErrMsg = "申立事由コードのデータ形式が誤っています。"
                    NEAG00_ReadInCsv = False
                    g_objADOCn.RollbackTrans()

                    '砂時計を元に戻す
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                    Exit Function
                End If

                '取込データの登録
                strSqlWk = "insert into N9003_KAGOTBL " & _
                           "(N9003_HOKENSYANO," & _
                           "N9003_CREDATE," & _
                           "N9003_RECSEQ," & _
                           "N9003_MOUSITATEYMD," & _
                           "N9003_MOUSITATEKBN," & _
                           "N9003_JIGYOSYONO," & _
                           "N9003_JIGYOSYONAME," & _
                           "N9003_KISAIHKNNO," & _
                           "N9003_HIHKNNO," & _
                           "N9003_HIHKNNAME," & _
                           "N9003_SVCETEIKYOYM," & _
                           "N9003_KAGOYOSIKINO," & _
                           "N9003_KAGOYOSIKINONM," & _
                           "N9003_KAGORIYUCD," & _
                           "N9003_KAGORIYUCDNM," & _
                           "N9003_TRANSKBN," & _
                           "N9003_TRANSDATE," & _
                           "N9003_SINSAYM," & _
                           "N9003_MEDIAKBN," & _
                           "N9003_SYSUSERID," & _
                           "N9003_SYSREGDATE," & _
                           "N9003_SYSUPDDATE," & _
                           "N9003_DUMM" & _
                           ") values("

                '被保険者番号
                strSqlWk = strSqlWk & "'" & Mid(g_strHihknNo, 2, 10).Replace("'", "''") & "',"

                '作成日時
                strSqlWk = strSqlWk & "#" & datNow & "#,"

                '連携対象データの連番
                strSqlWk = strSqlWk & "'" & FormatDate(RecCnt, "0000") & "',"

                '申立年月日
                strSqlWk = strSqlWk & "'" & array(1).ToString.Replace("'", "''") & "',"

                '申立者区分コード
                strSqlWk = strSqlWk & "'" & array(2).ToString.Replace("'", "''") & "',"

                '事業所番号
                strSqlWk = strSqlWk & "'" & array(3).ToString.Replace("'", "''") & "',"

                '事業所名称
                strSqlWk = strSqlWk & "null,"

                '証記載保険者番号
                strSqlWk = strSqlWk & "'" & array(4).ToString.Replace("'", "''") & "',"

                '被保険者番号
                strSqlWk = strSqlWk & "'" & array(5).ToString.Replace("'", "''") & "',"

                '被保険者氏名
                strSqlWk = strSqlWk & "null,"

                'サービス提供年月
                strSqlWk = strSqlWk & "'" & array(6).ToString.Replace("'", "''") & "',"

                '過誤申立事由コード（大分類）
                strSqlWk = strSqlWk & "'" & array(7).Substring(0, 2).Replace("'", "''") & "',"

                '過誤申立事由コード（大分類）名称
                strSqlWk = strSqlWk & "null,"

                '過誤申立事由コード（中分類）
                strSqlWk = strSqlWk & "'" & array(7).Substring(2, 2).Replace("'", "''") & "',"

                '過誤申立事由コード（中分類）名称
                strSqlWk = strSqlWk & "null,"

                '異動区分
                strSqlWk = strSqlWk & "'0',"

                '福祉からの連携日時
                strSqlWk = strSqlWk & "null,"

                '審査年月
                strSqlWk = strSqlWk & "null,"

                '媒体区分
                strSqlWk = strSqlWk & "null,"

                'システム利用者ID
                strSqlWk = strSqlWk & "'NEA01',"

                'システム登録日
                strSqlWk = strSqlWk & "#" & datNow & "#,"

                'システム更新日
                strSqlWk = strSqlWk & "#" & datNow & "#,"

                'ダミー
                strSqlWk = strSqlWk & "null)"

                ' The statement above doubles single quotes inside each text value and wraps dates
                ' in # delimiters. It splits the four-character reason code into two two-character
                ' codes, so 1203 gives 12 and 03. The first column takes ten characters starting
                ' at position 2 of g_strHihknNo. The counter is incremented only after
                ' N9003_RECSEQ has used it, so rows are numbered 0000, 0001 and so on in file
                ' order.
                RecCnt = RecCnt + 1

                'SQL実行
                g_objADOCn.Execute(strSqlWk, , ADODB.CommandTypeEnum.adCmdText)

                ' Reading the next line at the end of the loop stops the loop when ReadLine
                ' returns Nothing at end of file.
                strLine = objReader.ReadLine()
            End While
            objReader.Close()
        End Using

        '成功した場合コミット
        g_objADOCn.CommitTrans()
        ' This flag tells the handler that the transaction is already committed, so a failure
        ' while deleting the file must not trigger a rollback.
        blnCommitted = True

        '取込ファイルを削除
        If System.IO.File.Exists(g_strCsvReadFileName) Then
            ' Because deletion happens only after a successful commit, a rejected or failed import
            ' leaves the file in place.
            System.IO.File.Delete(g_strCsvReadFileName)
        End If

        lngErrCode = 0
        strErrMsg = Nothing
        NEAG00_ReadInCsv = True

        '砂時計を元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Function

' The caller gets the VB error number and description. Rows inserted before an error that
' comes ahead of the commit are discarded by the rollback; after the commit the import stands.
NEAG00_ReadInCsv_Err:
        ' When the error comes after the commit, the function still returns True, but lngErrCode
        ' and strErrMsg carry the error from the file deletion.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG00_ReadInCsv = False
        '失敗した場合ロールバック
        If Not blnCommitted Then
            g_objADOCn.RollbackTrans()
        Else
            ' The rows are committed, so the import succeeded; only removing the file failed.
            NEAG00_ReadInCsv = True
        End If


        '砂時計を元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Function

    End Function

End Class
