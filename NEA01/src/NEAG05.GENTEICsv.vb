' Exports the N9015_GENTEITBL rows that match the current insured number and the system date into
' a CSV file for transmission. The layout is one header line (type 1), one detail line per row
' (type 2) and one trailer line (type 3). Lines are numbered in sequence: the header is 1 and the
' trailer is one past the last detail line. It relies on shared values set elsewhere before the
' call: g_strHihknNo, datSystem, g_objADOCn, g_strDensoCsvFileName, g_strOwnNo and g_strSinsaYm.
' It returns True when the file is written, False with no file when nothing matches, and False
' with the error out-parameters filled when an exception occurs.
Option Strict Off
Option Explicit On

Partial Class NEAG05
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' プログラム説明
    ''' 　CSVファイル出力処理
    ''' </summary>
    Public Function NEAG05_GENTEICsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim adoRs As New ADODB.Recordset
        Dim strInsSql As String
        Dim f As Integer

        Try

            adoRs = CreateObject("ADODB.Recordset")

            ' The key is characters 2 to 11 of g_strHihknNo, with single quotes doubled so the
            ' value stays inside the SQL string literal. For example, "X1234567890" gives
            ' '1234567890'. Sorting by record kind and then sequence fixes the order of the detail
            ' lines in the file.
            strInsSql = "SELECT * FROM N9015_GENTEITBL" _
                  & " WHERE N9015_HOKENSYANO=" & "'" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'" _
                  & " AND N9015_TRANSDATE=#" & datSystem & "# ORDER BY N9015_RECKBN, N9015_RECSEQ"
            ' A static cursor makes RecordCount report the real row count. That count is used both
            ' as the header's data count and as the loop bound, whereas forward-only cursors can
            ' report -1.
            adoRs.Open(strInsSql, g_objADOCn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            ' With no matching rows the recordset is closed and False is returned before any file
            ' is created, and the error out-parameters are left unchanged.
            If adoRs.EOF Then
                adoRs.Close()
                Return False
            End If

            'ファイルオープン（書き出すファイル - 出力モード）
            f = FreeFile()
            ' Output mode creates the file or overwrites an existing one.
            FileOpen(f, g_strDensoCsvFileName, OpenMode.Output)

            Dim x As Short
            Dim strLineData As String
            Dim strHeadData As String
            'NEA21_1_2020 Start
            Dim strWariai As String
            'NEA21_1_2020 End
            'ヘッダー作成
            strHeadData = "1,"
            ' The header's first field is the record type 1. String fields are wrapped in double
            ' quotes and numeric fields are written bare.
            strHeadData = strHeadData & "1,"                        'ファイル識別番号
            strHeadData = strHeadData & "0,"                        '処理区分
            ' This equals the number of detail lines the loop below writes, because the loop runs
            ' exactly RecordCount times.
            strHeadData = strHeadData & adoRs.RecordCount & ","     'データ件数
            strHeadData = strHeadData & """5K2"","                  '機能識別コード
            strHeadData = strHeadData & "00,"                       'データ変換ツールNO
            ' Only the last 6 characters of g_strOwnNo are sent. A shorter value is used whole.
            strHeadData = strHeadData & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & ""","               '送信者・受信者コード
            strHeadData = strHeadData & """0000000000"","            '関連送信者・受信者コード
            strHeadData = strHeadData & "00,"                        '関連ファイル識別番号
            strHeadData = strHeadData & """1"","                     'データフォーマット番号
            strHeadData = strHeadData & g_strSinsaYm & ","                         '審査年月
            ' The final field has no trailing comma.
            strHeadData = strHeadData & "0"                        'サブグループID

            PrintLine(f, strHeadData)

            Dim strSvrTime As String
            Dim x1 As Short
            x1 = 1

            ' Each pass writes one detail line and then advances the cursor with MoveNext.
            For x = 1 To adoRs.RecordCount
                strLineData = ""
                ' Incremented before use, so three rows produce sequence numbers 2, 3 and 4.
                x1 += 1
                strLineData = "2,"
                strLineData = strLineData & CStr(x1) & ","

                'レコードの種類
                Select Case adoRs.Fields("N9015_RECKBN").Value
                    ' Only kinds 1, 2 and 3 add fields. A row of any other kind still gets a line,
                    ' holding just "2," and its sequence number.
                    Case "1"
                        ' Kind 1 writes code 5K21 followed by eleven quoted fields. Every null
                        ' column becomes an empty quoted value through the IsDBNull check.
                        strSvrTime = "5K21"
                        strLineData = strLineData & """" & strSvrTime & """" & ","
                        '異動年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOYMD").Value), "", adoRs.Fields("N9015_IDOYMD").Value) & """" & ","
                        '異動事由
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOJIYUU").Value), "", adoRs.Fields("N9015_IDOJIYUU").Value) & """" & ","
                        '訂正年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIYMD").Value), "", adoRs.Fields("N9015_TEISEIYMD").Value) & """" & ","
                        '訂正削除区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIKBNCD").Value), "", adoRs.Fields("N9015_TEISEIKBNCD").Value) & """" & ","
                        'NO
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_NO").Value), "", Microsoft.VisualBasic.Right(adoRs.Fields("N9015_NO").Value.ToString, 10)) & """" & ","
                        'サービス提供地域区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SVCESRCD").Value), "", adoRs.Fields("N9015_SVCESRCD").Value) & """" & ","
                        '施設入所等区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SISETUSZHKNNO").Value), "", adoRs.Fields("N9015_SISETUSZHKNNO").Value) & """" & ","
                        '委託先団体コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUTANICD").Value), "", adoRs.Fields("N9015_ITAKUTANICD").Value) & """" & ","
                        '委託先請求書区分コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUSEIKYUCD").Value), "", adoRs.Fields("N9015_ITAKUSEIKYUCD").Value) & """" & ","
                        '委託先種類区分コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUSYURUICD").Value), "", adoRs.Fields("N9015_ITAKUSYURUICD").Value) & """" & ","
                        '委託計算区分コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUKEISANCD").Value), "", adoRs.Fields("N9015_ITAKUKEISANCD").Value) & """"

                    ' Kind 2 differs from kind 3: NO keeps only its last 6 characters, and an
                    ' insured number column (last 6 characters) is added after it.
                    Case "2"
                        strSvrTime = "5K22"
                        strLineData = strLineData & """" & strSvrTime & """" & ","
                        '異動年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOYMD").Value), "", adoRs.Fields("N9015_IDOYMD").Value) & """" & ","
                        '異動事由
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOJIYUU").Value), "", adoRs.Fields("N9015_IDOJIYUU").Value) & """" & ","
                        '訂正年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIYMD").Value), "", adoRs.Fields("N9015_TEISEIYMD").Value) & """" & ","
                        '訂正削除区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIKBNCD").Value), "", adoRs.Fields("N9015_TEISEIKBNCD").Value) & """" & ","
                        'NO
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_NO").Value), "", Microsoft.VisualBasic.Right(adoRs.Fields("N9015_NO").Value.ToString, 6)) & """" & ","
                        '保険者番号
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_HOKENSYANO").Value), "", Microsoft.VisualBasic.Right(adoRs.Fields("N9015_HOKENSYANO").Value, 6)) & """" & ","
                        'サービス提供地域区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SVCESRCD").Value), "", adoRs.Fields("N9015_SVCESRCD").Value) & """" & ","
                        'サービス区分コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SVCEKOCD").Value), "", adoRs.Fields("N9015_SVCEKOCD").Value) & """" & ","
                        '適用開始年月
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEKISTRYM").Value), "", adoRs.Fields("N9015_TEKISTRYM").Value) & """" & ","
                        '適用終了年月
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEKIENDYM").Value), "", adoRs.Fields("N9015_TEKIENDYM").Value) & """" & ","

                        'NEA21_1_2020 Start 単位数に小数点がある場合、除いて設定
                        strWariai = IIf(IsDBNull(adoRs.Fields("N9015_ITAKUWARIAI").Value), "", adoRs.Fields("N9015_ITAKUWARIAI").Value)
                        ' Every dot is removed and the digits after it are kept, so "12.5" becomes
                        ' "125" and "0.90" becomes "090". A null value stays an empty string.
                        If strWariai.IndexOf(".") <> -1 Then
                            strWariai = strWariai.Replace(".", "")
                        End If
                        ' The closing quote and the separating comma are written by one literal.
                        strLineData = strLineData & """" & strWariai & ""","
                        'NEA21_1_2020 End 単位数に小数点がある場合、除いて設定

                        '委託分限度額対象金額
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUKINGAKU").Value), "", adoRs.Fields("N9015_ITAKUKINGAKU").Value) & """"

                    ' Kind 3 writes code 5K23. Its fields match kind 2, except NO keeps its last
                    ' 10 characters and there is no insured number column.
                    Case "3"
                        strSvrTime = "5K23"
                        strLineData = strLineData & """" & strSvrTime & """" & ","
                        '異動年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOYMD").Value), "", adoRs.Fields("N9015_IDOYMD").Value) & """" & ","
                        '異動事由
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_IDOJIYUU").Value), "", adoRs.Fields("N9015_IDOJIYUU").Value) & """" & ","
                        '訂正年月日
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIYMD").Value), "", adoRs.Fields("N9015_TEISEIYMD").Value) & """" & ","
                        '訂正削除区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEISEIKBNCD").Value), "", adoRs.Fields("N9015_TEISEIKBNCD").Value) & """" & ","
                        'NO
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_NO").Value), "", Microsoft.VisualBasic.Right(adoRs.Fields("N9015_NO").Value.ToString, 10)) & """" & ","
                        'サービス提供地域区分
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SVCESRCD").Value), "", adoRs.Fields("N9015_SVCESRCD").Value) & """" & ","
                        'サービス区分コード
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_SVCEKOCD").Value), "", adoRs.Fields("N9015_SVCEKOCD").Value) & """" & ","
                        '適用開始年月
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEKISTRYM").Value), "", adoRs.Fields("N9015_TEKISTRYM").Value) & """" & ","
                        '適用終了年月
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_TEKIENDYM").Value), "", adoRs.Fields("N9015_TEKIENDYM").Value) & """" & ","

                        'NEA21_1_2020 Start 単位数に小数点がある場合、除いて設定
                        strWariai = IIf(IsDBNull(adoRs.Fields("N9015_ITAKUWARIAI").Value), "", adoRs.Fields("N9015_ITAKUWARIAI").Value)
                        ' The same dot removal as kind 2, applied to the rate column.
                        If strWariai.IndexOf(".") <> -1 Then
                            strWariai = strWariai.Replace(".", "")
                        End If
                        ' As in kind 2, the closing quote and comma are added together.
                        strLineData = strLineData & """" & strWariai & ""","
                        'NEA21_1_2020 End 単位数に小数点がある場合、除いて設定

                        '委託分限度額対象金額
                        strLineData = strLineData & """" & IIf(IsDBNull(adoRs.Fields("N9015_ITAKUKINGAKU").Value), "", adoRs.Fields("N9015_ITAKUKINGAKU").Value) & """"
                End Select

                ' One line is written per row whatever its kind, so the line count stays equal to
                ' RecordCount plus two.
                PrintLine(f, strLineData)

                ' The cursor must advance before the next pass; otherwise every detail line would
                ' repeat the first row.
                adoRs.MoveNext()

            Next x

            ' strInsSql is reused as the trailer buffer once the query is no longer needed.
            strInsSql = "3,"
            ' Addition binds tighter than &, so x1 + 1 is computed before concatenation. For
            ' example, three rows give the trailer "3,5".
            strInsSql = strInsSql & x1 + 1

            ' The trailer is the last line; the file is complete only after it and the close
            ' below.
            PrintLine(f, strInsSql)

            'ファイルクローズ
            FileClose(f)

            ' The recordset is closed only after the file, so a close failure here still leaves a
            ' finished file.
            adoRs.Close()

            ' Assigning to the function name sets the return value to True for the normal exit.
            NEAG05_GENTEICsvFile_Create = True

        Catch ex As Exception
            ' The VB Err object carries the number and description of the caught exception to the
            ' caller.
            lngErrCode = Err.Number
            strErrMsg = Err.Description
            'ファイルクローズ
            FileClose(f)
            ' The recordset is closed only if it is open, since the exception may occur before
            ' Open or after the normal Close.
            If (adoRs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then adoRs.Close()
            ' On failure the caller gets False along with the error code and message set above.
            Return False
        End Try

    End Function

End Class
