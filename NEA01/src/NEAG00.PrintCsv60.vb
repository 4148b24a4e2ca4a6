' Writes one CSV file from the N9014_GENIDOTBL rows that match a HOKENSYANO value, a creation
' date, a record kind and a transfer kind. The record kind ("1", "2" or "3") picks the output
' file, the sort order and the column layout. Each output line starts with a comma and a quoted
' tag: "H1" carries today's date, "H2" carries the current N9014_NO group, and "D1" carries one
' row. Header lines repeat after every 16 detail lines, and kinds "2" and "3" also repeat them
' when N9014_NO changes. Any runtime error sends control to a single handler that closes the
' recordset and file, reports the error through the ByRef arguments and returns False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

#Region "５号様式（１１）２項（１００）・（１２）２項（１５１）・（１３）２項（２０２）請求内訳書情報-データ作成"
    ''' <summary>
    ''' Returns True on success and also when the query finds no rows; in that case no file is
    ''' opened, so an existing file of the same name is left untouched. Returns False only through
    ''' the error handler, with lngErrCode and strErrMsg filled from Err; on success those arguments
    ''' are left as passed in. strClass filters N9014_TRANSKBN, and strRecKbn both filters
    ''' N9014_RECKBN and selects the layout.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile60_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByVal strClass As String, ByVal strRecKbn As String, ByVal strCreatDate As String) As Boolean

        Dim strBuf As String = String.Empty
        Dim strBLine As String
        Dim strWkNendo As String
        Dim i As Integer
        Dim sglULimit As Single
        Dim WW_FileName As String
        Dim WW_FileNum As Integer
        Dim strOutput, strWork_1, strWork_2, strStrDate As String
        Dim strNo As String
        Dim datNow As String
        Dim iCnt_1 As Integer = 0
        Dim strSvcesrCd As String
        Dim strSvcesrCdOld As String
        Dim strHknjaNo As String
        Dim iNo As Integer

        ' Everything after this point, including CDate on a non-date strCreatDate and every field
        ' read, jumps to the handler at the end instead of throwing to the caller.
        On Error GoTo NEAG00_SSPrintCsvFile60_Create_Err

        ' The result is set to True up front, so the early exit on an empty result and the normal
        ' end both report success without assigning it again.
        NEAG00_SSPrintCsvFile60_Create = True

        ' This recordset is shared by every branch; both the normal path and the error handler
        ' close it.
        Dim Ｗレコードセット As New ADODB.Recordset
        Ｗレコードセット = CreateObject("ADODB.Recordset")

        Dim strSQLWk As String
        ' The "?" placeholders are bound by position, so the four Parameters.Append calls below
        ' must keep this same order: HOKENSYANO, CREDATE, RECKBN, TRANSKBN.
        strSQLWk = "SELECT * FROM " & "N9014_GENIDOTBL WHERE N9014_HOKENSYANO=?" & " AND N9014_CREDATE=?"
        strSQLWk = strSQLWk & " AND N9014_RECKBN=?"
        strSQLWk = strSQLWk & " AND N9014_TRANSKBN=?"
        ' N9014_NO is always the leading sort key, so rows of the same N9014_NO arrive next to
        ' each other; the group-break test in kinds "2" and "3" depends on that. Kind "1" does not
        ' sort on N9014_SVCEKOCD, because its detail lines do not print that column.
        If "1".Equals(strRecKbn) Then
            strSQLWk = strSQLWk & " ORDER BY N9014_NO, N9014_SVCESRCD, N9014_IDOYMD"
        Else
            strSQLWk = strSQLWk & " ORDER BY N9014_NO, N9014_SVCESRCD, N9014_SVCEKOCD, N9014_IDOYMD"
        End If
        Dim cmdWk As New ADODB.Command
        cmdWk.ActiveConnection = g_objADOCn
        cmdWk.CommandText = strSQLWk
        ' The HOKENSYANO filter takes its value from strHihknNo, not from any of this method's
        ' parameters; the "" & prefix turns a Nothing value into an empty string.
        cmdWk.Parameters.Append(cmdWk.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & strHihknNo))
        cmdWk.Parameters.Append(cmdWk.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, , CDate(strCreatDate)))
        cmdWk.Parameters.Append(cmdWk.CreateParameter("RECKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & strRecKbn))
        cmdWk.Parameters.Append(cmdWk.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & strClass))
        Ｗレコードセット.Open(cmdWk, , 3, 3)

        ' With no matching rows, the method leaves before FreeFile and FileOpen, so no empty file
        ' is created.
        If Ｗレコードセット.EOF Then
            Ｗレコードセット.Close()

            Exit Function
        End If

        Select Case strRecKbn
            Case "1"
                WW_FileName = strCSV_5K11
            Case "2"
                WW_FileName = strCSV_5K12
            Case "3"
                WW_FileName = strCSV_5K13
            Case Else
        End Select
        WW_FileNum = FreeFile()

        ' OpenMode.Output creates the file, or truncates it if it exists, so each call rewrites
        ' the whole file for this record kind.
        FileOpen(WW_FileNum, WW_FileName, OpenMode.Output)
        datNow = FormatDate(Today, "yyyy/MM/dd")

        ' iNo counts detail lines within the current N9014_NO group, and strWork_2 holds the
        ' previous row's N9014_NO. Both drive the header repeats in kinds "2" and "3".
        iNo = 1
        strWork_2 = ""

        Select Case strRecKbn
            Case "1"
                For iCnt_1 = 1 To Ｗレコードセット.RecordCount
                    strOutput = ""

                    ' A header is written before rows 1, 17, 33 and so on, which gives 16 detail
                    ' lines per header. For example, 40 rows produce three H1 lines, placed before
                    ' rows 1, 17 and 33. Kind "1" writes no H2 line.
                    If iCnt_1 Mod 16 = 1 Then
                        'ヘッダの印刷
                        strBuf = "," & """" & "H1" & """," & datNow & "" & ""
                        PrintLine(WW_FileNum, strBuf)
                    End If

                    ' The leading comma leaves the first CSV column empty on every line. Every
                    ' detail value is quoted, and a DBNull becomes an empty quoted field.
                    strOutput = "," & """" & "D1" & """" & ","

                    ' N9014_IDOYMD goes through FormatDate with the mask "0000/00/00". The other
                    ' columns on this line are only trimmed.
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOYMD").Value) = True, "", FormatDate(Ｗレコードセット.Fields("N9014_IDOYMD").Value.ToString(), "0000/00/00")) & """" & ","

                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_NO").Value), "", Trim(Ｗレコードセット.Fields("N9014_NO").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SVCESRCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_SVCESRCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SISETUSZHKNNO").Value), "", Trim(Ｗレコードセット.Fields("N9014_SISETUSZHKNNO").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUTANICD").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUTANICD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUSEIKYUCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUSEIKYUCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUSYURUICD").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUSYURUICD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUKEISANCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUKEISANCD").Value.ToString())) & """"

                    PrintLine(WW_FileNum, strOutput)

                    Ｗレコードセット.MoveNext()
                Next iCnt_1

            Case "2"
                For iCnt_1 = 1 To Ｗレコードセット.RecordCount
                    ' Kind "2" reads N9014_NO and the rightmost six characters of N9014_HOKENSYANO
                    ' for the H2 line. For example, a value of 8 characters "AB123456" gives
                    ' "123456".
                    strNo = IIf(IsDBNull(Ｗレコードセット.Fields("N9014_NO").Value) = True, "", Ｗレコードセット.Fields("N9014_NO").Value)
                    strHknjaNo = IIf(IsDBNull(Ｗレコードセット.Fields("N9014_HOKENSYANO").Value) = True, "", VB.Right(Ｗレコードセット.Fields("N9014_HOKENSYANO").Value, 6))
                    ' Headers (H1 and then H2) are written in three cases: on the first row, when
                    ' N9014_NO differs from the previous row, or when iNo reaches 17, 33 and so on
                    ' within the same group. Trace: a group's first row writes headers and leaves
                    ' iNo at 2, its 16th row leaves iNo at 17, and the 17th row writes headers
                    ' again. So each page holds at most 16 rows of one group.
                    If iCnt_1 = 1 Then
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """" & "," & """" & strHknjaNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    ElseIf Not (strNo = strWork_2) Then
                        ' Resetting iNo when N9014_NO changes restarts the 16-line page count for
                        ' the new group.
                        iNo = 1
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """" & "," & """" & strHknjaNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    ElseIf iNo Mod 16 = 1 Then
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """" & "," & """" & strHknjaNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    End If

                    ' These updates happen after the header test, so the next row compares itself
                    ' against this row's group and count.
                    iNo = iNo + 1
                    strWork_2 = strNo

                    strOutput = "," & """" & "D1" & """" & ","

                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOYMD").Value) = True, "", FormatDate(Ｗレコードセット.Fields("N9014_IDOYMD").Value.ToString(), "0000/00/00")) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SVCESRCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_SVCESRCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SVCEKOCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_SVCEKOCD").Value.ToString())) & """" & ","

                    ' The start year-month is formatted with the mask "0000/00", and the literal
                    ' "/01" is then appended as the day. A DBNull gives an empty quoted field,
                    ' without "/01".
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_TEKISTRYM").Value), "", FormatDate(Ｗレコードセット.Fields("N9014_TEKISTRYM").Value.ToString(), "0000/00") & "/01") & """" & ","

                    ' N9014_TEKIENDYM has three outcomes: DBNull gives an empty quoted field, a
                    ' value equal to g_strInit is written as is with no formatting, and any other
                    ' value gets the same "0000/00" + "/01" treatment as the start month.
                    If Not IsDBNull(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value) Then
                        If String.Equals(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value.ToString(), g_strInit) Then
                            strOutput = strOutput & """" & g_strInit & """" & ","
                        Else
                            strOutput = strOutput & """" & FormatDate(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value.ToString(), "0000/00") & "/01" & """" & ","
                        End If
                    Else
                        strOutput = strOutput & """" & """" & ","
                    End If

                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUWARIAI").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUWARIAI").Value.ToString())) & """" & ","
                    ' The last column has no trailing comma, so every D1 line of this kind has the
                    ' same number of fields.
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUKINGAKU").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUKINGAKU").Value.ToString())) & """"

                    PrintLine(WW_FileNum, strOutput)

                    Ｗレコードセット.MoveNext()
                Next iCnt_1

            Case "3"
                For iCnt_1 = 1 To Ｗレコードセット.RecordCount
                    ' Kind "3" follows the same grouping and 16-line paging as kind "2", but its
                    ' H2 line carries only N9014_NO, with no HOKENSYANO column.
                    strNo = IIf(IsDBNull(Ｗレコードセット.Fields("N9014_NO").Value) = True, "", Ｗレコードセット.Fields("N9014_NO").Value)
                    If iCnt_1 = 1 Then
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    ElseIf Not (strNo = strWork_2) Then
                        iNo = 1
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    ElseIf iNo Mod 16 = 1 Then
                        'ヘッダの印刷
                        strOutput = "," & """" & "H1" & """" & "," & datNow & "" & ""
                        PrintLine(WW_FileNum, strOutput)

                        strStrDate = ",""" & "H2" & """"
                        strStrDate = strStrDate & ",""" & strNo & """"
                        PrintLine(WW_FileNum, strStrDate)
                    End If

                    iNo = iNo + 1
                    strWork_2 = strNo

                    strOutput = "," & """" & "D1" & """" & ","

                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOYMD").Value) = True, "", FormatDate(Ｗレコードセット.Fields("N9014_IDOYMD").Value.ToString(), "0000/00/00")) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOKBNCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value), "", Trim(Ｗレコードセット.Fields("N9014_IDOJIYUU").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SVCESRCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_SVCESRCD").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_SVCEKOCD").Value), "", Trim(Ｗレコードセット.Fields("N9014_SVCEKOCD").Value.ToString())) & """" & ","
                    ' The detail columns and the end-month handling below are the same as kind
                    ' "2", including the g_strInit pass-through.
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_TEKISTRYM").Value), "", FormatDate(Ｗレコードセット.Fields("N9014_TEKISTRYM").Value.ToString(), "0000/00") & "/01") & """" & ","

                    If Not IsDBNull(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value) Then
                        If String.Equals(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value.ToString(), g_strInit) Then
                            strOutput = strOutput & """" & g_strInit & """" & ","
                        Else
                            strOutput = strOutput & """" & FormatDate(Ｗレコードセット.Fields("N9014_TEKIENDYM").Value.ToString(), "0000/00") & "/01" & """" & ","
                        End If
                    Else
                        strOutput = strOutput & """" & """" & ","
                    End If

                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUWARIAI").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUWARIAI").Value.ToString())) & """" & ","
                    strOutput = strOutput & """" & IIf(IsDBNull(Ｗレコードセット.Fields("N9014_ITAKUKINGAKU").Value), "", Trim(Ｗレコードセット.Fields("N9014_ITAKUKINGAKU").Value.ToString())) & """"

                    PrintLine(WW_FileNum, strOutput)

                    Ｗレコードセット.MoveNext()
                Next iCnt_1

            Case Else
        End Select

        'ファイルのクローズ
        FileClose(WW_FileNum)
        Ｗレコードセット.Close()

        ' This exit keeps the normal path from falling into the error handler below.
        Exit Function

NEAG00_SSPrintCsvFile60_Create_Err:
        ' The State bit test closes the recordset only if it is open, because the error may occur
        ' before Open or after Close.
        If (Ｗレコードセット.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Ｗレコードセット.Close()
        ' The error is copied into the ByRef outputs before the handler runs any more code, so the
        ' caller sees the error that caused the jump.
        lngErrCode = VB.Err.Number
        strErrMsg = VB.Err.Description

        'ファイルのクローズ
        FileClose(WW_FileNum)

        ' After any runtime error the caller gets False. Part of the file may already have been
        ' written.
        NEAG00_SSPrintCsvFile60_Create = False
    End Function
#End Region

End Class
