' Maps the selected option button on the form to a correction code for callers, returning 0 when
' neither option is checked.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Imaging

Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "定型区分の数値取得処理"
    '***************************************************************************************
    '*  機能      : 定型区分の数値を取得する
    '*  返り値    : 定型区分の数値(修正=2 取消=3)
    '*  機能説明  : 選択されている定型区分の数値(修正=2 取消=3)を取得する
    '***************************************************************************************
    Private Function NEAG04_GetTeiSeiKbn() As Short
        On Error GoTo NEAG04_GetTeiSeiKbn_Error

        ' The first option is tested first, so it decides the result if both report checked.
        If NEAG04_optSyuuSei.Checked = True Then
            '修正の場合
            NEAG04_GetTeiSeiKbn = 2       '------------------<< 処理終了 >>--------------------
            Exit Function
        ElseIf NEAG04_optSaKuJyo.Checked = True Then
            '取消の場合
            NEAG04_GetTeiSeiKbn = 3       '------------------<< 処理終了 >>--------------------
            Exit Function
        Else

        End If

        ' Reached only when neither option is checked; the result is never assigned, so the Short
        ' default 0 is returned.
        Exit Function

NEAG04_GetTeiSeiKbn_Error:
        ' Reports the error but returns normally, with whatever value was assigned so far.
        MsgBox("NEA04(NEAG04_GetTeiSeiKbn関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Function
#End Region

End Class
