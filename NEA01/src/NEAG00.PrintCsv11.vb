' Exports the rows of N9005_CMSARVTBL that match the insured number, creation date and transfer
' class to the CSV path held in strCSV_11, ordered by N9005_RECSEQ. Each row becomes a "D1" detail
' line, and an "H1"/"H2" header pair is written before every block of 16 details. The function
' returns True on success or when nothing matches, in which case no file is written. Any runtime
' error jumps to the handler, which fills the ByRef error outputs, releases the file and
' recordset, and returns False.
Option Strict Off
Option Explicit On

Imports ADODB
Imports NEA_Alert.NEAC12
Imports NEA01.NEAM29
Imports NEA_Alert ' 追加
Imports NEA_Alert.NEAC06
Imports GrapeCity.Spreadsheet.Shapes

Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form
	'''-----------------------------------------------------------------------------------
	''' <summary>
	'''   NEAG00_フォームのSSPrintパラメータをＣＳＶ出力(0011)
	''' </summary>
	'''-----------------------------------------------------------------------------------
	Public Function NEAG00_SSPrintCsvFile11_Create(ByRef lngErrCode As Integer,
													ByRef strErrMsg As String,
													ByRef strClass As String, ByVal strCreatDate As String) As Boolean


		Dim objDyn As ADODB.Recordset		'//ｱｸｾｽｸｴﾘ用ﾚｺｰﾄﾞｾｯﾄｵﾌﾞｼﾞｪｸﾄ
		Dim strSQL As String, strOutFile As String
		Dim intFileNo As Integer

		Dim intSEQ_No As Short '明細連番
		Dim strTekiyo As String
		Dim intcnt As Integer = 0
		Dim strHeader1 As String
		Dim strHeader2 As String
		Dim ymd As String

		On Error GoTo exit_function_handler

		' True is the default result; only the error handler changes it to False.
		NEAG00_SSPrintCsvFile11_Create = True

		objDyn = New ADODB.Recordset	 '//ｱｸｾｽｸｴﾘ用ﾚｺｰﾄﾞｾｯﾄ生成/接続
		objDyn = CreateObject("ADODB.Recordset")

		' Single quotes are doubled and "#" is stripped from the date so each value stays inside
		' its SQL delimiters.
		strSQL = "SELECT * FROM N9005_CMSARVTBL WHERE N9005_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" &
				 " AND N9005_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and N9005_TRANSKBN='" & Replace(strClass, "'", "''") & "' ORDER BY N9005_RECSEQ"

		' A keyset cursor is used so RecordCount gives the real row count that the loop below
		' relies on.
		objDyn.Open(strSQL, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

		If objDyn.EOF Then
			NEAG00_SSPrintCsvFile11_Create = True
			objDyn.Close()
			Exit Function
		End If


		'ＣＳＶファイル作成
		strOutFile = strCSV_11
		' OpenMode.Output replaces any existing file at this path.
		intFileNo = FreeFile()
		FileOpen(intFileNo, strOutFile, OpenMode.Output)

		Dim dt As String = CStr(Today)
		Dim fmt As String = "yyyy/MM/dd"

		ymd = FormatDate(dt, fmt)

		intSEQ_No = 0

		Dim objRecCnt As Integer
		objRecCnt = objDyn.RecordCount
		intcnt = 1

		Do While intcnt <= objRecCnt

			strTekiyo = ""
			intSEQ_No = intSEQ_No + 1
		' This is true for rows 1, 17, 33 and so on, so 20 rows produce header pairs before rows 1
		' and 17.
		If intcnt Mod 16 = 1 Then
				strHeader1 = ",""H1""," & ymd
				strHeader1 = strHeader1 & ""
				PrintLine(intFileNo, strHeader1)

				strHeader2 = ",""H2"""

				' Takes characters 5 to 10 of the insured number; a shorter value yields fewer
				' characters.
				strHeader2 = strHeader2 & ",""" & Mid(strHihknNo, 5, 6) & ""","


				PrintLine(intFileNo, strHeader2)
		End If


		' Null fields become empty values, only the transfer type name is quoted, and every detail
		' line ends with a comma.
		strTekiyo = ",""D1"","
			strTekiyo = strTekiyo & (IIf(IsDBNull(objDyn.Fields("N9005_SVCESRCD").Value), "", objDyn.Fields("N9005_SVCESRCD").Value)) & ","
			strTekiyo = strTekiyo & (IIf(IsDBNull(objDyn.Fields("N9005_SVCEKOCD").Value), "", objDyn.Fields("N9005_SVCEKOCD").Value)) & ","


			strTekiyo = strTekiyo & (If(IsDBNull(objDyn.Fields("N9005_IDOYMD").Value), "", FormatDate(objDyn.Fields("N9005_IDOYMD").Value, "0000/00/00"))) & ","
			strTekiyo = strTekiyo & """" & (If(IsDBNull(objDyn.Fields("N9005_IDOKBNNM").Value), "", Trim(objDyn.Fields("N9005_IDOKBNNM").Value))) & """" & ","
			strTekiyo = strTekiyo & (If(IsDBNull(objDyn.Fields("N9005_IDOJIYUU").Value), "", Trim(objDyn.Fields("N9005_IDOJIYUU").Value))) & ","
			strTekiyo = strTekiyo & (IIf(IsDBNull(objDyn.Fields("N9005_TANNISU").Value), "", objDyn.Fields("N9005_TANNISU").Value)) & ","

			strTekiyo = strTekiyo & (IIf(IsDBNull(objDyn.Fields("N9005_IDOSTRYMD").Value), "", FormatDate(objDyn.Fields("N9005_IDOSTRYMD").Value.ToString(), "0000/00/00"))) & ","
			strTekiyo = strTekiyo & (IIf(IsDBNull(objDyn.Fields("N9005_IDOENDYMD").Value), "", FormatDate(objDyn.Fields("N9005_IDOENDYMD").Value.ToString(), "0000/00/00"))) & ","


			PrintLine(intFileNo, strTekiyo)


			objDyn.MoveNext()

			intcnt = intcnt + 1
		Loop

		FileClose(intFileNo) ' CSVファイルクローズ
		' Zeroing the handle stops the error handler from closing the file a second time.
		intFileNo = 0

		objDyn.Close() '//ｱｸｾｽｸｴﾘ用ﾚｺｰﾄﾞｾｯﾄｸﾛｰｽﾞ

		Exit Function

exit_function_handler:

		' The error code and message are passed back to the caller through the ByRef parameters.
		lngErrCode = Err.Number
		strErrMsg = Err.Description

		If intFileNo <> 0 Then FileClose(intFileNo)
		If objDyn IsNot Nothing AndAlso objDyn.State <> ObjectStateEnum.adStateClosed Then objDyn.Close()

		NEAG00_SSPrintCsvFile11_Create = False

	End Function

End Class
