' Marks untransmitted N9014_GENIDOTBL rows as transmitted and writes the transmission CSV inside
' one transaction on g_objADOCn, so the update is committed only if the CSV is created. Any
' failure rolls back and returns False, with the error details left in lngErrCode and strErrMsg.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form
	
	
	'UPGRADE_NOTE: strFlag は更新されました。ヘルプ, をクリックしてください。 のアップグレード	 '//データ存在フラグ
	Public Function NEAG05_N9014_GENIDOTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean
		
		Dim rsWk As New ADODB.Recordset
		
		Dim strUpdSql As String
		
		On Error GoTo NEAG05_N9014_GENIDOTBL_Update_Err
		
		'既存ファイルなし
		strflag = ""
		
		'//------------------------------------------------------------------------------------
		'// トランザクション開始
		'//------------------------------------------------------------------------------------
		g_objADOCn.BeginTrans()
		
		'// 原案作成委託料異動連絡票データ（N9014_GENIDOTBL）のUPDATE
		'// 原案作成委託料異動連絡票データ（N9014_GENIDOTBL）をUPDATEします。
		strUpdSql = "UPDATE N9014_GENIDOTBL "
		'** UPD START 2008/09/19
		strUpdSql = strUpdSql & "SET N9014_TRANSKBN='1'"
		strUpdSql = strUpdSql & ", N9014_TRANSDATE=#" & datSystem & "#"
		'** UPD END   2008/09/19
		strUpdSql = strUpdSql & ", N9014_SINSAYM='" & Replace(g_strSinsaYm, "'", "''") & "'"
		strUpdSql = strUpdSql & ", N9014_MEDIAKBN='1'" '紙媒体
		strUpdSql = strUpdSql & ", N9014_SYSUPDDATE=#" & datSystem & "#"
		' Mid takes 10 characters starting at the second, so "X1234567890" becomes "1234567890".
		strUpdSql = strUpdSql & " WHERE N9014_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
		' Only rows still flagged '0' are changed, so a second call leaves rows already marked '1'
		' untouched.
		strUpdSql = strUpdSql & " AND N9014_TRANSKBN='0'"
		
		rsWk = g_objADOCn.Execute(strUpdSql)

        '原案作成委託料異動連絡票作成（CSV）

        If NEAG05_GENIDOCsvFile_Create(lngErrCode, strErrMsg) = False Then
            ' Exiting here leaves the return value at its default of False.
            strflag = "false"
            MsgBox("原案作成委託料異動連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        lngErrCode = 0
        strErrMsg = vbNullString

        g_objADOCn.CommitTrans()

        NEAG05_N9014_GENIDOTBL_Update = True

        Exit Function

NEAG05_N9014_GENIDOTBL_Update_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description

        ' Switching the handler first keeps a failing rollback from jumping back into this same
        ' handler.
        On Error GoTo NEAG05_N9014_GENIDOTBL_Update_Rollback_Err

        g_objADOCn.RollbackTrans()

        NEAG05_N9014_GENIDOTBL_Update = False

        Exit Function

NEAG05_N9014_GENIDOTBL_Update_Rollback_Err:
        ' The error details captured from the first failure are kept.
        NEAG05_N9014_GENIDOTBL_Update = False

        Exit Function

    End Function
End Class
