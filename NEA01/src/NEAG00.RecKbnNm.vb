' Maps a category code of "1", "2" or "3" to its Japanese display name for the NEAG00 form.
Option Strict Off
Option Explicit On

Imports ADODB
Imports GrapeCity.Spreadsheet
Imports GrapeCity.Spreadsheet.Data
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '
    ' 関数名　　：RecKbnNm
    ' 機能　　　：区分名称設定処理
    '-----------------------------------------------------------------------
    Public Function RecKbnNm(ByVal recKbn As String) As String
        Dim strRet As String

        ' Starting empty means any unmatched code, such as "4", skips every Case and returns an
        ' empty string.
        strRet = ""

        Select Case recKbn

            Case "1"

                strRet = "基本"

            Case "2"

                strRet = "保険者単位・証記載保険者単位"

            Case "3"

                strRet = "事業所単位"

        End Select

        Return strRet

    End Function

End Class
