' Reads the rows of N9009_CMFUTANTBL that match an insurer number, a creation date and a transfer
' class, and writes them to the CSV path in strCSV_54 in pages of 50 detail lines. Each page opens
' with an H1 header line and closes with a T1 line. Blank detail lines pad the last page to a full
' 50. Failures come back through the ByRef code and message, with a False result.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports System.Data.SqlClient

Partial Friend Class NEAG00
        Inherits System.Windows.Forms.Form

    '共通構造体定義

    Public Function NEAG00_SSPrintCsvFile54_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String,
                                        ByRef strClass As String, ByVal strCreatDate As String) As Boolean
        '========================================================================================
        '   機能        :CSVファイル出力処理(５−４)
        '   返り値      :True=正常終了、False=異常終了
        '   機能説明    :
        '   備考        :
        '========================================================================================
        Dim strWkString As String = String.Empty        '編集文字列
        Dim strWkString2 As String = String.Empty       '編集文字列
        Dim strWkCsvPath As String = String.Empty       'CSV出力パス

        Dim lngFp As Integer = 0            'ＦＰ

        Dim i As Integer = 0
        Dim lngGoukei As Long = 0

        ' Any runtime error jumps to the handler at the end, which records the error and closes
        ' whatever is still open.
        On Error GoTo NEAG00_SSPrintCsvFile54_Create_Err

        ' The result starts as True, so the early exit for an empty selection also counts as
        ' success.
        NEAG00_SSPrintCsvFile54_Create = True

        Dim adoRs As New ADODB.Recordset
        Dim adoSql As String = String.Empty

        adoRs = CreateObject("ADODB.Recordset")

        ' Single quotes are doubled inside the string literals, and # is stripped so the date
        ' stays inside its #...# literal.
        adoSql = "SELECT * FROM N9009_CMFUTANTBL" _
               & " WHERE N9009_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" _
               & " AND N9009_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and N9009_TRANSKBN='" & Replace(strClass, "'", "''") & "'" _
               & " ORDER BY N9009_RECSEQ"

        adoRs.Open(adoSql, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' When no rows match, no CSV file is opened or written.
        If adoRs.EOF Then
            adoRs.Close()

            Exit Function
        End If

        strWkCsvPath = strCSV_54

        '５−４処理（CSV作成処理）
        '------------------------------------------------------------------------------------------------------------
        'ＣＳＶファイルオープン
        lngFp = FreeFile()
        FileOpen(lngFp, strWkCsvPath, OpenMode.Output)

        '締め行は必ず作ること
        Dim CntMax As Integer = 0
        ' The loop bound is rounded up to the next multiple of 50 so that every page ends with a
        ' T1 line. For example, 73 records give 73 + (50 - 23) = 100, which is two pages. Exactly
        ' 50 records give 50.
        If adoRs.RecordCount Mod 50 = 0 Then
            CntMax = adoRs.RecordCount
        Else
            CntMax = adoRs.RecordCount + (50 - adoRs.RecordCount Mod 50)
        End If

        lngGoukei = 0
        ' The grand total is read once, from the first record only, before the cursor moves.
        lngGoukei = IIf(IsDBNull(adoRs.Fields("N9009_T1_GOUKEIKINGAKU").Value), 0, adoRs.Fields("N9009_T1_GOUKEIKINGAKU").Value)

        For i = 1 To CntMax
            strWkString2 = ""
            ' This is the first line of each page (1, 51, 101...). The header fields come from the
            ' record under the cursor at that point, which is row i.
            If i Mod 50 = 1 Then
                strWkString = ",""H1"","
                strWkString = strWkString & IIf(IsDBNull(adoRs.Fields("N9009_H1_SISETUHKNNO").Value), "", adoRs.Fields("N9009_H1_SISETUHKNNO").Value) & ","

                strWkString = strWkString & IIf(IsDBNull(adoRs.Fields("N9009_H1_STRYM").Value), "", FormatDate(adoRs.Fields("N9009_H1_STRYM").Value, "0000/00") & "/01") & ","

                strWkString = strWkString & IIf(IsDBNull(adoRs.Fields("N9009_H1_ENDYM").Value), "", FormatDate(adoRs.Fields("N9009_H1_ENDYM").Value, "0000/00") & "/31") & ","

                strWkString = strWkString & IIf(IsDBNull(adoRs.Fields("N9009_H1_SAKUSEIYMD").Value), "", FormatDate(adoRs.Fields("N9009_H1_SAKUSEIYMD").Value.ToString, "0000/00/00"))
                PrintLine(lngFp, strWkString)
            End If

            Select Case CType((i - 1) \ 25, Integer) Mod 2
                Case 0
                    strWkString2 = ",""D1"","
                Case 1
                    strWkString2 = ",""D2"","
            End Select

            strWkString2 = strWkString2 & i & ","

            ' While records remain, their fields are written and the cursor advances. Past the
            ' last record, the line holds only the tag, the sequence number and empty fields.
            If Not i > adoRs.RecordCount Then

                strWkString2 = strWkString2 & IIf(IsDBNull(adoRs.Fields("N9009_D1_KISAIHKNNO").Value), "", adoRs.Fields("N9009_D1_KISAIHKNNO").Value) & ","

                strWkString2 = strWkString2 & """" & IIf(IsDBNull(adoRs.Fields("N9009_D1_HIHKNNO").Value), "", adoRs.Fields("N9009_D1_HIHKNNO").Value) & """" & ","

                strWkString2 = strWkString2 & """" & IIf(IsDBNull(adoRs.Fields("N9009_D1_HIHKNNAME").Value), "", adoRs.Fields("N9009_D1_HIHKNNAME").Value) & """" & ","

                strWkString2 = strWkString2 & IIf(IsDBNull(adoRs.Fields("N9009_D1_KINGAKU").Value), 0, adoRs.Fields("N9009_D1_KINGAKU").Value)
                PrintLine(lngFp, strWkString2)
                adoRs.MoveNext()
            Else
                strWkString2 = strWkString2 & "" & ","
                strWkString2 = strWkString2 & "" & ","
                strWkString2 = strWkString2 & "" & ","
                PrintLine(lngFp, strWkString2)
            End If

            ' A T1 line closes every page. Only the final page's T1 carries the total.
            If i Mod 50 = 0 Then
                strWkString = ",""T1"","
                If i = CntMax Then
                    strWkString = strWkString & lngGoukei
                End If
                PrintLine(lngFp, strWkString)
            End If
        Next

        'ＣＳＶファイルクローズ
        FileClose(lngFp)

        'レコードセットクローズ
        adoRs.Close()

        Exit Function

NEAG00_SSPrintCsvFile54_Create_Err:
        '   エラーの場合
        lngErrCode = ERR.Number
        strErrMsg = ERR.Description

        ' The file handle and any open recordset are released before the function reports False.
        FileClose(lngFp)

        If Not adoRs Is Nothing Then
            If adoRs.State = ADODB.ObjectStateEnum.adStateOpen Then adoRs.Close()
        End If

        NEAG00_SSPrintCsvFile54_Create = False

    End Function

End Class
