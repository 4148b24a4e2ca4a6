' Switches rows of N9015_GENTEITBL for the current number from N9015_TRANSKBN '0' to '1' and then
' builds the transmission CSV inside one transaction. The update is committed only when
' NEAG05_GENTEICsvFile_Create succeeds and is rolled back otherwise. Failures come back through
' the ByRef code, message and flag.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.SpreadTypeHelper
Imports FarPoint.CalcEngine

Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form
	
	'-----------------------------------
	'   原案作成委託料訂正連絡票更新
	'-----------------------------------
    Public Function NEAG05_N9015_GENTEITBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean
				
		Dim strSQL As String
		Dim rsNEA As ADODB.Recordset = New ADODB.Recordset

        Try

			'変数初期化
			strflag = ""

			'ｵｰﾄｺﾐｯﾄﾓｰﾄﾞを制御
			g_objADOCn.BeginTrans()

			'原案作成委託料訂正連絡票データを更新
			strSQL = "UPDATE N9015_GENTEITBL "
			strSQL = strSQL & "SET N9015_TRANSKBN='1'"
			strSQL = strSQL & ", N9015_TRANSDATE=#" & datSystem & "#"
			strSQL = strSQL & ", N9015_SINSAYM='" & Replace(g_strSinsaYm, "'", "''") & "'"
			strSQL = strSQL & ", N9015_MEDIAKBN='1'"
			strSQL = strSQL & ", N9015_SYSUPDDATE=#" & datSystem & "#"
			' Characters 2 through 11 of g_strHihknNo pick the rows, so the first character is
			' dropped.
			strSQL = strSQL & " WHERE N9015_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
			strSQL = strSQL & " AND N9015_TRANSKBN='0'"
			rsNEA = g_objADOCn.Execute(strSQL)

			'原案作成委託料訂正連絡票伝送用CSVファイルを作成
            If NEAG05_GENTEICsvFile_Create(lngErrCode, strErrMsg) = False Then
				' strflag becomes "false" only on CSV failure; after an exception it stays empty.
				strflag = "false"
                MsgBox("原案作成委託料訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
				g_objADOCn.RollbackTrans()
				NEAG05_N9015_GENTEITBL_Update = False
				Exit Function
			End If

			'エラー初期化
			lngErrCode = 0
			strErrMsg = vbNullString

			'トランザクション完了
			g_objADOCn.CommitTrans()
			
			'更新完了
			NEAG05_N9015_GENTEITBL_Update = True
			
		Catch objException As Exception
			lngErrCode = Err.Number
			strErrMsg = Err.Description
			
			' This nested Try still returns False when the rollback itself throws, such as when
			' BeginTrans had failed.
			Try 
				g_objADOCn.RollbackTrans()
				NEAG05_N9015_GENTEITBL_Update = False
			Catch ex As Exception
				'更新失敗
				NEAG05_N9015_GENTEITBL_Update = False
			End Try
			
		End Try
		
	End Function
	
End Class
