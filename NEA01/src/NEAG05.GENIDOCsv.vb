' Writes a CSV file from the rows of N9014_GENIDOTBL that match part of the insured number in
' g_strHihknNo and the date in datSystem. The file has one header line, then one data line per row
' with a layout chosen by N9014_RECKBN, then one footer line. The globals for the connection, the
' output path, g_strOwnNo and g_strSinsaYm must be set before the call. Returns True once the file
' is written. Returns False when no rows match or on any exception, and only the exception case
' fills the ByRef error outputs.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form
	
    Public Function NEAG05_GENIDOCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim fileNum As Integer
        Dim strReadHead As String
        Dim strReadEach As String
        Dim strFooter As String
        Dim intCodeKey As Short
        Dim strFullFileName As String
        Dim strSoch As String
        Dim intRecCnt As Short
        Dim strHead2 As String

        Dim readSKTable1 As ADODB.Recordset = New ADODB.Recordset()

        Try
            readSKTable1 = CreateObject("ADODB.Recordset")
            ' Takes 10 characters of g_strHihknNo starting at position 2 and doubles any single
            ' quote so it fits in the SQL literal. The date is wrapped in # delimiters. Sorting by
            ' kind, then by sequence, groups the data lines by layout. A keyset cursor gives a
            ' usable RecordCount, which the header and the loop both depend on.
            readSKTable1.Open("SELECT * FROM N9014_GENIDOTBL WHERE N9014_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "' AND N9014_TRANSDATE=#" & datSystem & "# ORDER BY N9014_RECKBN, N9014_RECSEQ", g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            'レコードセットが０件の場合
            If readSKTable1.EOF Then
                ' With no matching rows, no file is created or overwritten, and lngErrCode and
                ' strErrMsg are left as the caller passed them.
                readSKTable1.Close()
                NEAG05_GENIDOCsvFile_Create = False
                Exit Function
            End If

            'ファイルオープン
            strFullFileName = g_strDensoCsvFileName
            ' fileNum stays 0 until this point, and the Catch block relies on that to decide
            ' whether a file needs closing.
            fileNum = FreeFile()
            ' Output mode replaces any existing file at g_strDensoCsvFileName.
            FileOpen(fileNum, strFullFileName, OpenMode.Output)

            'ヘッダーレコード作成
            strReadHead = "1" & ","
            strReadHead = strReadHead & "1" & ","
            strReadHead = strReadHead & "0" & ","
            strReadHead = strReadHead & readSKTable1.RecordCount & ","
            strReadHead = strReadHead & """5K1""" & ","
            strReadHead = strReadHead & "00" & ","
            ' Keeps only the last 6 characters of g_strOwnNo. A shorter value is written whole.
            strReadHead = strReadHead & """" & Strings.Right(g_strOwnNo, 6) & """" & ","
            strReadHead = strReadHead & """0000000000""" & ","
            strReadHead = strReadHead & "00" & ","
            strReadHead = strReadHead & """1""" & ","
            strReadHead = strReadHead & g_strSinsaYm & ","
            strReadHead = strReadHead & "0"
            PrintLine(fileNum, strReadHead)

            intRecCnt = 1
            For intCodeKey = 1 To readSKTable1.RecordCount
                strSoch = ""
                'データレコード作成
                intRecCnt = intRecCnt + 1
                strSoch = "2" & ","
                strSoch = strSoch & intRecCnt & ","
                ' Kinds 1, 2 and 3 each write a fixed set of quoted columns. Any other kind value
                ' writes only the "2,<line number>," prefix for that row.
                Select Case readSKTable1.Fields("N9014_RECKBN").Value
                    Case "1"
                        strHead2 = "5K11"
                        strSoch = strSoch & """" & strHead2 & ""","
                        ' A null column is written as an empty quoted value (""), so every line of
                        ' a given kind keeps the same number of columns.
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOYMD").Value), "", readSKTable1.Fields("N9014_IDOYMD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOKBNCD").Value), "", readSKTable1.Fields("N9014_IDOKBNCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOJIYUU").Value), "", readSKTable1.Fields("N9014_IDOJIYUU").Value) & """" & ","
                        ' Kinds 1 and 3 keep the last 10 characters of N9014_NO. Kind 2 keeps only
                        ' the last 6.
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_NO").Value), "", Strings.Right(readSKTable1.Fields("N9014_NO").Value.ToString, 10)) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SVCESRCD").Value), "", readSKTable1.Fields("N9014_SVCESRCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SISETUSZHKNNO").Value), "", readSKTable1.Fields("N9014_SISETUSZHKNNO").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUTANICD").Value), "", readSKTable1.Fields("N9014_ITAKUTANICD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUSEIKYUCD").Value), "", readSKTable1.Fields("N9014_ITAKUSEIKYUCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUSYURUICD").Value), "", readSKTable1.Fields("N9014_ITAKUSYURUICD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUKEISANCD").Value), "", readSKTable1.Fields("N9014_ITAKUKEISANCD").Value) & """"
                    Case "2"
                        strHead2 = "5K12"
                        strSoch = strSoch & """" & strHead2 & ""","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOYMD").Value), "", readSKTable1.Fields("N9014_IDOYMD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOKBNCD").Value), "", readSKTable1.Fields("N9014_IDOKBNCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOJIYUU").Value), "", readSKTable1.Fields("N9014_IDOJIYUU").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_NO").Value), "", Strings.Right(readSKTable1.Fields("N9014_NO").Value.ToString, 6)) & """" & ","
                        ' Only kind 2 repeats the insurer number in its line, cut to its last 6
                        ' characters.
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_HOKENSYANO").Value), "", Strings.Right(readSKTable1.Fields("N9014_HOKENSYANO").Value, 6)) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SVCESRCD").Value), "", readSKTable1.Fields("N9014_SVCESRCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SVCEKOCD").Value), "", readSKTable1.Fields("N9014_SVCEKOCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_TEKISTRYM").Value), "", readSKTable1.Fields("N9014_TEKISTRYM").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_TEKIENDYM").Value), "", readSKTable1.Fields("N9014_TEKIENDYM").Value) & """" & ","
                        ' The ratio is written with its decimal point removed, so 12.5 becomes
                        ' "125". The reader of the file must know the implied scale.
                        strReadEach = IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUWARIAI").Value), "", readSKTable1.Fields("N9014_ITAKUWARIAI").Value)
                        If strReadEach.IndexOf(".") <> -1 Then
                            strReadEach = strReadEach.Replace(".", "")
                        End If
                        strSoch = strSoch & """" & strReadEach & ""","
                        ' The last column of each layout has no trailing comma.
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUKINGAKU").Value), "", readSKTable1.Fields("N9014_ITAKUKINGAKU").Value) & """"
                    Case "3"
                        strHead2 = "5K13"
                        strSoch = strSoch & """" & strHead2 & ""","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOYMD").Value), "", readSKTable1.Fields("N9014_IDOYMD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOKBNCD").Value), "", readSKTable1.Fields("N9014_IDOKBNCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_IDOJIYUU").Value), "", readSKTable1.Fields("N9014_IDOJIYUU").Value) & """" & ","
                        ' Kind 3 uses the same columns as kind 2 except that it has no insurer
                        ' number and keeps 10 characters of N9014_NO.
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_NO").Value), "", Strings.Right(readSKTable1.Fields("N9014_NO").Value.ToString, 10)) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SVCESRCD").Value), "", readSKTable1.Fields("N9014_SVCESRCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_SVCEKOCD").Value), "", readSKTable1.Fields("N9014_SVCEKOCD").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_TEKISTRYM").Value), "", readSKTable1.Fields("N9014_TEKISTRYM").Value) & """" & ","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_TEKIENDYM").Value), "", readSKTable1.Fields("N9014_TEKIENDYM").Value) & """" & ","
                        strReadEach = IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUWARIAI").Value), "", readSKTable1.Fields("N9014_ITAKUWARIAI").Value)
                        If strReadEach.IndexOf(".") <> -1 Then
                            strReadEach = strReadEach.Replace(".", "")
                        End If
                        strSoch = strSoch & """" & strReadEach & ""","
                        strSoch = strSoch & """" & IIf(IsDBNull(readSKTable1.Fields("N9014_ITAKUKINGAKU").Value), "", readSKTable1.Fields("N9014_ITAKUKINGAKU").Value) & """"
                End Select
                PrintLine(fileNum, strSoch)
                ' The loop runs a fixed number of times, set by RecordCount, rather than testing
                ' EOF. This MoveNext keeps the cursor in step with the line count.
                readSKTable1.MoveNext()
            Next intCodeKey
            ' ﾌｯﾀｰﾚｺｰﾄﾞ作成
            strFooter = "3" & ","
            strFooter = strFooter & (intRecCnt + 1)
            PrintLine(fileNum, strFooter)

            'ファイルクローズ
            FileClose(fileNum)
            ' The recordset is closed only after the file, so a failure in FileClose still reaches
            ' the Catch block with the recordset open, and the Catch block then closes it.
            readSKTable1.Close()

            ' Only this path returns True, and it leaves the error outputs untouched.
            NEAG05_GENIDOCsvFile_Create = True
        Catch ex As Exception
            ' The Err object is filled from the caught exception, which is how the ByRef outputs
            ' get a number and text.
            lngErrCode = Err.Number
            strErrMsg = Err.Description
            ' Closes the file only if FreeFile has already assigned a number, so an error raised
            ' before the file step does not touch file handles.
            If fileNum <> 0 Then FileClose(fileNum)
            ' The state check avoids calling Close on a recordset that was never opened or is
            ' already closed, because that call would raise a new error inside the handler.
            If readSKTable1.State = ADODB.ObjectStateEnum.adStateOpen Then readSKTable1.Close()
            NEAG05_GENIDOCsvFile_Create = False
        End Try

    End Function
End Class
