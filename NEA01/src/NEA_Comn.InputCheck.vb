' Validates the text a data-entry screen collects (date parts, a three-way selection, and one grid
' row of string cells) and fills year, month and day combo boxes with choices. Each check function
' presets its result to True, runs its tests in a fixed order, and stops at the first failure by
' setting strErrMsg (and, for the row check, strSpCode) and returning False. On success the
' message is cleared to Nothing. The row check relies on the small predicates further down:
' NEAP01_isDotNumber, NEAP01_isEnNumber, NEAP01_isRtCNumber and NEAP01_isRtNumber. Runtime errors
' are routed by On Error GoTo to a label that returns False.
Imports System.Text
Imports System.Text.RegularExpressions

Partial Module NEA_Comn
#Region "入力チェック処理"

    '入力チェック処理
    '機能　：　年月日の入力項目チェックを行う
    '返り値:   True:OK / False:異常
    Public Function NEAP01_InputYMDCheck_Proc(ByRef strYmdgg As String, ByRef strYMDyy As String, ByRef strYMDmm As String, ByRef strYMDdd As String, ByRef strErrMsg As String) As Boolean
        Dim strDay As String
        Dim intCnt As Integer
        Dim strSeireki As String
        ' Set on each pass of the loop below; it ends True only when strYmdgg exactly matches some
        ' entry of g_arrNengou.
        Dim blnNengouFlg As Boolean = True
        On Error GoTo NEAP01_InputYMDCheck_Proc_Err

        ' Result starts True, and every failing branch sets it False and exits. The order is empty
        ' checks, then the g_arrNengou match, then numeric checks, then the date check, so only
        ' the first problem found is reported.
        NEAP01_InputYMDCheck_Proc = True

        '日付
        If strYmdgg = "" Then
            '年月日で空白がある場合
            strErrMsg = "年号は設定されていません。設定してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If
        '年
        If strYMDyy = "" Then
            '年月日で空白がある場合
            strErrMsg = "年が設定されていません。設定してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If
        '月
        If strYMDmm = "" Then
            '年月日で空白がある場合
            strErrMsg = "月が設定されていません。設定してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If
        '日
        If strYMDdd = "" Then
            '年月日で空白がある場合
            strErrMsg = "日が設定されていません。設定してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If

        ' The comparison is exact and case-sensitive. Exit For keeps True on the first match, and
        ' each non-matching entry resets the flag to False.
        For intCnt = 0 To UBound(g_arrNengou)
            If strYmdgg = g_arrNengou(intCnt) Then
                blnNengouFlg = True
                Exit For
            Else
                blnNengouFlg = False
            End If
        Next

        If blnNengouFlg = False Then
            strErrMsg = "入力した年号が日付形式ではありません。設定してください。"
            NEAP01_InputYMDCheck_Proc = blnNengouFlg
            Exit Function
        End If

        '数値ではない場合（年）
        If IsNumeric(strYMDyy) = False Then
            strErrMsg = "年に非数字が入力されています。もう一度入力してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If
        '数値ではない場合(月)
        If IsNumeric(strYMDmm) = False Then
            strErrMsg = "月に非数字が入力されています。もう一度入力してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If
        '数値ではない場合(日)
        If IsNumeric(strYMDdd) = False Then
            strErrMsg = "日に非数字が入力されています。もう一度入力してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If

        '年月日の形式チェック
        strSeireki = NEA_GetValue(strYmdgg, 2)
        ' The value NEA_GetValue returns for strYmdgg with argument 2 is prefixed to the entered
        ' year, month and day with "/" separators, then reformatted by NEAG00.FormatDate.
        strDay = NEAG00.FormatDate(strSeireki & "/" & strYMDyy & "/" & strYMDmm & "/" & strYMDdd, "yyyy/MM/dd")
        ' This IsDate call is the only calendar validation. Month and day ranges are not tested on
        ' their own, so combinations such as day 31 in a 30-day month are caught here or not at
        ' all.
        If IsDate(strDay) = False Then
            '日付ではない場合
            strErrMsg = "入力した値が日付形式ではありません。もう一度入力してください。"
            NEAP01_InputYMDCheck_Proc = False
            Exit Function
        End If

        ' Clearing the message on success lets a caller test strErrMsg as well as the return
        ' value.
        strErrMsg = Nothing

        Exit Function

' Any runtime error inside the checks lands here and is reported as the error number joined
' directly to its description.
NEAP01_InputYMDCheck_Proc_Err:
        strErrMsg = Err.Number & Err.Description
        NEAP01_InputYMDCheck_Proc = False
        Exit Function

    End Function

    '機能　：　申立者区分が1つも選択されていない場合、エラーとする
    '返り値:   True:OK / False:異常
    Public Function NEAP01_InputOptCheck_Proc(
      ByRef strJigyosyo As String,
      ByRef strHoken As String,
      ByRef strKouhi As String,
      ByRef strErrMsg As String) As Boolean

        On Error GoTo NEAP01_CmbSikakuKbn_Proc_Err

        ' Only the exact lowercase text "false" counts as unselected. With the default binary
        ' string comparison, "False" or "" in any argument is treated as selected and the check
        ' passes.
        NEAP01_InputOptCheck_Proc = True


        '1つも選択されていない場合
        If strJigyosyo = "false" And
            strHoken = "false" And
            strKouhi = "false" Then

            strErrMsg = "申立者区分が設定されていません。設定してください。"
            NEAP01_InputOptCheck_Proc = False
            Exit Function
        End If

        strErrMsg = Nothing

        Exit Function

NEAP01_CmbSikakuKbn_Proc_Err:
        strErrMsg = Err.Number & Err.Description
        NEAP01_InputOptCheck_Proc = False
        Exit Function

    End Function


    '入力チェック処理
    '機能　：　スプレッドの入力項目チェックを行う
    '返り値:   True:OK / False:異常
    Public Function NEAP01_InputSpCheck_Proc(ByRef strSpCol1 As String, ByRef strSpCol3 As String, ByRef strSpCol4 As String, ByRef strSpCol6 As String, ByRef strSpCol7 As String, ByRef strSpCol8 As String, ByRef strSpCol9 As String, ByRef strSpCol10 As String, ByRef strSpCol11 As String, ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean

        Dim intCnt As Integer
        Dim strDay As String = ""
        Dim strKekka As Boolean

        On Error GoTo NEAP01_InputSpCheck_Proc_Err

        NEAP01_InputSpCheck_Proc = True

        '事業所番号
        If strSpCol1 = "" Then
            ' strSpCode names the failing grid column. The integer is converted to its string
            ' form, for example "1", and is set to 0 only after every check passes.
            strSpCode = 1
            '申立者区分で空白がある場合
            strErrMsg = "事業所番号が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '文字列チェック
        strKekka = Regex.Match(strSpCol1, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success
        ' The pattern requires two digits, then a digit or an uppercase letter other than I, O and
        ' Q, then one or more digits. Together with the length test below, this gives exactly 10
        ' characters. Example: "12B3456789" passes, "12I3456789" fails here.
        If strKekka = False Then
            strSpCode = 1
            strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '桁数チェック
        If Len(strSpCol1) <> 10 Then
            '桁数に誤りがある場合
            strSpCode = 1
            strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '文字列チェック
        strKekka = NEAP01_isDotNumber(strSpCol1)

        If strKekka = False Then
            '不正な符号が含まれている場合
            strSpCode = 1
            strErrMsg = "事業所番号に不正な符号が含まれています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '証記載保険者番号
        If strSpCol3 = "" Then
            strSpCode = 3
            '証記載保険者番号で空白がある場合
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '数字チェック
        For intCnt = 1 To Len(strSpCol3) Step 1
            ' Each character is tested on its own, so signs and separators that IsNumeric would
            ' accept in a whole string are rejected one by one. The length must then be exactly 6.
            If IsNumeric(Mid(strSpCol3, intCnt, 1)) = False Then
                '数字ではない場合（３）
                strSpCode = 3
                strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        Next

        '文字列チェック
        strKekka = NEAP01_isDotNumber(strSpCol3)

        If strKekka = False Then
            '不正な符号が含まれている場合
            strSpCode = 3
            strErrMsg = "証記載保険者番号に不正な符号が含まれています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '桁数チェック
        If Len(strSpCol3) <> 6 Then
            '桁数に誤りがある場合
            strSpCode = 3
            strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '被保険者番号
        If strSpCol4 = "" Then
            strSpCode = 4
            '被保険者番号で空白がある場合
            strErrMsg = "被保険者番号が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '桁数チェック
        If Len(strSpCol4) <> 10 Then
            '桁数に誤りがある場合
            strSpCode = 4
            ' Exactly 10 characters are required, each then checked by NEAP01_isEnNumber, which
            ' allows only 0-9 and uppercase A-Z.
            strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If


        '英数字チェック
        strKekka = NEAP01_isEnNumber(strSpCol4)

        If strKekka = False Then
            '英数字ではない場合
            strSpCode = 4
            strErrMsg = "入力した被保険者番号が英数字ではありません。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '文字列チェック
        strKekka = NEAP01_isDotNumber(strSpCol4)

        If strKekka = False Then
            '不正な符号が含まれている場合
            strSpCode = 4
            strErrMsg = "被保険者番号に不正な符号が含まれています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        'サービス提供年月
        If strSpCol6 = "" Then
            strSpCode = 6
            'サービス提供年月で空白がある場合
            strErrMsg = "サービス提供年月が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '文字列チェック
        strKekka = NEAP01_isDotNumber(strSpCol6)

        If strKekka = False Then
            '不正な符号が含まれている場合
            strSpCode = 6
            strErrMsg = "サービス提供年月に不正な符号が含まれています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If


        '日付
        If InStr(strSpCol6, ":") = 0 Then
            '日付形式（年号）
            strSpCode = 6
            ' This branch does not exit. strDay is still "", so the IsDate test further on fails
            ' and exits with the same column and message.
            strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
        Else
            '年号に変換されているかどうか
            If (InStr(strSpCol6, ":") <> 2) Or (InStr(strSpCol6, "年") = 0) Or (InStr(strSpCol6, "月") = 0) Then
                '日付形式（年号）
                strSpCode = 6
                strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False

            Else
                ' Accepted only when ":" is the second character and the text contains both 年 and
                ' 月. Everything from the third character on is reformatted as year/month into
                ' strDay, which later checks reuse.
                strDay = NEAG00.FormatDate(Mid(strSpCol6, 3), "yyyy/MM")

            End If

        End If

        '年月日の形式チェック
        If IsDate(strDay) = False Then
            '日付ではない場合
            strSpCode = 6
            strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' サービス種類コードとサービス項目コードの判定
        If NEA_GetValue(strSpCol7, 1) = "" Then
            ' サービス種類コードが未入力の場合
            strSpCode = 7
            If IsDate(strDay) = False Then
                '日付ではない場合
                strSpCode = 6
                strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            Else
                ' 未入力の場合、エラー
                strErrMsg = "サービス種類コードが設定されていません。設定してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        Else
            ' サービス種類コードが入力されている場合、不正な符号をチェック
            strKekka = NEAP01_isDotNumber(strSpCol7)
            If strKekka = False Then
                '不正な符号が含まれている場合
                strSpCode = 7
                strErrMsg = "サービス種類コードに不正な符号が含まれています。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        '申立単位数
        If strSpCol11 = "" Then
            strSpCode = 11
            '申立単位数で空白がある場合
            strErrMsg = "申立単位数が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '数値チェック
        If IsNumeric(strSpCol11) = False Then
            '数値ではないの場合
            strSpCode = 11
            strErrMsg = "申立単位数に数字以外の値が入力されています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '桁数チェック
        If Left(strSpCol11, 1) <> "-" Then
            ' Without a leading minus, at most 8 characters are allowed; with one, at most 9, so
            ' both cases allow 8 characters after the sign. Example: "12345678" and "-12345678"
            ' pass, "123456789" fails.
            If Len(strSpCol11) > 8 Then
                '桁数に誤りがある場合
                strSpCode = 11
                strErrMsg = "申立単位数の桁数に誤りがあります。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        Else
            If Len(strSpCol11) > 9 Then
                '桁数に誤りがある場合
                strSpCode = 11
                strErrMsg = "申立単位数の桁数に誤りがあります。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        End If


        '文字列チェック
        strKekka = NEAP01_isDotNumber(strSpCol11)

        ' IsNumeric above accepts text such as "1,000", "1.5" or "+5". This check rejects any of
        ' ".", "," or "+", so only plain digits with an optional leading minus get through.
        If strKekka = False Then
            '不正な符号が含まれている場合
            strSpCode = 11
            strErrMsg = "申立単位数に不正な符号が含まれています。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '申立対象項目
        If NEA_GetValue(strSpCol9, 1) = "" Then
            strSpCode = 9
            '申立対象項目が空白の場合
            strErrMsg = "申立対象項目が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        '申立理由
        If NEA_GetValue(strSpCol10, 1) = "" Then
            strSpCode = 10
            '申立理由が空白の場合
            strErrMsg = "申立理由が設定されていません。設定してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' 入力された「申立対象項目コード」をサービス提供年月と照らし合わせ、
        ' 対象範囲内かどうかをチェックする。
        strKekka = NEAP01_isRtCNumber(strDay, NEA_GetValue(strSpCol9, 1))
        ' The selected code is checked against the ranges allowed for the year-month in strDay. If
        ' that value cannot be converted to Integer, NEAP01_isRtCNumber's error handler makes this
        ' return False, which is reported the same way.
        If strKekka = False Then
            strSpCode = 9
            strErrMsg = "選択した申立対象項目が対象範囲外です。もう一度入力してください。"
            NEAP01_InputSpCheck_Proc = False
            Exit Function
        End If

        ' サービス提供年月をチェックし、サービス提供年月が"200303"より後の場合
        ' かつ申立対象項目が"20"(物的状況のみ)の時、サービス項目コードは
        ' 0001 ～ 0099 までのコード体系が入力されている必要がある。
        If CInt(Left(strDay, InStr(strDay, "/") - 1) & Mid(strDay, InStr(strDay, "/") + 1)) > CInt("200303") And
           NEA_GetValue(strSpCol9, 1) = "20" Then
            ' The test above drops the first "/" from strDay and compares the result as a number;
            ' for example, "2003/04" becomes 200304, which is greater than 200303. When that holds
            ' and the item value is "20", the service item code becomes mandatory: exactly 4
            ' characters, all digits.
            If Len(strSpCol8) <> 4 Or strSpCol8 = "" Then
                '桁数に誤りがある場合
                strSpCode = 8
                strErrMsg = "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If

            '数字チェック
            For intCnt = 1 To Len(strSpCol8) Step 1
                If IsNumeric(Mid(strSpCol8, intCnt, 1)) = False Then
                    '数字ではない場合（8）
                    strSpCode = 8
                    strErrMsg = "サービス項目コードに数字以外の値が入力されています。もう一度入力してください。"
                    NEAP01_InputSpCheck_Proc = False
                    Exit Function
                End If
            Next

            '文字列チェック
            strKekka = NEAP01_isDotNumber(strSpCol8)

            If strKekka = False Then
                '不正な符号が含まれている場合
                strSpCode = 8
                strErrMsg = "サービス項目コードに不正な符号が含まれています。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If

            '数値チェック(管理番号)
            strKekka = NEAP01_isRtNumber(CInt(strSpCol8))

            ' After the digit and length checks, CInt yields 0 to 9999, and NEAP01_isRtNumber
            ' accepts only 1 to 99. So "0001" through "0099" pass, while "0000" and "0100" fail.
            If strKekka = False Then
                strSpCode = 8
                strErrMsg = "入力したサービス項目コードが対象範囲以外です。もう一度入力してください。"
                NEAP01_InputSpCheck_Proc = False
                Exit Function
            End If
        Else
            ' In all other cases the code is optional. An empty cell passes, and a non-empty one
            ' must be 4 characters of digits or uppercase letters other than I, O and Q.
            If strSpCol8 = "" Then
                ' サービス項目コードが空で、申立対象項目の選択がされていたら次のチェックへ
            Else
                If strSpCol8 <> "" Then
                    If Len(strSpCol8) <> 4 Then
                        strSpCode = 8
                        strErrMsg = "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"
                        NEAP01_InputSpCheck_Proc = False
                        Exit Function
                    End If
                    '文字列チェック
                    strKekka = Regex.Match(strSpCol8, "^[0-9A-HJ-NPR-Z]+$").Success
                    If strKekka = False Then
                        strSpCode = 8
                        strErrMsg = "サービス項目コードに規定英数字以外の値が入力されています。もう一度入力してください。"
                        NEAP01_InputSpCheck_Proc = False
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Reached only when every check passed, so 0 with a Nothing message means the row is
        ' valid.
        strSpCode = 0
        strErrMsg = Nothing

        Exit Function

' A conversion error, for example CInt on a value too large for Integer, comes here. strSpCode
' keeps whatever column was last assigned, or its incoming value if none was.
NEAP01_InputSpCheck_Proc_Err:
        strErrMsg = Err.Number & Err.Description
        NEAP01_InputSpCheck_Proc = False
        Exit Function

    End Function

#End Region

#Region "共通処理"

    '機能　：　年月コンボを生成する
    '返り値：　引数にて指定されたコンボの年月欄にコンボを生成する
    Public Function NEA_DateLoad(cboYMDYY As ComboBox, cboYMDMM As ComboBox, cboYMDDD As ComboBox) As String

        Dim intCnt As Integer

        On Error GoTo NEA_DateLoad_Err

        ' Items are appended, not replaced, so the combos are expected to start empty. Year gets
        ' "1" to "99", month "1" to "12" and day "1" to "31", all as strings.
        For intCnt = 1 To 99
            cboYMDYY.Items.Add(CStr(intCnt))
        Next

        For intCnt = 1 To 12
            cboYMDMM.Items.Add(CStr(intCnt))
        Next

        For intCnt = 1 To 31
            cboYMDDD.Items.Add(CStr(intCnt))
        Next

        ' "" signals success. On the error path the message box is shown and the result is never
        ' assigned, so it returns Nothing.
        NEA_DateLoad = ""

        Exit Function

NEA_DateLoad_Err:
        '中断メッセージを表示
        Dim strErrMeg As String
        strErrMeg = "NEA_Comn(NEA_DateLoad関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & Err.Number & vbCrLf & _
                    " Reason=" & Err.Description

        ' NEA_MSG_ID is used as the message box title.
        MsgBox(strErrMeg, vbCritical, NEA_MSG_ID)
    End Function

#Region "解放漏れ修正（年月コンボを生成する）"
    ''' <summary>
    ''' Same filling as the ComboBox overload, but each argument's ItemControl is used as the target
    ''' combo box.
    ''' </summary>
    Public Function NEA_DateLoad(cboYMDYY As TabItem, cboYMDMM As TabItem, cboYMDDD As TabItem) As String

        Dim intCnt As Integer
        Dim cboYMDYY_Control As ComboBox
        Dim cboYMDMM_Control As ComboBox
        Dim cboYMDDD_Control As ComboBox

        ' These assignments run before On Error is set, so an exception here goes to the caller
        ' instead of the message box below.
        cboYMDYY_Control = cboYMDYY.ItemControl
        cboYMDMM_Control = cboYMDMM.ItemControl
        cboYMDDD_Control = cboYMDDD.ItemControl

        On Error GoTo NEA_DateLoad_Err

        For intCnt = 1 To 99
            cboYMDYY_Control.Items.Add(CStr(intCnt))
        Next

        For intCnt = 1 To 12
            cboYMDMM_Control.Items.Add(CStr(intCnt))
        Next

        For intCnt = 1 To 31
            cboYMDDD_Control.Items.Add(CStr(intCnt))
        Next

        NEA_DateLoad = ""

        Exit Function

NEA_DateLoad_Err:
        '中断メッセージを表示
        Dim strErrMeg As String
        strErrMeg = "NEA_Comn(NEA_DateLoad関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & Err.Number & vbCrLf & _
                    " Reason=" & Err.Description

        MsgBox(strErrMeg, vbCritical, NEA_MSG_ID)
    End Function
#End Region

    '機能　：　英数字の形式チェックを行う
    '返り値:   True:英数字 / False:英数字以外
    Public Function NEAP01_isEnNumber(ByVal str_Renamed As String) As Boolean

        Dim i

        On Error GoTo NEAP01_isEnNumber_Err

        ' Preset to False so that both an early exit on a bad character and the error label return
        ' False. An empty string skips the loop and returns True.
        NEAP01_isEnNumber = False

        For i = 1 To Len(str_Renamed)
            ' The membership test is against uppercase letters and digits only. Example: "A1"
            ' passes, while "a1" and "A-1" fail.
            If InStr(1, "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ", Mid(str_Renamed, i, 1)) = 0 Then
                Exit Function
            End If
        Next

        NEAP01_isEnNumber = True

        Exit Function

NEAP01_isEnNumber_Err:
        Exit Function

    End Function

    ''' <summary>
    ''' Returns True for empty text or for text in which every character is a two-byte Shift_JIS
    ''' character that survives a round trip through Encoding.Default.
    ''' </summary>
    Public Function NEAP01_ChkKanji(strContentName As String) As Boolean

        On Error GoTo NEAP01_ChkKanji_Err

        NEAP01_ChkKanji = False

        ' Empty input counts as valid, so whether a field is required must be checked elsewhere.
        If strContentName = "" Then
            '未入力なので
            NEAP01_ChkKanji = True
            Exit Function
        End If

        Dim sjisEnc As Encoding = Encoding.GetEncoding("Shift_JIS")
        Dim bc As Integer = sjisEnc.GetByteCount(strContentName)
        ' Every character must encode to exactly 2 Shift_JIS bytes. Example: "漢字" gives 4 bytes
        ' for 2 characters and passes, while "a漢" gives 3 bytes for 2 characters and fails. If the
        ' encoding is unavailable, GetEncoding throws and the handler returns False.
        If bc <> strContentName.Length * 2 Then
            Exit Function
        End If

        Dim sjisBytes As Byte() = Encoding.GetEncoding("Shift_JIS").GetBytes(strContentName)
        ' The Shift_JIS bytes are decoded with Encoding.Default. The text passes only if that
        ' decoding gives back the original string, so the result depends on the platform's default
        ' encoding.
        Dim sjisStr As String = Encoding.Default.GetString(sjisBytes)

        ' 比較演算する
        If strContentName <> sjisStr Then
            ' おかしいのでWarning
            NEAP01_ChkKanji = False
            Exit Function
        End If

        NEAP01_ChkKanji = True

        Exit Function

NEAP01_ChkKanji_Err:
        NEAP01_ChkKanji = False
        Exit Function
    End Function


    '機能　：　記号の形式チェックを行う
    '返り値:   True:OK / False:記号あり
    Public Function NEAP01_isDotNumber(ByVal str_Renamed As String) As Boolean

        Dim i

        On Error GoTo NEAP01_isDotNumber_Err

        ' Preset to False for the early exit and the error label. A string with no characters
        ' skips the loop and returns True.
        NEAP01_isDotNumber = False

        For i = 1 To Len(str_Renamed)
            ' Any ".", "," or "+" anywhere makes the result False. Other symbols such as "-" or
            ' "/" are not checked here.
            If InStr(1, ".,+", Mid(str_Renamed, i, 1)) <> 0 Then
                Exit Function
            End If
        Next

        NEAP01_isDotNumber = True

        Exit Function

NEAP01_isDotNumber_Err:
        Exit Function

    End Function

    '   機能：コンボボックスに対象範囲外の値があるかをチェックする
    '　返り値：True:対象範囲内    /   False：対象範囲外
    Public Function NEAP01_isRtCNumber(ByVal strCode As String, ByVal str_Renamed As Integer) As Boolean

        On Error GoTo NEAP01_isRtCNumber_Err

        NEAP01_isRtCNumber = False

        ' Only the first "/" is removed. Example: "2012/03" becomes "201203", so the year-month
        ' can be compared as a six-digit number.
        If InStr(strCode, "/") <> 0 Then
            strCode = Left(strCode, InStr(strCode, "/") - 1) & Mid(strCode, InStr(strCode, "/") + 1)
        End If

        ' Three periods are handled: up to 200303, 200304 through 201203, and later. In each
        ' condition And binds tighter than Or, so each one reads as a list of allowed ranges.
        If CInt(strCode) <= CInt("200303") Then
            '申立種類コードが10 ～ 16,21 ～ 24以外の場合
            If str_Renamed < 10 Or str_Renamed > 16 And str_Renamed < 21 Or str_Renamed > 24 Then
                ' Up to 200303, codes 10 to 16 and 21 to 24 are allowed. Example: 22 passes, and
                ' 17 fails because it is above 16 and below 21.
                Exit Function
            End If
        Else

            ' From 200304 through 201203, codes 10 to 16 and exactly 20 are allowed. Example: 17
            ' fails here.
            If CInt(strCode) >= CInt("200304") And CInt(strCode) <= CInt("201203") Then
                '申立種類コードが10 ～ 16,20以外の場合
                If str_Renamed < 10 Or str_Renamed > 16 And str_Renamed < 20 Or str_Renamed > 20 Then
                    Exit Function
                End If
            Else
                '申立種類コードが10 ～ 17,20以外の場合
                If str_Renamed < 10 Or str_Renamed > 17 And str_Renamed < 20 Or str_Renamed > 20 Then
                    ' After 201203, the range widens to 10 to 17 plus 20. Example: 17 passes for
                    ' 201204 but failed for 201203.
                    Exit Function
                End If
            End If

        End If
        NEAP01_isRtCNumber = True

        Exit Function

' A non-numeric strCode makes CInt throw, so the result stays False.
NEAP01_isRtCNumber_Err:
        Exit Function

    End Function


    '機能：コンボボックスに対象範囲外の値があるかをチェックする
    '返り値:True:対象範囲内    /   False：対象範囲外
    Public Function NEAP01_isRtNumber(ByVal str_Renamed As Integer) As Boolean

        On Error GoTo NEAP01_isRtNumber_Err

        NEAP01_isRtNumber = False

        '数値チェック(管理番号)
        If str_Renamed < 1 Or str_Renamed > 99 Then
            ' Only 1 to 99 inclusive passes.
            Exit Function
        End If

        NEAP01_isRtNumber = True

        Exit Function

NEAP01_isRtNumber_Err:
        Exit Function

    End Function

    '機能　：　　コンボボックスに対象範囲外の値があるかをチェックする
    '返り値：　　True:対象範囲内    /   False：対象範囲外
    Public Function NEAP01_isRNumber(ByVal str_Renamed As Integer) As Boolean

        On Error GoTo NEAP01_isRNumber_Err

        NEAP01_isRNumber = False

        ' With And binding tighter than Or, the accepted values are 11 to 17, 21 to 23, 31 to 33
        ' and 51 to 53. Example: 18 and 30 fail, 32 passes.
        If str_Renamed < 11 Or str_Renamed > 17 And str_Renamed < 21 Or str_Renamed > 23 And str_Renamed < 31 Or str_Renamed > 33 And str_Renamed < 51 Or str_Renamed > 53 Then
            Exit Function
        End If

        NEAP01_isRNumber = True

        Exit Function

' The result was preset to False, so any error reports the value as out of range.
NEAP01_isRNumber_Err:
        Exit Function

    End Function


#End Region

End Module
