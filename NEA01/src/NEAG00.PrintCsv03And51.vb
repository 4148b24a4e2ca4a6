' Each of the three functions reads rows from one table for the current insurer number
' (strHihknNo), a creation date and a transfer class, and writes them as a CSV text file to a path
' held in a class-level field. The rows are written in record-sequence order. Before every block
' of ten detail lines, the functions write a pair of H1/H2 header lines. All three rely on the
' shared connection g_objADOCn being open before the call. Each returns True on success or when no
' rows match, and on a runtime error returns False with the error number and text in the ByRef
' parameters.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

	''
	''==========================================================
	'' <メソッド名>   NEAG00_SSPrintCsvFile_Create
	'' <機能>       療養費テーブルデータのファイル作成
	'' <備考>
	''
	''==========================================================


    Public Function NEAG00_SSPrintCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean

        ' Any runtime error jumps to the _err label, which reports the error through lngErrCode
        ' and strErrMsg and releases the file and the recordset.
        On Error GoTo NEAG00_SSPrintCsvFile_Create_err

        Dim sSql As String

        Dim strDate As String
        Dim strHead2 As String
        Dim strValue As String
        Dim 行数 As Integer
        Dim strDate2 As String
        Dim intMETHOD As Short
        Dim strfile As String
        Dim intFileNO As Integer
        Dim strTMP As String

        Dim rsSAISIN As New ADODB.Recordset

        Dim i As Integer = 0


        ' The result is set to True first, so the normal end and the empty-result exit both report
        ' success; only the error handler sets False.
        NEAG00_SSPrintCsvFile_Create = True

        rsSAISIN = CreateObject("ADODB.Recordset")

        ' Single quotes in the insurer number and the class are doubled, and # is removed from the
        ' date so the value stays inside the #...# date literal.
        sSql = "SELECT * FROM N9002_SAISINTBL WHERE N9002_HOKENSYANO='" & Replace(strHihknNo, "'", "''") _
        & "' AND N9002_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and N9002_TRANSKBN='" & Replace(strClass, "'", "''") & "' ORDER BY N9002_RECSEQ"
        ' A keyset cursor is used so that RecordCount gives the real row count, which the loop
        ' below uses as its bound.
        rsSAISIN.Open(sSql, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' When no rows match, control goes to the exit label before the file is opened, so no CSV
        ' is written or truncated and the function still returns True.
        If rsSAISIN.EOF Then GoTo NEAG00_SSPrintCsvFile_Create_exit


        '### ヘッダー部 ###
        strfile = strCSV_03
        ' FreeFile gives an unused file number, and Output mode creates the file or overwrites it.
        intFileNO = FreeFile()

        FileOpen(intFileNO, strfile, OpenMode.Output)

        strDate = CStr(Today)

        ' Today's date in yyyy/MM/dd form is computed once and repeated in every H1 header line.
        strDate2 = FormatDate(strDate, "yyyy/MM/dd")

        行数 = rsSAISIN.RecordCount()

        ' The loop runs RecordCount times and calls MoveNext once per pass, instead of testing
        ' EOF.
        For i = 1 To 行数
            strValue = ""
            intMETHOD = intMETHOD + 1

            ' i Mod 10 = 1 is true for i = 1, 11, 21 and so on, so 23 records produce three header
            ' pairs, placed before records 1, 11 and 21.
            If (i Mod 10) = 1 Then
                strHead2 = ",""H1"","
                strTMP = strHead2 & strDate2 & "" '最後に””を入れないとコンパイルエラーが発生する
                PrintLine(intFileNO, strTMP)

                strHead2 = ",""H2"""
                ' H2 carries the six characters of strHihknNo starting at position 5, quoted and
                ' followed by a comma.
                strHead2 = strHead2 & ",""" & Mid(strHihknNo, 5, 6) & ""","
                PrintLine(intFileNO, strHead2)
            End If

            ' VB names are case-insensitive, so strFile is the same variable as strfile. Reusing
            ' it for the row text loses the path, but the file is already open.
            strFile = ",""D1"","
            ' A null column becomes an empty field, and a non-null date is reformatted with the
            ' pattern 0000/00/00.
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_MOUSITATEYMD").Value), "", FormatDate(rsSAISIN("N9002_MOUSITATEYMD").Value, "0000/00/00")) & ","
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_JIGYOSYONO").Value), "", rsSAISIN("N9002_JIGYOSYONO").Value) & ","
            ' The three middle fields are wrapped in double quotes, and the insured number and
            ' name are trimmed.
            strFile = strFile & """" & IIf(IsDBNull(rsSAISIN("N9002_KISAIHKNNO").Value), "", rsSAISIN("N9002_KISAIHKNNO").Value) & """,""" & IIf(IsDBNull(rsSAISIN("N9002_HIHKNNO").Value), "", Trim(rsSAISIN("N9002_HIHKNNO").Value)) & """,""" & IIf(IsDBNull(rsSAISIN("N9002_HIHKNNAME").Value), "", Trim(rsSAISIN("N9002_HIHKNNAME").Value)) & ""","
            ' The service year-month is formatted as 0000/00 and /01 is appended, so the field
            ' reads as the first day of that month.
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_SVCETEIKYOYM").Value), "", FormatDate(rsSAISIN("N9002_SVCETEIKYOYM").Value, "0000/00") & "/01") & ","
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_SVCESRCD").Value), "", rsSAISIN("N9002_SVCESRCD").Value) & ","
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_SVCEKOCD").Value), "", rsSAISIN("N9002_SVCEKOCD").Value) & ","
            strFile = strFile & IIf(IsDBNull(rsSAISIN("N9002_TANNISU").Value), "", rsSAISIN("N9002_TANNISU").Value) & ","

            ' The final field joins two code columns with no null check and wraps the result in
            ' quotes.
            strValue = rsSAISIN("N9002_SAISINTAISYOU").Value & rsSAISIN("N9002_SAISINRIYUCD").Value
            strFile = strFile & """" & strValue & """"


            PrintLine(intFileNO, strFile)

            rsSAISIN.MoveNext()

        Next

        ' On the normal path the file is closed before the recordset.
        FileClose(intFileNO)

        rsSAISIN.Close()
        Exit Function

' This label is reached only when the query returned no rows, so only the recordset needs closing.
NEAG00_SSPrintCsvFile_Create_exit:
        rsSAISIN.Close()

        Exit Function

NEAG00_SSPrintCsvFile_Create_err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' intFileNO stays 0 until FreeFile runs, so the file is closed only if a number was
        ' obtained.
        If intFileNO <> 0 Then FileClose(intFileNO)
        ' The recordset is closed only if it is still open, since the error may have come before
        ' or after Open.
        If rsSAISIN.State <> ObjectStateEnum.adStateClosed Then rsSAISIN.Close()
        NEAG00_SSPrintCsvFile_Create = False
    End Function

    ''' <summary>
    ''' This function follows the same flow as the first one but reads N9003_KAGOTBL and writes to
    ''' strCSV_02. Its detail lines leave out the service code, item code and unit count columns.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile03_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean

        ' Labels are local to each procedure, so reusing the first function's label names does not
        ' clash.
        On Error GoTo NEAG00_SSPrintCsvFile_Create_err

        Dim sSql As String
        Dim strDate As String
        Dim strHead2 As String
        Dim strValue As String
        Dim 行数 As Integer
        Dim strDate2 As String
        Dim intMETHOD As Short
        Dim strfile As String
        Dim intFileNO As Integer
        Dim strTMP As String

        Dim rsKAGO As New ADODB.Recordset

        Dim i As Integer = 0

        NEAG00_SSPrintCsvFile03_Create = True

        rsKAGO = CreateObject("ADODB.Recordset")

        sSql = "SELECT * FROM N9003_KAGOTBL WHERE N9003_HOKENSYANO='" & Replace(strHihknNo, "'", "''") _
        & "' AND N9003_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and N9003_TRANSKBN='" & Replace(strClass, "'", "''") & "' order by N9003_RECSEQ"
        rsKAGO.Open(sSql, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rsKAGO.EOF Then GoTo NEAG00_SSPrintCsvFile_Create_exit


        '### ヘッダー部 ###
        strfile = strCSV_02
        intFileNO = FreeFile()

        FileOpen(intFileNO, strfile, OpenMode.Output)

        strDate = CStr(Today)

        strDate2 = FormatDate(strDate, "yyyy/MM/dd")

        行数 = rsKAGO.RecordCount()

        For i = 1 To 行数
            strValue = ""
            intMETHOD = intMETHOD + 1

            If (i Mod 10) = 1 Then
                strHead2 = ",""H1"","
                strTMP = strHead2 & strDate2 & "" '最後に””を入れないとコンパイルエラーが発生する
                PrintLine(intFileNO, strTMP)

                strHead2 = ",""H2"""
                strHead2 = strHead2 & ",""" & Mid(strHihknNo, 5, 6) & ""","
                PrintLine(intFileNO, strHead2)
            End If

            strFile = ",""D1"","
            strFile = strFile & IIf(IsDBNull(rsKAGO("N9003_MOUSITATEYMD").Value), "", FormatDate(rsKAGO("N9003_MOUSITATEYMD").Value, "0000/00/00")) & ","
            strFile = strFile & IIf(IsDBNull(rsKAGO("N9003_JIGYOSYONO").Value), "", rsKAGO("N9003_JIGYOSYONO").Value) & ","
            ' The name value is converted with ToString before Trim is applied.
            strFile = strFile & """" & IIf(IsDBNull(rsKAGO("N9003_KISAIHKNNO").Value), "", rsKAGO("N9003_KISAIHKNNO").Value) & """,""" & IIf(IsDBNull(rsKAGO("N9003_HIHKNNO").Value), "", Trim(rsKAGO("N9003_HIHKNNO").Value)) & """,""" & IIf(IsDBNull(rsKAGO("N9003_HIHKNNAME").Value), "", Trim(rsKAGO("N9003_HIHKNNAME").Value.ToString())) & ""","
            strFile = strFile & IIf(IsDBNull(rsKAGO("N9003_SVCETEIKYOYM").Value), "", FormatDate(rsKAGO("N9003_SVCETEIKYOYM").Value, "0000/00") & "/01") & ","
            ' The last field joins the two KAGO code columns with no null check and is quoted like
            ' the other functions' final field.
            strValue = rsKAGO("N9003_KAGOYOSIKINO").Value & rsKAGO("N9003_KAGORIYUCD").Value
            strFile = strFile & """" & strValue & """"

            PrintLine(intFileNO, strFile)

            rsKAGO.MoveNext()

        Next

        FileClose(intFileNO)

        rsKAGO.Close()
        Exit Function

NEAG00_SSPrintCsvFile_Create_exit:
        rsKAGO.Close()

        Exit Function

NEAG00_SSPrintCsvFile_Create_err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' The file number is closed here without the zero check that the first function uses.
        FileClose(intFileNO)
        If rsKAGO.State <> ObjectStateEnum.adStateClosed Then rsKAGO.Close()
        NEAG00_SSPrintCsvFile03_Create = False

    End Function

    ''' <summary>
    ''' This function also follows the same flow, reading N9007_SGKAGOTBL and writing to strCSV_51.
    ''' It quotes every detail field, and its H2 line ends without a trailing comma.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile51_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean

        On Error GoTo NEAG00_SSPrintCsvFile_Create_err

        Dim sSql As String
        Dim strDate As String
        Dim strHead2 As String
        Dim strValue As String
        Dim 行数 As Integer
        Dim strDate2 As String
        Dim strfile As String
        Dim intFileNO As Integer

        Dim rsKAGO As New ADODB.Recordset

        Dim i As Integer = 0

        NEAG00_SSPrintCsvFile51_Create = True

        rsKAGO = CreateObject("ADODB.Recordset")

        sSql = "SELECT * FROM N9007_SGKAGOTBL WHERE N9007_HOKENSYANO='" & Replace(strHihknNo, "'", "''") _
        & "' AND N9007_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and N9007_TRANSKBN='" & Replace(strClass, "'", "''") & "' order by N9007_RECSEQ"
        rsKAGO.Open(sSql, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rsKAGO.EOF Then GoTo NEAG00_SSPrintCsvFile_Create_exit


        '### ヘッダー部 ###
        strfile = strCSV_51
        intFileNO = FreeFile()

        FileOpen(intFileNO, strfile, OpenMode.Output)

        strDate = CStr(Today)

        strDate2 = FormatDate(strDate, "yyyy/MM/dd")

        行数 = rsKAGO.RecordCount

        For i = 1 To 行数
            strValue = ""

            If (i Mod 10) = 1 Then
                strHead2 = ",""H1"","
                strHead2 = strHead2 & strDate2 & ""
                PrintLine(intFileNO, strHead2)

                strHead2 = ",""H2"""
                ' The last six characters of strHihknNo are used. For a ten-character number this
                ' gives positions 5 to 10, the same as Mid(strHihknNo, 5, 6) in the other
                ' functions.
                strHead2 = strHead2 & ",""" & Strings.Right(strHihknNo, 6) & """"
                PrintLine(intFileNO, strHead2)
            End If

            strFile = ",""D1"","
            ' Unlike the other two formats, the date and the business number are enclosed in
            ' quotes here.
            strFile = strFile & """" & IIf(IsDBNull(rsKAGO("N9007_MOUSITATEYMD").Value), "", FormatDate(rsKAGO("N9007_MOUSITATEYMD").Value, "0000/00/00")) & ""","
            strFile = strFile & """" & IIf(IsDBNull(rsKAGO("N9007_JIGYOSYONO").Value), "", rsKAGO("N9007_JIGYOSYONO").Value) & ""","
            strFile = strFile & """" & IIf(IsDBNull(rsKAGO("N9007_KISAIHKNNO").Value), "", rsKAGO("N9007_KISAIHKNNO").Value) & """,""" & IIf(IsDBNull(rsKAGO("N9007_HIHKNNO").Value), "", Trim(rsKAGO("N9007_HIHKNNO").Value)) & """,""" & IIf(IsDBNull(rsKAGO("N9007_HIHKNNAME").Value), "", Trim(rsKAGO("N9007_HIHKNNAME").Value.ToString())) & ""","
            ' The year-month field gets /01 appended and is quoted, so a null value is written as
            ' an empty quoted field.
            strFile = strFile & """" & IIf(IsDBNull(rsKAGO("N9007_SVCETEIKYOYM").Value), "", FormatDate(rsKAGO("N9007_SVCETEIKYOYM").Value, "0000/00") & "/01") & ""","
            strFile = strFile & """" & rsKAGO("N9007_KAGOYOSIKINO").Value & rsKAGO("N9007_KAGORIYUCD").Value & """"

            PrintLine(intFileNO, strFile)

            rsKAGO.MoveNext()

        Next

        FileClose(intFileNO)

        rsKAGO.Close()
        Exit Function

NEAG00_SSPrintCsvFile_Create_exit:
        rsKAGO.Close()

        Exit Function

NEAG00_SSPrintCsvFile_Create_err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' On error the file number is closed here without checking whether FreeFile has run.
        FileClose(intFileNO)

        If rsKAGO.State <> ObjectStateEnum.adStateClosed Then rsKAGO.Close()
        NEAG00_SSPrintCsvFile51_Create = False

    End Function

End Class
