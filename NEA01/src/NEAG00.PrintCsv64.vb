' Exports the rows of table N9015_GENTEITBL that match one creation date, record kind and transfer
' class into a CSV file chosen by the record kind. The query also filters on strHihknNo, a value
' set outside this method, and uses the shared connection g_objADOCn. Rows are read in the query's
' order and written as quoted D1 lines, with H1 header lines (and H2 lines for kinds 2 and 3)
' marking each page of up to 16 data lines. Kinds 2 and 3 also start a new page whenever N9015_NO
' changes, which depends on the ORDER BY putting rows with the same number together. The method
' returns True after writing the file, and False when no row matches or an error occurs.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns True only when the file was written; False means either no matching rows or an
    ''' error, and only the error path fills lngErrCode and strErrMsg.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile64_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByVal strClass As String, ByVal strRecKbn As String, ByVal strCreatDate As String) As Boolean
        '********************************************************************************
        'Class     : NEAG00
        'Method    : NEAG00_SSPrintCsvFile64_Create()
        '
        'Description: 新通知書TBL
        '
        'Declaration:
        ':
        '* 戻り値      : True - 正常終了
        'False - 異常発生
        '
        '* スコープ    : Public
        '
        '* 機能        : 新通知書TBLの抽出(CSV出力)を行う
        '
        '* 備考        :
        '
        '********************************************************************************
        Dim strLIN As String
        Dim strTmp As String
        Dim strBuffer As String
        Dim intFileNum As Integer

        '全ての変数を宣言する
        Dim strOutFileName As String = String.Empty
        ' j counts data lines on the current page plus one for kinds 2 and 3, so j Mod 16 = 1
        ' marks the point where 16 lines have been written.
        Dim j As Integer
        Dim strMeisaiKigyoNo As String
        ' strMae keeps the N9015_NO of the previous row so that a change of number can be detected
        ' and start a new page.
        Dim strMae As String
        Dim strHokenSyaNo As String
        Dim dtmShrSdh As String
        '** 2015.06.30 modify start EV0360A
        'ステータス管理アクセス修正
        Dim objADOBinding As ADODB.Recordset
        '** 2015.06.30 modify end EV0360A
        Dim i As Integer = 0

        ' Any runtime error from here on jumps to the handler at the end, which closes the
        ' recordset and file and returns False.
        On Error GoTo NEAG00_SSPrintCsvFile64_Create_Err

        '正常終了

        NEAG00_SSPrintCsvFile64_Create = True

        '** 2015.06.30 modify start EV0360A
        'ステータス管理アクセス修正
        objADOBinding = New ADODB.Recordset
        objADOBinding = CreateObject("ADODB.Recordset")

        ' Single quotes in the string values are doubled and any # is removed from the date, so no
        ' value can close its literal early; the date sits between # marks in the Access date
        ' literal form.
        strTmp = "SELECT * FROM N9015_GENTEITBL" &
                 " WHERE N9015_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" &
                 " AND N9015_CREDATE=#" & Replace(strCreatDate, "#", "") & "#" &
                 " AND N9015_RECKBN='" & Replace(strRecKbn, "'", "''") & "'" &
                 " AND N9015_TRANSKBN='" & Replace(strClass, "'", "''") & "'"

        ' Kind 1 sorts without N9015_SVCEKOCD, which its D1 lines also leave out; kinds 2 and 3
        ' sort on it as well.
        If strRecKbn = "1" Then
            strTmp = strTmp & " ORDER BY N9015_NO, N9015_SVCESRCD, N9015_IDOYMD"
        Else
            strTmp = strTmp & " ORDER BY N9015_NO, N9015_SVCESRCD, N9015_SVCEKOCD, N9015_IDOYMD"
        End If

        ' A keyset cursor is used because RecordCount, which drives the loops below, is not
        ' available from a forward-only cursor.
        objADOBinding.Open(strTmp, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        '該当なしの場合
        If objADOBinding.EOF Then
            ' With no rows the method returns False before any file is created, leaving lngErrCode
            ' and strErrMsg as the caller passed them.
            objADOBinding.Close()
            NEAG00_SSPrintCsvFile64_Create = False
            Exit Function
        End If

        'ファイルオープン
        Select Case strRecKbn
            ' Each record kind writes to its own output path; any other kind leaves strOutFileName
            ' empty and writes no data lines even if rows exist.
            Case "1"
                strOutFileName = strCSV_5K21
            Case "2"
                strOutFileName = strCSV_5K22
            Case "3"
                strOutFileName = strCSV_5K23
        End Select
        intFileNum = FreeFile

        ' Output mode replaces any existing file at that path.
        FileOpen(intFileNum, strOutFileName, OpenMode.Output)
        ' dtmShrSdh holds the text in the pattern given here, so the H1 lines get that format.
        dtmShrSdh = FormatDate(CStr(Today), "yyyy/MM/dd")
        '検索結果作業Tbl
        '被保険者記号 と 被保険者番号 のペアで該当レコードが決まります。
        '該当レコードの被保険者記号と被保険者番号をここで記録します。
        'ヘッダ行の作成
        '被保険者番号ではなく、被保険者記号被保険者番号で、１被保険者ごとの抽出を行うので
        '被保険者記号被保険者番号を格納
        j = 1
        ' Starts empty; the first row is handled by its own branch in kinds 2 and 3, so this value
        ' is never compared against a real number.
        strMae = ""
        '被保険者記号と被保険者番号で被保険者ごとの情報がかわるので、セットする
        '総レコード数分ループ
        Select Case strRecKbn
            ' Kind 1 pages on the row counter alone and writes no H2 lines.
            Case "1"
2140:           For i = 1 To objADOBinding.RecordCount
                    '1行編集
                    strLIN = ""
                    ''被保険者情報レコード件数分ループ

                    '** 2015.01.29 modify start EV0360A
                    '16行出力で改ページ
                    If i Mod 16 = 1 Then
                        ' The H1 line is an empty first field, the quoted tag and the unquoted
                        ' date; with i Mod 16 = 1 it precedes rows 1, 17, 33 and so on, giving 16
                        ' data lines per page.
                        strBuffer = ",""H1""," & dtmShrSdh & ""
                        PrintLine(intFileNum, strBuffer)
                    End If

2150:               strLIN = ",""D1"","
                    ' Every D1 line starts with an empty field and the quoted tag, and then each
                    ' value is wrapped in double quotes; a NULL column becomes an empty quoted
                    ' field.
                    strLIN = strLIN & """"

                    'データ項目 "異動年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_IDOYMD").Value.ToString, "0000/00/00")) & """" & ","
                    strLIN = strLIN & """"
                    'データ項目 "訂正年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_TEISEIYMD").Value.ToString, "0000/00/00")) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIKBNCD").Value), "", Trim(objADOBinding.Fields("N9015_TEISEIKBNCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOJIYUU").Value), "", Trim(objADOBinding.Fields("N9015_IDOJIYUU").Value.ToString)) & """" & ","
                    ' Kind 1 writes N9015_NO inside the data line, where kinds 2 and 3 carry it in
                    ' the H2 line instead.
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_NO").Value), "", Trim(objADOBinding.Fields("N9015_NO").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SVCESRCD").Value), "", Trim(objADOBinding.Fields("N9015_SVCESRCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SISETUSZHKNNO").Value), "", Trim(objADOBinding.Fields("N9015_SISETUSZHKNNO").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUTANICD").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUTANICD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUSEIKYUCD").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUSEIKYUCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUSYURUICD").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUSYURUICD").Value.ToString)) & """" & ","
                    ' The last of the 11 kind-1 fields has no trailing comma.
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUKEISANCD").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUKEISANCD").Value.ToString)) & """"

                    'ファイル書き込み（出力）
                    PrintLine(intFileNum, strLIN)

                    ' The loop runs RecordCount times rather than testing EOF, so each pass must
                    ' advance exactly one row.
                    objADOBinding.MoveNext()

                Next i  'ループ (被保険者レコード件数)

            Case "2"
2180:           For i = 1 To objADOBinding.RecordCount
                    '1行編集
                    strMeisaiKigyoNo = IIf(IsDBNull(objADOBinding.Fields("N9015_NO").Value), "", objADOBinding.Fields("N9015_NO").Value)
                    ' Only the rightmost 6 characters of the insurer number go to the H2 line; a
                    ' value of "01234567" gives "234567", and a shorter value is kept whole.
                    strHokenSyaNo = IIf(IsDBNull(objADOBinding.Fields("N9015_HOKENSYANO").Value), "", Strings.Right(objADOBinding.Fields("N9015_HOKENSYANO").Value, 6))

                    ' Trace for one N9015_NO over 20 rows: row 1 writes headers and j becomes 2,
                    ' rows 2 to 16 write none, and at row 17 j is 17 so headers repeat; a new
                    ' number resets j to 1 and always starts a new page.
                    If i <> 1 Then
                        If strMeisaiKigyoNo <> strMae Then
                            j = 1   '１行目をHeader行にするため
                            strBuffer = ",""H1""," & dtmShrSdh & ""
                            PrintLine(intFileNum, strBuffer)
                            strTmp = ",""H2"""
                            ' The H2 line repeats the page's N9015_NO and the shortened insurer
                            ' number, both quoted.
                            strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """" & "," & """" & strHokenSyaNo & """"
                            PrintLine(intFileNum, strTmp)

                        Else
                            ' 16行出力で改ページ
                            If j Mod 16 = 1 Then
                                '保険者ブレイク時期はかならずH行を出力
                                '明細企業Noがブレイクしたらページブレイク
                                strBuffer = ",""H1""," & dtmShrSdh & ""
                                PrintLine(intFileNum, strBuffer)
                                strTmp = ",""H2"""
                                strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """" & "," & """" & strHokenSyaNo & """"
                                PrintLine(intFileNum, strTmp)

                            End If

                        End If
                    Else
                        '#初出力で必ずH行を出力
                        strBuffer = ",""H1""," & dtmShrSdh & ""
                        PrintLine(intFileNum, strBuffer)

                        strTmp = ",""H2"""
                        strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """" & "," & """" & strHokenSyaNo & """"
                        PrintLine(intFileNum, strTmp)

                    End If

                    '** 2015.01.29 modify end EV0360A

                    j = j + 1
                    ' Updated only after the header decision, so the comparison above always sees
                    ' the previous row's number.
                    strMae = strMeisaiKigyoNo

2190:               strLIN = ",""D1"","
                    strLIN = strLIN & """"
                    'データ項目 "異動年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_IDOYMD").Value.ToString, "0000/00/00")) & """" & ","
                    strLIN = strLIN & """"
                    'データ項目 "訂正年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_TEISEIYMD").Value.ToString, "0000/00/00")) & """" & ","
                    '** 2015.01.29 modify end EV0360A
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIKBNCD").Value), "", Trim(objADOBinding.Fields("N9015_TEISEIKBNCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOJIYUU").Value), "", Trim(objADOBinding.Fields("N9015_IDOJIYUU").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SVCESRCD").Value), "", Trim(objADOBinding.Fields("N9015_SVCESRCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SVCEKOCD").Value), "", Trim(objADOBinding.Fields("N9015_SVCEKOCD").Value.ToString)) & """" & ","
                    '** 2015.01.29 modify start EV0360A
                    '年月は"YYYY/mm形式で連結させる
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_TEKISTRYM").Value), "", FormatDate(objADOBinding.Fields("N9015_TEKISTRYM").Value.ToString, "0000/00") & "/01") & """" & ","

                    '"'終了年月が は9999/99の場合"9999/99をセットする
                    If Not IsDBNull(objADOBinding.Fields("N9015_TEKIENDYM").Value) Then
                        ' An end month equal to g_strInit is written exactly as stored, without
                        ' formatting or the "/01" suffix.
                        If String.Equals(objADOBinding.Fields("N9015_TEKIENDYM").Value.ToString(), g_strInit) Then
                            strLIN = strLIN & """" & g_strInit & """" & ","
                        Else
                            strLIN = strLIN & """" & FormatDate(objADOBinding.Fields("N9015_TEKIENDYM").Value.ToString, "0000/00") & "/01" & """" & ","
                        End If
                    Else
                        ' A NULL end month becomes an empty quoted field, keeping the column count
                        ' the same as other rows.
                        strLIN = strLIN & """" & """" & ","
                    End If
                    '** 2015.01.29 modify end EV0360A
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUWARIAI").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUWARIAI").Value.ToString)) & """" & ","
                    ' Kind 2 lines carry 10 fields after the tag; the last has no trailing comma.
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUKINGAKU").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUKINGAKU").Value.ToString)) & """"

                    'ファイル書き込み（出力）
                    PrintLine(intFileNum, strLIN)

                    objADOBinding.MoveNext()

                Next i  'ループ (被保険者レコード件数)

            ' Kind 3 follows the same page and number-break rules as kind 2, but its H2 line holds
            ' only N9015_NO.
            Case "3"
2220:           For i = 1 To objADOBinding.RecordCount
                    '1行編集
                    strMeisaiKigyoNo = IIf(IsDBNull(objADOBinding.Fields("N9015_NO").Value), "", objADOBinding.Fields("N9015_NO").Value)

                    ' The first row always opens a page, whatever j holds.
                    If i = 1 Then
                        '#初出力で必ずH行を出力
                        strBuffer = ",""H1""," & dtmShrSdh & ""
                        PrintLine(intFileNum, strBuffer)

                        strTmp = ",""H2"""
                        strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """"
                        PrintLine(intFileNum, strTmp)

                    Else
                        ' A change of N9015_NO resets j so the new number gets a fresh page of up
                        ' to 16 lines.
                        If strMeisaiKigyoNo <> strMae Then
                            j = 1   '１行目をHeader行にするため
                            strBuffer = ",""H1""," & dtmShrSdh & ""
                            PrintLine(intFileNum, strBuffer)
                            strTmp = ",""H2"""
                            strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """"
                            PrintLine(intFileNum, strTmp)

                        Else
                            ' 16行出力で改ページ
                            If j Mod 16 = 1 Then
                                '保険者ブレイク時期はかならずH行を出力
                                '明細企業Noがブレイクしたらページブレイク
                                strBuffer = ",""H1""," & dtmShrSdh & ""
                                PrintLine(intFileNum, strBuffer)
                                strTmp = ",""H2"""
                                strTmp = strTmp & "," & """" & strMeisaiKigyoNo & """"
                                PrintLine(intFileNum, strTmp)

                            End If

                        End If
                    End If
                    '** 2015.01.29 modify end EV0360A

                    j = j + 1
                    ' Saved before the data line is built, so the next row compares against this
                    ' row's number.
                    strMae = strMeisaiKigyoNo
                    ' The kind-3 D1 line has the same 10 fields, in the same order, as kind 2.
                    strLIN = ",""D1"","
                    strLIN = strLIN & """"
                    'データ項目 "異動年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_IDOYMD").Value.ToString, "0000/00/00")) & """" & ","
                    strLIN = strLIN & """"
                    'データ項目 "訂正年月日"
                    strLIN = strLIN & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIYMD").Value), "", FormatDate(objADOBinding.Fields("N9015_TEISEIYMD").Value.ToString, "0000/00/00")) & """" & ","
                    '** 2015.01.29 modify end EV0360A
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_TEISEIKBNCD").Value), "", Trim(objADOBinding.Fields("N9015_TEISEIKBNCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_IDOJIYUU").Value), "", Trim(objADOBinding.Fields("N9015_IDOJIYUU").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SVCESRCD").Value), "", Trim(objADOBinding.Fields("N9015_SVCESRCD").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_SVCEKOCD").Value), "", Trim(objADOBinding.Fields("N9015_SVCEKOCD").Value.ToString)) & """" & ","
                    '** 2015.01.29 modify start EV0360A
                    '年月は"YYYY/mm形式で連結させる
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_TEKISTRYM").Value), "", FormatDate(objADOBinding.Fields("N9015_TEKISTRYM").Value.ToString, "0000/00") & "/01") & """" & ","

                    '"'終了年月が は9999/99の場合"9999/99をセットする
                    If Not IsDBNull(objADOBinding.Fields("N9015_TEKIENDYM").Value) Then
                        If String.Equals(objADOBinding.Fields("N9015_TEKIENDYM").Value.ToString(), g_strInit) Then
                            strLIN = strLIN & """" & g_strInit & """" & ","
                        Else
                            strLIN = strLIN & """" & FormatDate(objADOBinding.Fields("N9015_TEKIENDYM").Value.ToString, "0000/00") & "/01" & """" & ","
                        End If
                    Else
                        strLIN = strLIN & """" & """" & ","
                    End If
                    '** 2015.01.29 modify end EV0360A
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUWARIAI").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUWARIAI").Value.ToString)) & """" & ","
                    strLIN = strLIN & """" & IIf(IsDBNull(objADOBinding.Fields("N9015_ITAKUKINGAKU").Value), "", Trim(objADOBinding.Fields("N9015_ITAKUKINGAKU").Value.ToString)) & """"

                    'ファイル書き込み（出力）
                    PrintLine(intFileNum, strLIN)

                    ' The row counter and the cursor advance together, as in the other two kinds.
                    objADOBinding.MoveNext()

                Next i  'ループ (被保険者レコード件数)

        End Select

        'ファイルクローズ
        FileClose(intFileNum)
        ' The file is closed before the recordset; both must be released before the normal exit
        ' returns True.
        objADOBinding.Close()
        '** 2015.06.30 modify end EV0360A

        Exit Function

NEAG00_SSPrintCsvFile64_Create_Err:
        ' The caller receives the runtime error's number and text through the ByRef parameters.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' The recordset is closed only if it was created and is still open, since the error may
        ' come before Open or after Close.
        If objADOBinding IsNot Nothing AndAlso objADOBinding.State <> ADODB.ObjectStateEnum.adStateClosed Then objADOBinding.Close()

        ' The output file is closed here as well, because the error may have occurred after
        ' FileOpen while data lines were still being written.
        FileClose(intFileNum)
        '異常終了
        NEAG00_SSPrintCsvFile64_Create = False

    End Function

End Class
