' Writes the rows of N9012_HIHGSTSTBL that match one number and one transfer date to a
' fixed-layout CSV file. The file has a type-1 header line, one type-2 detail line per row, and a
' type-3 trailer line. Everything the function reads comes from shared state: the open connection
' g_objADOCn, g_strHihknNo, datSystem, g_strDensoCsvFileName, g_strOwnNo and g_strSinsaYm. The
' caller gets success or failure through the Boolean result and the two ByRef error parameters.
' Option Strict Off lets recordset Object values and Short arithmetic be converted implicitly
' throughout.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form

#Region "改定FD　検証結果表"
	''' <summary>
	''' Returns True only after all three parts of the file are written and both the file and the
	''' recordset are closed. It returns False if no rows match, and in that case the error
	''' parameters are left unchanged. It also returns False when an exception occurs, and then
	''' lngErrCode and strErrMsg are filled in.
	''' </summary>
	Public Function NEAG05_TEISEICsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

		' Holds the header line, which is written once.
		Dim strCsvLine As String
		' Holds the detail line, which is rebuilt for every record.
		Dim strCsvKLine As String
		' Holds the trailer line, which carries the final item number.
		Dim strCsvMLine As String
		
		' Loop counter, declared Short like the line counter, so a record count near 32767 raises
		' an overflow that ends up in the Catch block.
		Dim lngLoopCount As Short
		
		Dim intFileNo As Integer
		Dim strCsvFileName As String
        Dim lngGyoCount As Short
		Dim strHihknnum As String

        ' Declared before the Try so that the Catch block can still reach it and close it.
        Dim rsTmp2 As ADODB.Recordset = New ADODB.Recordset
        Dim strSQLTmp2 As String
		
		
		Try
            '-------------------------------------------------------------------------------
            '対象データ取得
            rsTmp2 = CreateObject("ADODB.Recordset")
			' Takes 10 characters starting at position 2 of g_strHihknNo and doubles any single
			' quotes so the SQL string literal stays intact. The date is wrapped in # delimiters,
			' which is the Jet/Access date literal form. Rows are sorted by IDOYMD, then HIHKNNO,
			' then CREDATE, and that order becomes the line order in the CSV.
			strSQLTmp2 = "SELECT * FROM N9012_HIHGSTSTBL " & "WHERE N9012_FUKUSJMSNO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "' " & "AND N9012_TRANSDATE=#" & datSystem & "# " & "ORDER BY N9012_IDOYMD,N9012_HIHKNNO, N9012_CREDATE"
			' A keyset cursor is used so that RecordCount returns the real row count, which the
			' header and the For loop both depend on.
			rsTmp2.Open(strSQLTmp2, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			
			' 該当データが存在しない場合
			If rsTmp2.EOF = True Then
				' Closes the recordset before leaving, because the exit label does no cleanup.
				rsTmp2.Close()
				' Skips file creation, so no output file is opened or truncated, and the function
				' returns its default value of False.
				GoTo NEAG05_TEISEICsvFile_Create_EXIT
			End If

            ' The output path comes from shared state rather than from a parameter.
            strCsvFileName = g_strDensoCsvFileName

            '出力先で「ファイル作成」ボタンをクリック後にOpenする仕様に変更
            '２つファイル同時Openはエラー発生するため

            'CSVファイルオープン
            intFileNo = FreeFile
            ' OpenMode.Output creates the file or overwrites an existing one. From here until
            ' FileClose, intFileNo is nonzero, which is what the Catch block checks.
            FileOpen(intFileNo, strCsvFileName, OpenMode.Output)

            '1行目「ヘッダー部」 固定
            strCsvLine = "1,"

            'データ種別
            strCsvLine = strCsvLine & "1,"

            '項番
            strCsvLine = strCsvLine & "0,"

            '件数
            strCsvLine = strCsvLine & rsTmp2.RecordCount & ","

            '事業者名称
            strCsvLine = strCsvLine & Chr(34) & "532" & Chr(34) & ","

            '事業者種別
            strCsvLine = strCsvLine & "12,"

            '証番号（事業者番号）
            strCsvLine = strCsvLine & Chr(34) & VB.Right(g_strOwnNo, 6) & Chr(34) & ","

            '相手先証番号 ※ブランク
            strCsvLine = strCsvLine & Chr(34) & "0000000000" & Chr(34) & ","

            '業務種別
            strCsvLine = strCsvLine & "00,"

            '区分 ※改定データ出力で1
            strCsvLine = strCsvLine & Chr(34) & "1" & Chr(34) & ","

            '取込年月
            strCsvLine = strCsvLine & g_strSinsaYm & ","

            'ヘッダー数 
            strCsvLine = strCsvLine & "0"

            '１行目書込み
            PrintLine(intFileNo, strCsvLine)

            ' The header has just been written, so the running line number starts at 1.
            lngGyoCount = 1

            '2行目以降のデータ部（明細部）
            For lngLoopCount = 1 To rsTmp2.RecordCount

                strCsvKLine = ""

                ' For three records the detail lines get item numbers 2, 3 and 4.
                lngGyoCount = lngGyoCount + 1
                '単一市町村用（国保）　後でCODE設定　仮で5321
                strHihknnum = "5321"

                ' Every field is wrapped in double quotes. A NULL column value becomes an empty
                ' quoted field, so each detail line always has the same number of columns whatever
                ' the data.
                strCsvKLine = ""
                '識別
                strCsvKLine = "2,"

                '項番
                strCsvKLine = strCsvKLine & lngGyoCount & ","

                '証番号 '単一市町村用（国保）　後でCODE設定　仮で5321
                strCsvKLine = strCsvKLine & Chr(34) & strHihknnum & Chr(34) & ","

                '対象者等の種類
                strCsvKLine = strCsvKLine & Chr(34) & "H1" & Chr(34) & ","

                '異動年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_IDOYMD").Value), "", rsTmp2.Fields("N9012_IDOYMD").Value) & Chr(34) & ","

                '異動事由
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_IDOJIYU").Value), "", rsTmp2.Fields("N9012_IDOJIYU").Value) & Chr(34) & ","

                '訂正年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_TEISEIYMD").Value), "", rsTmp2.Fields("N9012_TEISEIYMD").Value) & Chr(34) & ","


                '訂正区分
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_TEISEIKBN").Value), "", rsTmp2.Fields("N9012_TEISEIKBN").Value) & Chr(34) & ","

                '前の被保険者番号
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_KISAIHKNNO").Value), "", rsTmp2.Fields("N9012_KISAIHKNNO").Value) & Chr(34) & ","

                '被保険者番号
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HIHKNNO").Value), "", rsTmp2.Fields("N9012_HIHKNNO").Value) & Chr(34) & ","

                '氏名(カナ)
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HIHKNKANA").Value), "", rsTmp2.Fields("N9012_HIHKNKANA").Value) & Chr(34) & ","

                '生年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_BIRTHDAY").Value), "", rsTmp2.Fields("N9012_BIRTHDAY").Value) & Chr(34) & ","

                '性別
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SEX").Value), "", rsTmp2.Fields("N9012_SEX").Value) & Chr(34) & ","

                '資格取得年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SKAKGETYMD").Value), "", rsTmp2.Fields("N9012_SKAKGETYMD").Value) & Chr(34) & ","

                '資格喪失年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SKAKLOSYMD").Value), "", rsTmp2.Fields("N9012_SKAKLOSYMD").Value) & Chr(34) & ","

                'さかのぼり取得年月日 ※ブランク
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                'さかのぼり理由 ※ブランク
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '審査請求の種別
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SNSEISBT").Value), "", rsTmp2.Fields("N9012_SNSEISBT").Value) & Chr(34) & ","

                '被保険者審査請求区分
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HNSNSEIKBN").Value), "", rsTmp2.Fields("N9012_HNSNSEIKBN").Value) & Chr(34) & ","

                '審査請求年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SNSEIYMD").Value), "", rsTmp2.Fields("N9012_SNSEIYMD").Value) & Chr(34) & ","

                '任意継続の被保険者区分
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_MYOKAIGKBN").Value), "", rsTmp2.Fields("N9012_MYOKAIGKBN").Value) & Chr(34) & ","

                '家族・その他の被保険者区分
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_YOKAIGKBN").Value), "", rsTmp2.Fields("N9012_YOKAIGKBN").Value) & Chr(34) & ","

                '入院予定期間開始
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_NYUKOSTRYMD").Value), "", rsTmp2.Fields("N9012_NYUKOSTRYMD").Value) & Chr(34) & ","

                '入院予定期間終了
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_NYUKOENDYMD").Value), "", rsTmp2.Fields("N9012_NYUKOENDYMD").Value) & Chr(34) & ","

                '作成区分
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SAKUSEIKBN").Value), "", rsTmp2.Fields("N9012_SAKUSEIKBN").Value) & Chr(34) & ","

                '支援事業所番号
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SIENJGYSYONO").Value), "", rsTmp2.Fields("N9012_SIENJGYSYONO").Value) & Chr(34) & ","

                '計画開始年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_KTKPLNSTRYMD").Value), "", rsTmp2.Fields("N9012_KTKPLNSTRYMD").Value) & Chr(34) & ","

                '計画終了年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_KTKPLNENDYMD").Value), "", rsTmp2.Fields("N9012_KTKPLNENDYMD").Value) & Chr(34) & ","

                'マル超限度額
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HMNGNDGK").Value), "", rsTmp2.Fields("N9012_HMNGNDGK").Value) & Chr(34) & ","

                'マル超限度額開始年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HMNGNDSTRYMD").Value), "", rsTmp2.Fields("N9012_HMNGNDSTRYMD").Value) & Chr(34) & ","

                'マル超限度額終了年月日
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_HMNGNDENDYMD").Value), "", rsTmp2.Fields("N9012_HMNGNDENDYMD").Value) & Chr(34) & ","

                'マル公限度額
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                'マル公限度額開始年月日
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                'マル公限度額終了年月日
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '高額介護合算療養費対象
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_KOHIFTJGNUM").Value), "", rsTmp2.Fields("N9012_KOHIFTJGNUM").Value) & Chr(34) & ","

                '介護対象合算療養費（限度適用）
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '介護高額合算療養費該当
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '差額給付
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分001
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分002
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分003
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分004
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分005
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分006
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分007
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分008
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分009
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分010
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分011
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分012
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分013
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分014
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分015
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分016
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分017
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分018
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分019
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分020
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分021
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分022
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分023
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '算定区分024
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '高額介護合算対象介護保険サービス費等の額（介護保険）
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_SKBFKIGSVCUSE").Value), "", rsTmp2.Fields("N9012_SKBFKIGSVCUSE").Value) & Chr(34) & ","

                ' This run of 19 empty quoted fields keeps the column positions between the
                ' service amount and the postal code. Adding or removing one would shift every
                ' column after it.
                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                strCsvKLine = strCsvKLine & Chr(34) & "" & Chr(34) & ","

                '住所
                strCsvKLine = strCsvKLine & Chr(34) & IIf(IsDBNull(rsTmp2.Fields("N9012_POSTCODE").Value), "", rsTmp2.Fields("N9012_POSTCODE").Value) & Chr(34)

                ' The postal code is the last field and has no trailing comma. PrintLine adds the
                ' line ending.
                PrintLine(intFileNo, strCsvKLine)

                'レコードポインタ移動
                rsTmp2.MoveNext()
            Next lngLoopCount
            '------------------------------------------------------------
            'データ部（３行目）
            strCsvMLine = "3,"
            ' The trailer number is one past the last detail item. For three records the details
            ' are numbered 2 to 4 and the trailer line is "3,5".
            strCsvMLine = strCsvMLine & CStr(lngGyoCount + 1)

            ' The trailer is written only after the loop ends, so a failure part way through
            ' leaves a file with no trailer and the function returns False.
            PrintLine(intFileNo, strCsvMLine)

            ' On this path the file is closed before the recordset; True is set only after both
            ' closes have run.
            FileClose(intFileNo)

            rsTmp2.Close()

			' This assignment is skipped on the empty-result path, which is what makes that path
			' return False.
			NEAG05_TEISEICsvFile_Create = True
			
' Target of the GoTo used for the empty-result exit. Both the normal path and the empty path leave
' through here.
NEAG05_TEISEICsvFile_Create_EXIT: 
			
			Exit Function
			
		Catch ex As Exception
            ' Inside a Catch block the VB Err object reflects the caught exception, so its number
            ' and description are passed back to the caller.
            lngErrCode = Err.Number
            strErrMsg = Err.Description
            ' FreeFile never returns 0, so a nonzero value means a file number was allocated,
            ' although FileOpen may have failed.
            If intFileNo <> 0 Then
                ' Any error while closing is swallowed so that the original error details already
                ' captured are not replaced.
                Try
                    FileClose(intFileNo)
                Catch
                End Try
            End If
            ' The recordset may be closed already, either on the early exit or after the normal
            ' close, so its state is checked before calling Close.
            If rsTmp2 IsNot Nothing Then
                Try
                    If (rsTmp2.State And ObjectStateEnum.adStateOpen) <> 0 Then rsTmp2.Close()
                Catch
                End Try
            End If
            ' The return value is set last, after cleanup, so the function reports failure even if
            ' cleanup itself threw an error and that error was swallowed.
            NEAG05_TEISEICsvFile_Create = False
        End Try
	End Function
#End Region
End Class
