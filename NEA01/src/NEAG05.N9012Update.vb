' Marks the insured person's pending statistics-transmission rows as sent and then writes the
' correction-notice CSV, both inside one transaction on the shared connection g_objADOCn. The row
' update and the CSV step commit together or roll back together, so a failed CSV leaves the rows
' pending for a later run.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form

	'************************************************************************************************
	'　機能　　：N9012_HIHGSTSTBLデーターの更新処理
	'　返り値　：True　更新成功
	'　　　　　：False　更新失敗
	'　機能説明：被保険者情報の統計伝送状況の印刷済フラグを更新する
	'　備考　　：
	'************************************************************************************************
    Public Function NEAG05_N9012_HIHGSTSTBL_Update() As Boolean

        Dim adoRecVW As New ADODB.Recordset '被保険者情報の統計伝送状況マスター用レコードセットオブジェクト
        Dim strSQL As String = ""           '被保険者情報の統計伝送状況マスター更新用ＳＱＬ文字列
        Dim intErrNo As Integer = 0         '関数戻り値（処理結果）
        Dim strErrReason As String = ""     '関数戻り値（失敗原因）

        Try

            'トランザクション開始
            g_objADOCn.BeginTrans()

            '*** 被保険者情報の統計伝送状況マスター更新用SQL文作成 ***
            strSQL = "UPDATE N9012_HIHGSTSTBL "
            strSQL = strSQL & "SET N9012_TRANSKBN='1'"
            ' datSystem goes between # date delimiters, and TRANSDATE and SYSUPDDATE receive the
            ' same timestamp.
            strSQL = strSQL & ", N9012_TRANSDATE=#" & datSystem & "#"
            strSQL = strSQL & ", N9012_SINSAYM='" & Replace(g_strSinsaYm, "'", "''") & "'"
            strSQL = strSQL & ", N9012_MEDIAKBN='1'"
            strSQL = strSQL & ", N9012_SYSUPDDATE=#" & datSystem & "#"
            ' The key is characters 2 to 11 of g_strHihknNo, so "A1234567890" gives "1234567890";
            ' single quotes are doubled so the value stays inside the literal.
            strSQL = strSQL & " WHERE N9012_FUKUSJMSNO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
            ' Only rows still at '0' change, so a second run after a commit updates nothing.
            strSQL = strSQL & " AND N9012_TRANSKBN='0'"

            '*** 被保険者情報の統計伝送状況マスター更新処理 ***
            adoRecVW = g_objADOCn.Execute(strSQL)

            '被保護者訂正連絡票伝送用CSVファイル作成（NEAG05_TEISEICsvFile_Create）
            If NEAG05_TEISEICsvFile_Create(intErrNo, strErrReason) = False Then
                ' Shows the code and reason that the CSV routine left in intErrNo and
                ' strErrReason, before the row update is undone.
                MsgBox("被保護者訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbNewLine & vbNewLine & _
                       " Code=" & intErrNo & vbNewLine & " Reason=" & strErrReason, _
                       MsgBoxStyle.Critical, Me.Text)
                'ロールバック
                g_objADOCn.RollbackTrans()
                NEAG05_N9012_HIHGSTSTBL_Update = False
                Exit Function
            End If

            'コミット
            g_objADOCn.CommitTrans()

            NEAG05_N9012_HIHGSTSTBL_Update = True
            Exit Function

        Catch ex As Exception
            intErrNo = Err.Number
            strErrReason = ex.Message
            MsgBox("N9012_HIHGSTSTBLテーブルの更新でエラーが発生しました。" & vbNewLine & vbNewLine & _
                   " Code=" & intErrNo & vbNewLine & " Reason=" & strErrReason, _
                   MsgBoxStyle.Critical, Me.Text)

            'ロールバック
            g_objADOCn.RollbackTrans()

            ' Any exception, from the UPDATE or from the CSV step, undoes the transaction and
            ' reports failure.
            NEAG05_N9012_HIHGSTSTBL_Update = False
        End Try
    End Function
End Class
