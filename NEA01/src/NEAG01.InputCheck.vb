' Validates the form's header fields and single grid rows, and wires grid keyboard entry, combo
' change forwarding and a status-bar clock. The two check functions test their inputs in a fixed
' order and stop at the first failure. Each reports failure through a ByRef position code, a ByRef
' message and a False return; success sets code "0", message Nothing and True. The key-press
' handler shares the class-level iCount, strCode, arrJGYK and arrSvcesr with the rest of the
' class. The TextChanged handlers each pass their combo to NEA_Comn.Proc_Change.
Option Strict Off
Option Explicit On
Partial Friend Class NEAG01
	Inherits System.Windows.Forms.Form

	'//******************************************************************************
	'//機能　：　入力チェック
	'//
	'//返り値：
	'//       　strTCode   :エラーコードの入力位置
	'//        　　　0          ： 正常終了
	'//        　　　1          ： 証記載保険者番号 欠落・不正値
	'//          　　2          ： 被保険者番号の欠落・不正値
	'//         　　3          ： 対象年月日自 不正値
	'//        　　 4          ： 性別コード 欠落・不正値
	'//         　　5          ： 要介護状態区分コード欠落・不正値
	'//        　　 6          ： 認定（要支援）年月日自 不正値
	'//        　　 7          ： 認定（要支援）年月日至 不正値
	'//        　　 8          ： 限度額適用期間自と至の前後関係 不正値 
	'//         　　9          ： 訪問通所／短期入所の支給限度額設定されていません
	'//        　 10          ： 担当介護支援専門員番号 桁数・不正値
	'//        　 11          ： 委託先居宅介護支援事業所番号  桁数不正値
	'//        　 12          ： 委託先担当介護支援専門員番号   桁数不正値
	'//　　　　　strErrMsg :エラーメッセージ
	'//
	'//機能説明：
	'//　 項目に対する入力チェック
	'//　 エラーの場合、エラーメッセージを設定し、戻り値をFalse
	'//       に設定する。
	'//
	'//******************************************************************************
    Public Function NEAG01_InputTextCheck_Proc(ByRef strTCode As String, ByRef strErrMsg As String) As Boolean

        Dim strDate1 As String
        Dim strDate2 As String
        Dim strDate3 As String
        Dim strDate4 As String
        Dim blnParaResult As Boolean
        Dim arrCol() As String
        Dim varDate1 As String
        Dim varDate2 As String
        On Error GoTo ErrorHandler


        ' False is set first, so any early Exit Function or jump to ErrorHandler returns False
        ' unless the success block at the end runs.
        NEAG01_InputTextCheck_Proc = False


        ' 証記載保険者番号 の必須入力 即チェックを行う
        If Trim(NEAG01_txtHokenNo.Text) = "" Then
            ' Option Strict Off lets the Integer 1 convert to the String "1" for strTCode; later
            ' codes rely on the same conversion.
            strTCode = 1
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 証記載保険者番号の数値チェック
        For i = 1 To Len(NEAG01_txtHokenNo.Text)
            ' Each character is tested alone, so "12a456" fails at the third character. Because
            ' this runs before the length test, a non-digit entry gets the non-digit message even
            ' when its length is also wrong.
            If Not IsNumeric(Mid(NEAG01_txtHokenNo.Text, i, 1)) Then
                strTCode = 1
                strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        Next


        ' 証記載保険者番号の桁数チェック
        If Len(NEAG01_txtHokenNo.Text) <> 6 Then
            strTCode = 1
            strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 被保険者番号の必須入力 即チェックを行う
        If Trim(NEAG01_txtHihokenNo.Text) = "" Then
            strTCode = 2
            strErrMsg = "被保険者番号が設定されていません。設定してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 被保険者番号の英数字チェック
        If NEAP01_isEnNumber(NEAG01_txtHihokenNo.Text) = False Then
            strTCode = 2
            strErrMsg = "入力した被保険者番号が英数字ではありません。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 被保険者番号の桁数チェック
        If Len(NEAG01_txtHihokenNo.Text) <> 10 Then
            strTCode = 2
            strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 初期化
        strDate1 = Me.NEAG01_cboStartGG.Text
        strDate2 = Me.NEAG01_cboStartYY.Text
        strDate3 = Me.NEAG01_cboStartMM.Text
        strDate4 = Me.NEAG01_cboStartDD.Text

        ' 対象年月日自 の必須入力 即チェックを行う
        blnParaResult = NEAP01_InputYMDCheck_Proc(strDate1, strDate2, strDate3, strDate4, strErrMsg)
        If blnParaResult = False Then
            strTCode = 3
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 性別コードの必須入力 即チェックを行う
        If Trim(NEAG01_cboSex.Text) = "" Then
            strTCode = 4
            strErrMsg = "性別コードが設定されていません。設定してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 性別コードの妥当性チェック
        arrCol = Split(NEAG01_cboSex.Text, ":")
        If arrCol(0) <> "1" And arrCol(0) <> "2" Then
            strTCode = 4
            strErrMsg = "性別コードに誤りがあります。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 要介護状態区分コードの必須入力 即チェックを行う

        If Trim(NEAG01_cboSituation.Text) = "" Then
            strTCode = 5
            strErrMsg = "要介護状態区分コードが設定されていません。設定してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If
        Dim arr() As String
        Dim bCmbSituation As Boolean
        ' パラメタ引数チェックを行う
        For i = 0 To NEAG01_cboSituation.Items.Count - 1
            arr = Split(Microsoft.VisualBasic.Left(CStr(NEAG01_cboSituation.Items(i)), 2), ":")
            If Microsoft.VisualBasic.Left(NEAG01_cboSituation.Text, 2) = arr(0) Then
                bCmbSituation = True
            End If

        Next i
        '要介護状態区分コードの妥当性チェック
        If bCmbSituation = False Then
            strTCode = 5
            strErrMsg = "要介護状態区分コードに誤りがあります。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 初期化
        strDate1 = Me.NEAG01_cboStartFGG.Text
        strDate2 = Me.NEAG01_cboStartFYY.Text
        strDate3 = Me.NEAG01_cboStartFMM.Text
        ' Only era, year and month are chosen for this date, so day "01" is fixed and the value is
        ' validated as the first day of that month.
        strDate4 = "01"

        '認定（要支援）年月日自 の必須入力 即チェックを行う
        blnParaResult = NEAP01_InputYMDCheck_Proc(strDate1, strDate2, strDate3, strDate4, strErrMsg)
        If blnParaResult = False Then
            strTCode = 6
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If
        ' For situation code "06" the end date is optional. It is checked only when at least one
        ' of era, year or month is non-empty. For example, all three blank skips the check, while
        ' a month alone forces a full check that can set code 7.
        If Microsoft.VisualBasic.Left(Trim(NEAG01_cboSituation.Text), 2).Equals("06") Then
            If Not (String.IsNullOrEmpty(NEAG01_cboEndGG.Text) AndAlso
                             String.IsNullOrEmpty(NEAG01_cboEndYY.Text)) OrElse
                             Not String.IsNullOrEmpty(NEAG01_cboEndMM.Text) Then
                strDate1 = Me.NEAG01_cboEndGG.Text
                strDate2 = Me.NEAG01_cboEndYY.Text
                strDate3 = Me.NEAG01_cboEndMM.Text
                strDate4 = "01"
                blnParaResult = NEAP01_InputYMDCheck_Proc(strDate1, strDate2, strDate3, strDate4, strErrMsg)
                If blnParaResult = False Then
                    strTCode = 7
                    NEAG01_InputTextCheck_Proc = False
                    Exit Function
                End If
            End If
        Else
            '初期化
            strDate1 = Me.NEAG01_cboEndGG.Text
            strDate2 = Me.NEAG01_cboEndYY.Text
            strDate3 = Me.NEAG01_cboEndMM.Text
            strDate4 = "01"
            blnParaResult = NEAP01_InputYMDCheck_Proc(strDate1, strDate2, strDate3, strDate4, strErrMsg)
            If blnParaResult = False Then
                strTCode = 7
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        End If


        ' Both dates are built the same way: the last two characters of the era combo, then the
        ' year, "年", the month and "月". This is passed to NEAG00.FormatDate with the pattern
        ' "yyyyMM".
        varDate1 = NEAG00.FormatDate(Microsoft.VisualBasic.Right(Me.NEAG01_cboStartFGG.Text, 2) _
                       & Me.NEAG01_cboStartFYY.Text _
                       & "年" _
                       & Me.NEAG01_cboStartFMM.Text _
                       & "月", "yyyyMM")

        varDate2 = NEAG00.FormatDate(Microsoft.VisualBasic.Right(Me.NEAG01_cboEndGG.Text, 2) _
                        & Me.NEAG01_cboEndYY.Text _
                        & "年" _
                        & Me.NEAG01_cboEndMM.Text _
                        & "月", "yyyyMM")

        ' An empty formatted end date skips the order check.
        If Not String.IsNullOrEmpty(varDate2) Then
            ' This compares strings, not numbers. With fixed-width yyyyMM values the text order
            ' matches the date order, so a start of "202404" after an end of "202403" gives code
            ' 8.
            If varDate1 > varDate2 Then
                strTCode = 8
                strErrMsg = "限度額適用期間日付の前後関係に誤りがあります。訂正してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        End If
        ' 訪問通所／短期入所の支給限度額設定されているか
        If Trim(NEAG01_txtMoney.Text) = "" Then
            strTCode = 9
            strErrMsg = "訪問通所/短期入所支給限度額設定されていません。設定してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If

        ' 訪問通所／短期入所の支給限度額 数値チェックを行う
        For i = 1 To Len(NEAG01_txtMoney.Text)
            If IsNumeric(Mid(NEAG01_txtMoney.Text, i, 1)) = False Then
                strTCode = 9
                strErrMsg = "訪問通所/短期入所支給限度額に数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        Next
        ' 訪問通所／短期入所の支給限度額 桁数チェックを行う
        If Len(NEAG01_txtMoney.Text) > 6 Then
            strTCode = 9
            strErrMsg = "訪問通所/短期入所支給限度額の桁数に誤りがあります。もう一度入力してください。"
            NEAG01_InputTextCheck_Proc = False
            Exit Function
        End If
        '＊　担当介護支援専門員番号　
        ' 担当介護支援専門員番号の数値チェック
        For i = 1 To Len(NEAG01_txtSenmoninNo.Text)
            If IsNumeric(Mid(NEAG01_txtSenmoninNo.Text, i, 1)) = False Then
                strTCode = 10
                strErrMsg = "担当介護支援専門員番号に数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        Next
        ' 担当介護支援専門員番号の桁数チェック
        If NEAG01_txtSenmoninNo.Text <> "" Then
            If Len(NEAG01_txtSenmoninNo.Text) > 8 Then
                strTCode = 10
                strErrMsg = "担当介護支援専門員番号の桁数に誤りがあります。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        End If


        '＊　委託先居宅介護支援事業所番号　　
        ' 委託先居宅介護支援事業所番号の桁数英数字チェック
        If Me.NEAG01_txtItakuJigyosyoNo.Text <> "" Then
            ' When present, the value must be two digits, then a digit or an uppercase letter
            ' other than I, O or Q, then one or more digits. It must also be exactly 10
            ' characters, so "12A3456789" passes and "12I3456789" fails.
            If System.Text.RegularExpressions.Regex.Match(Me.NEAG01_txtItakuJigyosyoNo.Text, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success = False Then
                strTCode = 11
                strErrMsg = "委託先居宅介護支援事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
            If Len(Me.NEAG01_txtItakuJigyosyoNo.Text) <> 10 Then
                strTCode = 11
                strErrMsg = "委託先居宅介護支援事業所番号の桁数に誤りがあります。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        End If

        ' 委託先担当介護支援専門員番号の数値チェック
        For i = 1 To Len(Me.NEAG01_txtItakuSenmoninNo.Text)
            If IsNumeric(Mid(Me.NEAG01_txtItakuSenmoninNo.Text, i, 1)) = False Then
                strTCode = 12
                strErrMsg = "委託先担当介護支援専門員番号に数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        Next

        ' 委託先担当介護支援専門員番号の桁数チェック
        If Me.NEAG01_txtItakuSenmoninNo.Text <> "" Then
            If Len(Me.NEAG01_txtItakuSenmoninNo.Text) > 8 Then
                strTCode = 12
                strErrMsg = "委託先担当介護支援専門員番号の桁数に誤りがあります。もう一度入力してください。"
                NEAG01_InputTextCheck_Proc = False
                Exit Function
            End If
        End If

        '正常ケース
        strTCode = "0"
        strErrMsg = Nothing
        NEAG01_InputTextCheck_Proc = True
        Exit Function

' Any runtime error in the checks ends up here. strTCode is not set in this handler, so it keeps
' whatever value it had before the error.
ErrorHandler:
        'エラー処理
        'エラー内容表示
        strErrMsg = CStr(Err.Number) & Err.Description
        NEAG01_InputTextCheck_Proc = False

    End Function

    '//******************************************************************************
    '//機能　：　Sprea入力チェック
    '//
    '//返り値：
    '//       　strSpCode   :エラーコードの入力位置
    '//        　　　0          ： 正常終了
    '//        　　　1          ： 事業所番号 欠落・不正値
    '//          　　3          ： 指定／基準該当等 欠落・不正値
    '//          　　4          ： サービス種類 欠落・不正値
    '//          　　5          ： 給付計画単位数／日数 欠落・不正値
    '//　　　　　strErrMsg :エラーメッセージ
    '//
    '//機能説明：
    '//　 項目に対する入力チェック
    '//　 エラーの場合、エラーメッセージを設定し、戻り値をFalse
    '//       に設定する。
    '//
    '//******************************************************************************
    Public Function NEAG01_InputSpCheck_Proc(ByRef strSpCol1 As String, ByRef strSpCol3 As String, ByRef strSpCol4 As String, ByRef strSpCol5 As String, _
                                                 ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean

        ' The caller passes in the values of one grid row. Codes 1, 3, 4 and 5 are the only ones
        ' this function sets.
        Dim intI As Integer
        On Error GoTo ErrorHandler

        NEAG01_InputSpCheck_Proc = False

        ' 該当列が空場合、エラーメッセージを設定し、以降の処理は行わない
        ' １.事業所番号 の必須入力 即チェックを行う
        If strSpCol1 = "" Then
            strSpCode = "1"
            strErrMsg = "事業所番号が設定されていません。設定してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' 事業所番号の桁数チェック
        If Len(strSpCol1) <> 10 Then
            strSpCode = "1"
            strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' 事業所番号の英数字チェック
        If System.Text.RegularExpressions.Regex.Match(strSpCol1, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success = False Then
            strSpCode = "1"
            strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If


        ' ３.指定／基準該当等 の必須入力 即チェックを行う
        If strSpCol3 = "" Then
            strSpCode = "3"
            strErrMsg = "指定／基準該当等が設定されていません。設定してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' ６.サービス種類 の必須入力 即チェックを行う
        If strSpCol4 = "" Then
            strSpCode = "4"
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If
        ' ７.給付計画単位数／日数 の必須入力 即チェックを行う
        If strSpCol5 = "" Then
            strSpCode = "5"
            strErrMsg = "給付計画単位数／日数が設定されていません。設定してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' ７.給付計画単位数／日数 の数値チェック
        For intI = 1 To Len(strSpCol5)
            If IsNumeric(Mid(strSpCol5, intI, 1)) = False Then
                strSpCode = "5"
                strErrMsg = "給付計画単位数／日数に数字以外の値が入力されています。もう一度入力してください。"
                NEAG01_InputSpCheck_Proc = False
                Exit Function
            End If
        Next intI


        ' ７.給付計画単位数／日数 の桁数チェック
        If Len(strSpCol5) > 6 Then
            strSpCode = "5"
            strErrMsg = "給付計画単位数／日数の桁数に誤りがあります。もう一度入力してください。"
            NEAG01_InputSpCheck_Proc = False
            Exit Function
        End If

        '正常ケース
        strSpCode = "0"
        strErrMsg = Nothing
        NEAG01_InputSpCheck_Proc = True
        Exit Function
ErrorHandler:
        'エラー処理
        'エラー内容表示
        strErrMsg = CStr(Err.Number) & Err.Description
        NEAG01_InputSpCheck_Proc = False

    End Function
    ''' <summary>
    ''' intRow and intCol are 1-based and are shifted to the grid's 0-based cell indexes on the
    ''' first sheet. The cell text is returned trimmed.
    ''' </summary>
    Private Function NEAG01_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
        'スプレッドの指定された列の値を返す
        On Error GoTo ErrorHandler


        NEAG01_GetMatrixValue = Trim(NEAG01_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)

        Exit Function

ErrorHandler:
        ' On error, the class-level strErrMsg is set and shown, and the function returns its
        ' default Nothing.
        strErrMsg = "NEAG01(NEAG01_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & (Err.Number) & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Function

	Private Sub NEAG01_cboSYOGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboSYOGG.TextChanged
		Dim objCtl As Object = NEAG01_cboSYOGG
		' The combo is passed to NEA_Comn.Proc_Change as a late-bound Object; the same pattern
		' repeats in the handlers below.
		NEA_Comn.Proc_Change(objCtl)
		objCtl = Nothing
	End Sub
	
	Private Sub NEAG01_cboStartGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboStartGG.TextChanged
		Dim objCtl As Object = NEAG01_cboStartGG
		NEA_Comn.Proc_Change(objCtl)
		objCtl = Nothing
	End Sub
	
	Private Sub NEAG01_cboStartFGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboStartFGG.TextChanged
		Dim objCtl As Object = NEAG01_cboStartFGG
		NEA_Comn.Proc_Change(objCtl)
		objCtl = Nothing
	End Sub
	
	Private Sub NEAG01_cboEndGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboEndGG.TextChanged
		Dim objCtl As Object = NEAG01_cboEndGG
		NEA_Comn.Proc_Change(objCtl)
		objCtl = Nothing
	End Sub

    Private Sub NEAG01_cboSituation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboSituation.TextChanged
        Dim objCtl As Object = NEAG01_cboSituation
        ' Forwarding waits until the text has at least two characters. Typing "0" does nothing,
        ' and then "06" triggers the change handling, which fits the two-character codes checked
        ' in the input check.
        If Not (Len(objCtl.text) < 2) Then
            NEA_Comn.Proc_Change(objCtl)
        End If
        objCtl = Nothing
    End Sub
	
	Private Sub NEAG01_cboSex_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cboSex.TextChanged
		Dim objCtl As Object = NEAG01_cboSex
		NEA_Comn.Proc_Change(objCtl)
		objCtl = Nothing
	End Sub
	
	Private Sub NEAG01_vaSp_KeyPress(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG01_vaSp.KeyPress
        On Error GoTo ErrorHandler
        Dim bCmb As Boolean
        Dim j As Integer
        ' iCount is a class-level counter that increases on every key press in the grid. The
        ' service-type column below uses its parity.
        iCount = iCount + 1
        With NEAG01_vaSp.Sheets(0)


            '判定区分
            If .ActiveColumnIndex = 2 Then
                ' In column 2 the pressed key is appended to strCode. The first arrJGYK entry
                ' whose first character matches replaces the cell text, so pressing "1" selects
                ' the first entry starting with "1". strCode is then cleared, so only single-key
                ' selection applies here.
                strCode = strCode & EventArgs.KeyChar
                For j = 0 To UBound(arrJGYK)
                    If Microsoft.VisualBasic.Left(strCode, 1) = Microsoft.VisualBasic.Left(arrJGYK(j), 1) Then
                        .Cells(.ActiveRowIndex, 2).Text = arrJGYK(j)
                        bCmb = True
                        Exit For
                    End If
                Next
                If bCmb = False Then
                    .Cells(.ActiveRowIndex, 2).Text = .Cells(.ActiveRowIndex, 2).Text
                End If
                strCode = ""
            End If
        End With

        With NEAG01_vaSp.Sheets(0)


            'サービス種類
            If .ActiveColumnIndex = 3 Then
                ' While the service-type cell already has text, every even-numbered key press is
                ' ignored and ends the handler.
                If Trim(NEAG01_vaSp.Sheets(0).ActiveCell.Text) <> "" And (iCount Mod 2) = 0 Then
                    Exit Sub
                End If
                ' strCode keeps a running buffer for this column. Once it exceeds two characters,
                ' only its last character is kept before the new key is added. The buffer's first
                ' two characters are then matched against each arrSvcesr entry.
                If Len(strCode) > 2 Then
                    strCode = Microsoft.VisualBasic.Right(strCode, 1)
                End If
                strCode = strCode & EventArgs.KeyChar
                ' There is no Exit For, so when several entries share the same first two
                ' characters, the last one in arrSvcesr is written to the cell.
                For j = 0 To UBound(arrSvcesr)
                    If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrSvcesr(j), 2) Then
                        .Cells(.ActiveRowIndex, 3).Text = arrSvcesr(j)
                        bCmb = True
                    End If
                Next
                If bCmb = False Then
                    .Cells(.ActiveRowIndex, 3).Text = .Cells(.ActiveRowIndex, 3).Text
                End If
            End If

        End With

        Exit Sub
ErrorHandler:
        'エラー処理
        'エラー内容表示
        strErrMsg = "NEA01(NEAG01_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & (Err.Number) & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

	Private Sub Timer01_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer01.Tick
		' The date panel is rewritten only when the day changes, while the time panel is set to
		' HH:mm on every tick.
		If System.DateTime.Now.ToString("yyyy/MM/dd") <> _NEAG01_stbInf_Panel2.Text Then
			_NEAG01_stbInf_Panel2.Text = System.DateTime.Now.ToString("yyyy/MM/dd")
		End If
		
		_NEAG01_stbInf_Panel3.Text = System.DateTime.Now.ToString("HH:mm")
	End Sub
	
	Private Sub NEAG01_EditEnter()
		Dim im As New FarPoint.Win.Spread.InputMap
		
		'***スプレッドでのエンターキー対応*************
		'通常モード時
		im = NEAG01_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
		' Enter moves to the next column and Shift+Enter to the previous one, wrapping across
		' rows.
		im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

		'編集モード時
		im = NEAG01_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
		' The same mappings are registered for the editing-mode map, so Enter behaves the same
		' whether or not a cell editor is open.
		im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		im.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

		'スプレッドにフォーカスを設定
		NEAG01_vaSp.Focus()
	End Sub
	
	Private Sub NEAG01_vaSp_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles NEAG01_vaSp.ComboCloseUp
	End Sub
End Class
