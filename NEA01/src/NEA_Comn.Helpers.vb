' Shared helpers for the module that load settings from two ini files into module-level globals,
' split and trim strings, break postal codes into two parts, check that a file exists, print a
' report to the default printer, prefix-match combo box input, keep list view selections alive,
' wrap a single input control, look up a number in the database, and format era dates.
' NEAP01_ReadIni uses NullTrim to cut each fixed-size profile buffer at its terminator, and other
' code reads the globals it fills. NEAP01_KiSaiHKNNO_Get depends on g_strHihknNo and the open
' connection g_objADOCn being set beforehand. The date formatters read the g_strInit sentinel and
' the g_arrNengou table. Most routines report failure through ByRef code and message arguments, a
' message box or an empty result instead of throwing.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread

Imports ADODB
Imports System.Text
Imports System.Windows.Forms
Imports System.Collections
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Partial Module NEA_Comn

    '2009/12/21 1791追加

    '2020/9/21 2020

    '2021/4/6 1811 R3.4月

    '*********************************************************************************
    '機能      : iniの読み込み
    '
    '返り値    : True    - 正常終了
    '            False   - エラー終了
    '
    '備考      :
    '*********************************************************************************
    Public Function NEAP01_ReadIni(ByVal strIniFile As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        ' One 512-character buffer is reused for every key; each GetPrivateProfileString call
        ' overwrites it, and NullTrim discards anything past the new terminator, so leftovers from
        ' a longer earlier value never leak into a shorter later one.
        Dim strTxt As New System.Text.StringBuilder(512)
        ' Any runtime error in the reads jumps to ErrorHandler, which returns False with
        ' Err.Number and Err.Description in the ByRef outputs.
        On Error GoTo ErrorHandler

        ' Each block runs only when the path equals the application folder plus one of the two
        ' file names exactly, so any other path matches no block and the function returns True
        ' without setting any global.
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Denso.ini" Then
            '使用フォルダ名(入力)の取得****
            GetPrivateProfileString("Option Information", "UseInCsvFolder", "", strTxt, 512, strIniFile)
            ' The default passed is "", so a missing key yields an empty string, which compares
            ' equal to Nothing below and falls back to the built-in folder under the application
            ' directory.
            Dim strInCsvFolder As String = NullTrim(strTxt.ToString)
            '取得失敗時
            If strInCsvFolder = Nothing Then
                '初期値で設定
                strInCsvFolder = My.Application.Info.DirectoryPath & NEA_USE_CSV_IN
            End If
            ' The length limit is checked before Trim, so leading and trailing spaces count toward
            ' the 256 characters.
            If Len(strInCsvFolder) > 256 Then
                lngErrCode = -1
                strErrMsg = "ＣＳＶ使用フォルダ（入力）の桁数に誤りがあります。"
                Return False
            End If
            '使用フォルダ名のセット
            g_strInCsvFolder = Trim(strInCsvFolder)
        End If

        ' Same steps as the input folder: empty falls back to the default output folder, and more
        ' than 256 characters fails with -1.
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Denso.ini" Then
            '使用フォルダ名(出力)の取得****
            GetPrivateProfileString("Option Information", "UseOutCsvFolder", "", strTxt, 512, strIniFile)
            Dim strOutCsvFolder As String = NullTrim(strTxt.ToString)
            '取得失敗時
            If strOutCsvFolder = Nothing Then
                '初期値で設定
                strOutCsvFolder = My.Application.Info.DirectoryPath & NEA_USE_CSV_OUT
            End If
            If Len(strOutCsvFolder) > 256 Then
                lngErrCode = -1
                strErrMsg = "ＣＳＶ使用フォルダ（出力）の桁数に誤りがあります。"
                Return False
            End If
            '使用フォルダ名のセット
            g_strOutCsvFolder = Trim(strOutCsvFolder)
        End If

        ' From here on every N_Entry.ini key is required; the first empty one returns False with
        ' -1, so globals assigned by earlier blocks stay set and later ones keep their previous
        ' values.
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim Nengou As String = ("") '隠蔽オフのため
            '使用年号
            GetPrivateProfileString("Other Information", "Nengou", "", strTxt, 512, strIniFile)
            Nengou = NullTrim(strTxt.ToString)
            ' A value of only spaces fails because Trim is applied for the check, but the value
            ' stored below keeps any surrounding spaces.
            If Trim(Nengou) = "" Or IsDBNull(Nengou) = True Then
                lngErrCode = -1
                strErrMsg = "iniファイルから年号の取得に失敗しました。"
                Return False
            End If
            g_strNengou = Nengou
        End If

        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '介護給付費過誤申立書の入力機能選択
            GetPrivateProfileString("Function Disp", "Disp_1731", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護給付費過誤申立書の入力機能選択の取得に失敗しました。"
                Return False
            End If
            ' The value is stored exactly as read; only its emptiness was checked.
            g_str1731_02 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '介護給付費再審査申立書の入力機能選択
            GetPrivateProfileString("Function Disp", "Disp_1742", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護給付費再審査申立書の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str1742_03 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '２０１７．８月
            '１５　地域密着型サービスコード異動連絡票の入力機能選択
            GetPrivateProfileString("Function Disp", "Disp_5F11", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "地域密着型サービスコード異動連絡票の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str5F11_11 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '２０２０．４月*****************START*******************************
            'Ⅰ－３４　介護予防・日常生活支援総合事業サービスコード異動連絡票情報
            GetPrivateProfileString("Function Disp", "Disp_5H11", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str5H11_07 = sInfo
        End If
        '2009/11/20 1791追加
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '旧総合事業請求　登録
            GetPrivateProfileString("Function Disp", "Disp_1791", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護予防・日常生活支援総合事業費過誤申立書の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str1791_06 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '２０２０．４月
            ' Ⅰ－３５　介護予防・日常生活支援総合事業サービスコード訂正連絡票情報
            GetPrivateProfileString("Function Disp", "Disp_5H21", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str5H21_08 = sInfo
            '***********修正 end *************************************************
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            '２０２２．２月
            ' ７－２　連帯納付義務者情報入力機能
            GetPrivateProfileString("Function Disp", "Disp_5321", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "受給者訂正連絡票の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str5321_04 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            Dim sInfo As String = ("") '隠蔽オフのため
            ' ８－２　給付制限給付情報入力機能
            GetPrivateProfileString("Function Disp", "Disp_8221", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If Trim(sInfo) = "" Or IsDBNull(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護給付費再審査申立書の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str8221_01 = sInfo
        End If
        If strIniFile = My.Application.Info.DirectoryPath & "\N_Entry.ini" Then
            ' Unlike the earlier blocks, this check uses String.IsNullOrEmpty without Trim, so a
            ' value of only spaces is accepted and stored.
            Dim sInfo As String = String.Empty
            '   Ⅰ-２９　介護予防ケアマネジメント負担金調整依頼書情報の入力機能選択
            GetPrivateProfileString("Function Disp", "Disp_1811", "", strTxt, 512, strIniFile)
            sInfo = NullTrim(strTxt.ToString)
            If String.IsNullOrEmpty(sInfo) = True Then
                lngErrCode = -1
                strErrMsg = "介護予防ケアマネジメント負担金調整依頼書情報の入力機能選択の取得に失敗しました。"
                Return False
            End If
            g_str1811_09 = sInfo
        End If


        ' The success path clears both error outputs so callers can rely on code 0 and an empty
        ' message.
        lngErrCode = 0
        strErrMsg = Nothing
        NEAP01_ReadIni = True

        strTxt = Nothing

        Exit Function

ErrorHandler:
        ' On error the function returns False, and the outputs carry the runtime error number and
        ' description instead of -1.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_ReadIni = False
        Exit Function

    End Function

    '**********************************************************************************
    '   機能　　：文字列をNull文字でTrimする
    '
    '   引数　　：sBuff     -   Null文字をTrimするstring型の文字列
    '
    '   返り値　：なし
    '
    '   機能説明：
    '
    '   備考　　：
    '**********************************************************************************
    Public Function NullTrim(ByVal sBuff As String) As String

        Dim pos As Integer
        Dim str As String

        On Error GoTo ErrorHandler

        ' InStr is 1-based and returns 0 when there is no Chr(0); for "ABC" & Chr(0) & "xy" pos is
        ' 4 and Left keeps "ABC", and a leading Chr(0) gives pos 1 and an empty result.
        pos = InStr(sBuff, Chr(0))

        If pos = 0 Then
            NullTrim = sBuff
        Else
            NullTrim = Left(sBuff, pos - 1)
        End If

        Exit Function

ErrorHandler:
        ' After the message box the function ends with its default result, Nothing.
        str = "NEA_Comn(NullTrim関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
        MsgBox(str, MsgBoxStyle.Critical, NEA_MSG_ID)

    End Function

    '**********************************************************************************
    '   機能　　：文字列から事前に指定した文字により分割された文字列を返す
    '
    '   引数　　：strSpValue     -   入力文字列（ex value1:value2:value3）
    '             strPot         -   返却値取得位置（１から）
    '
    '   返り値　：戻り値（ex 取得位置が2の場合 value2）
    '
    '   機能説明：
    '
    '   備考　　：
    '**********************************************************************************
    Public Function NEA_GetValue(ByVal strSpValue As String, ByVal strPot As String) As String
        '
        Dim strValue() As String
        Dim strMsg As String
        ' This initial array is replaced by Split whenever the input is non-empty.
        ReDim strValue(1)
        On Error GoTo ErrorHandler
        '入力文字列（ex value1:value2）
        '返却値取得位置（１から）
        If strSpValue = "*" Then
            NEA_GetValue = strSpValue
            Exit Function
        End If
        If strSpValue <> "" Then
            ' Any strPot other than "1" selects the second part, so "A:B" with "2" gives "B";
            ' input without a colon splits into one element, index 1 raises an error, and the
            ' handler shows a message and returns Nothing.
            strValue = Split(strSpValue, ":")
            If strPot = "1" Then
                NEA_GetValue = strValue(0)
            Else
                NEA_GetValue = strValue(1)
            End If
        Else
            NEA_GetValue = ""
        End If
        Exit Function

ErrorHandler:
        strMsg = "NEA_Comn(NEA_GetValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
    End Function

    '**********************************************************************************
    '   機能　　：郵便番号を分割して返す
    '
    '   引数　　：strSpValue     -   入力文字列（ex 999-9999）
    '
    '   返り値　：True/False
    '
    '   機能説明：
    '
    '   備考　　：
    Public Function NEA_GetPostCodeInfo(objPostCode As Object) As String()

        Try
            ' A Nothing argument passes IsDBNull but throws on ToString; the Catch swallows it and
            ' the final line returns two empty parts.
            If IsDBNull(objPostCode) OrElse String.IsNullOrEmpty(objPostCode.ToString.Trim) Then
                Return {"", ""}

            ElseIf "*".Equals(objPostCode.ToString) Then
                Return {"*", ""}

            ElseIf objPostCode.ToString.Length = 7 Then
                Dim sPostCode(1) As String
                sPostCode(0) = objPostCode.ToString.Substring(0, 3)
                sPostCode(1) = objPostCode.ToString.Substring(3)
                Return sPostCode
            End If
        Catch ex As Exception
        End Try

        Return {"", ""}

    End Function

    Public Function NEA_ExtFile(ByVal strFile As String) As Boolean
        Dim objFs As Object

        On Error GoTo ErrorHandler

        ' The check uses the late-bound FileSystemObject, and any failure creating or calling it
        ' also returns False, so False means either missing or not checkable.
        objFs = CreateObject("Scripting.FileSystemObject")

        If objFs.FileExists(strFile) = False Then
            NEA_ExtFile = False
        Else
            NEA_ExtFile = True
        End If

        Exit Function


ErrorHandler:

        NEA_ExtFile = False
        Exit Function

    End Function

    '*********************************************************************************
    '機能      : 印刷
    '
    '返り値    : True    - 正常終了
    '            False   - エラー終了
    '
    '備考      :
    '*********************************************************************************
    Public Function NEAP01_Print(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strXMLFile As String, ByRef strCSVFile As String) As Boolean
        Dim flgRet As Boolean
        Dim i As Integer
        Dim r As Integer
        Dim strParams() As String
        Dim strMsg As String
        Dim strPrtName As String
        Dim intErr As Integer
        Dim strBuff As StringBuilder
        Dim lData As Short
        Dim keyData As String
        Dim Default_Renamed As String

        On Error GoTo ErrorHandler

        '正常
        flgRet = True

        strBuff = New StringBuilder(1024)
        '項目数
        r = 1
        ' デフォルトのプリンタ名を取得
        lData = 50
        ' A 50-character buffer of null characters receives the [windows] device profile value, so
        ' a longer value is cut to the buffer size.
        keyData = New String(vbNullChar, lData)
        intErr = Report_Print.GetProfileString("windows", "device", "未定義", keyData, lData)
        ' The value is expected to be comma-separated with the printer name first:
        ' "PrinterA,winspool,Ne00:" gives comma position 9 and name "PrinterA"; a value with no
        ' comma gives 0, Left with length -1 raises an error, and the handler returns False.
        lData = InStr(keyData, ",")
        Default_Renamed = Microsoft.VisualBasic.Left(keyData, lData - 1)

        strPrtName = Default_Renamed

        ' レポート印刷(関数)コール
        intErr = Report_Print.ReportPrint(strXMLFile, strCSVFile, r, strPrtName, lngErrCode, strBuff)

        'カレントディレクトリを実行ファイルのある場所へ変更
        ChDir(My.Application.Info.DirectoryPath)

        Select Case intErr
            Case 0
                ' 正常終了
            Case Else
                '異常終了
                MsgBox("印刷エンジンでエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strBuff.ToString, MsgBoxStyle.Exclamation, NEA_MSG_ID)
                ' A non-zero engine result shows the message and leaves without setting the return
                ' value, so the function returns False, with lngErrCode holding the engine's code
                ' and strErrMsg untouched.
                Exit Function
        End Select

        NEAP01_Print = flgRet

        Exit Function

ErrorHandler:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_Print = False
        Exit Function

    End Function
    '************************************************************************************************
    '機能      : 印刷先フォルダのチェックを行う
    '
    '返り値    : True    - 正常終了
    '          : False   - エラー終了
    '
    '備考      :
    '*************************************************************************************************
    Public Function NEAP01_PrintWorkFolderCheck(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim strTxt As String
        On Error GoTo ErrorHandler

        strTxt = ""
        ' Dir with the Directory attribute returns the name when the folder exists; List is
        ' created before List\NEAWK because MkDir makes only the last level.
        strTxt = Dir(My.Application.Info.DirectoryPath & "\List", FileAttribute.Directory)
        If strTxt = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\List")
        End If

        strTxt = ""
        strTxt = Dir(My.Application.Info.DirectoryPath & "\List\NEAWK", FileAttribute.Directory)
        If strTxt = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\List\NEAWK")
        End If

        lngErrCode = 0
        strErrMsg = Nothing
        NEAP01_PrintWorkFolderCheck = True
        Exit Function

ErrorHandler:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_PrintWorkFolderCheck = False
        Exit Function
    End Function
#Region "コンボの頭条件チェックその１"

    ''' <summary>
    ''' Typed text of exactly one or two characters is matched against the same-length prefix of
    ''' each item, and the first match is selected, so with items "01 Alpha" and "02 Beta", typing
    ''' "02" selects index 1; other lengths and non-combo objects are ignored, and errors such as
    ''' non-string items are swallowed.
    ''' </summary>
    Public Sub Proc_Change(ByRef objCombo As Object)
        Try

            If TypeOf objCombo Is ComboBox Then
                Dim obj As ComboBox = CType(objCombo, ComboBox)
                If obj.Text.Length = 2 Then
                    Dim i As Integer = 0
                    For Each s As String In obj.Items
                        Dim s2 As String = ""
                        If s.Length >= 2 Then
                            s2 = s.Substring(0, 2)
                        End If
                        If obj.Text.Length >= 2 Then
                            If obj.Text.Substring(0, 2) = s2 Then
                                ' Clearing the index first forces the selection to be reapplied,
                                ' replacing the typed text with the item text even when that item
                                ' was already selected.
                                obj.SelectedIndex = -1
                                obj.SelectedIndex = i
                                Exit Sub
                            End If
                        End If
                        i += 1
                    Next
                    ' With no match the text is cut to its two-character prefix and fully
                    ' selected, so the next keystroke replaces it.
                    If obj.Text.Length >= 2 Then
                        obj.Text = obj.Text.Substring(0, 2)
                        obj.SelectionStart = 0
                        obj.SelectionLength = 2
                    End If

                ElseIf obj.Text.Length = 1 Then
                    Dim i As Integer = 0
                    For Each s As String In obj.Items
                        Dim s2 As String = ""
                        If s.Length > 0 Then
                            s2 = s.Substring(0, 1)
                        End If
                        If obj.Text.Length > 0 Then
                            If obj.Text.Substring(0, 1) = s2 Then
                                obj.SelectedIndex = -1
                                obj.SelectedIndex = i
                                Exit Sub
                            End If
                        End If
                        i += 1
                    Next
                    ' Same fallback for one character: the text is kept and highlighted so typing
                    ' overwrites it.
                    If obj.Text.Length > 0 Then
                        obj.Text = obj.Text.Substring(0, 1)
                        obj.SelectionStart = 0
                        obj.SelectionLength = 1
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' An empty list is left as is; otherwise the first item is selected without changing focus.
    ''' </summary>
    Public Sub FirstRowSelectedInListView(listView As ListView)
        If listView.Items.Count > 0 Then
            listView.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Handler object that restores a selection when a list view loses it, so the focused item ends
    ''' up selected again.
    ''' </summary>
    Private Class ListViewForC
        Public Sub ListView_AddSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim oWrk As ListView = CType(sender, ListView)
            Dim i As Integer
            For i = 0 To oWrk.Items.Count - 1
                ' Only the first item that has focus but no selection is reselected, and the list
                ' regains keyboard focus.
                If Not (oWrk.Items(i).Selected) And (oWrk.Items(i).Focused) Then
                    oWrk.Items(i).Selected = True
                    oWrk.Focus()
                    Exit For
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Each call creates a new handler instance and attaches it, so calling twice on one list view
    ''' attaches two handlers; the delegate keeps the instance alive.
    ''' </summary>
    Public Sub ListViewVB6(ByVal listView As ListView)
        Dim listViewVB6 As New ListViewForC()
        AddHandler listView.SelectedIndexChanged, AddressOf listViewVB6.ListView_AddSelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Wraps one control in ItemControl, which must be set before any member is used; setters act
    ''' only on ComboBox or TextBox and leave other types unchanged.
    ''' </summary>
    Public Class TabItem
        Public ItemControl As Control


        Overloads Sub AddItem(ByVal ItemText As String)
            ' A control that is not a ComboBox makes DirectCast throw InvalidCastException.
            DirectCast(ItemControl, ComboBox).Items.Add(ItemText)
        End Sub


        Public Property Text() As String
            Get
                Return ItemControl.Text
            End Get
            Set(ByVal Value As String)
                If TypeOf ItemControl Is ComboBox Then
                    DirectCast(ItemControl, ComboBox).Text = Value
                End If
                If TypeOf ItemControl Is TextBox Then
                    DirectCast(ItemControl, TextBox).Text = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Converts between an OLE color integer and the control's Color, so callers can read and
        ''' write colors as integers.
        ''' </summary>
        Public Property BackColor() As Integer
            Get
                Return System.Drawing.ColorTranslator.ToOle(ItemControl.BackColor)
            End Get
            Set(ByVal Value As Integer)
                ItemControl.BackColor = System.Drawing.ColorTranslator.FromOle(Value)
            End Set
        End Property

        Sub SetFocus()
            ItemControl.Focus()
        End Sub

        ''' <summary>
        ''' Behaves exactly like Text: reads any control's text and writes only to ComboBox or
        ''' TextBox.
        ''' </summary>
        Public Property ObjTxt() As String
            Get
                Return ItemControl.Text
            End Get
            Set(ByVal Value As String)
                If TypeOf ItemControl Is ComboBox Then
                    DirectCast(ItemControl, ComboBox).Text = Value
                End If
                If TypeOf ItemControl Is TextBox Then
                    DirectCast(ItemControl, TextBox).Text = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' For controls other than ComboBox or TextBox the getter returns 0 and the setter does
        ''' nothing.
        ''' </summary>
        Public Property SelectionStart() As Integer
            Get
                If TypeOf ItemControl Is ComboBox Then
                    Return DirectCast(ItemControl, ComboBox).SelectionStart
                End If
                If TypeOf ItemControl Is TextBox Then
                    Return DirectCast(ItemControl, TextBox).SelectionStart
                End If

                Return 0
            End Get
            Set(ByVal Value As Integer)
                If TypeOf ItemControl Is ComboBox Then
                    DirectCast(ItemControl, ComboBox).SelectionStart = Value
                End If
                If TypeOf ItemControl Is TextBox Then
                    DirectCast(ItemControl, TextBox).SelectionStart = Value
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same type rules as SelectionStart: 0 and no effect for other control types.
        ''' </summary>
        Public Property SelectionLength() As Integer
            Get
                If TypeOf ItemControl Is ComboBox Then
                    Return DirectCast(ItemControl, ComboBox).SelectionLength
                End If
                If TypeOf ItemControl Is TextBox Then
                    Return DirectCast(ItemControl, TextBox).SelectionLength
                End If

                Return 0
            End Get
            Set(ByVal Value As Integer)
                If TypeOf ItemControl Is ComboBox Then
                    DirectCast(ItemControl, ComboBox).SelectionLength = Value
                End If
                If TypeOf ItemControl Is TextBox Then
                    DirectCast(ItemControl, TextBox).SelectionLength = Value
                End If
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Returns the first row's N9013_KISAIHKNNO for the current number, or "" when there is no row,
    ''' the column is NULL or the query fails; isExistFlg is set to True only on a positive
    ''' RecordCount and is otherwise left as the caller passed it.
    ''' </summary>
    Public Function NEAP01_KiSaiHKNNO_Get(Optional ByRef isExistFlg As Boolean = False) As String

        '****************************************************************************
        '機能     : 保険者番号を取得する
        '第1引数 　：[I]　なし[   ]
        '第2引数 　：[O]　なし[   ]
        '戻り値     : なし
        '機能詳細　 :
        '備考       :
        '*****************************************************************************

        Dim rs As ADODB.Recordset
        Dim Text As String
        Dim sErrMsg As String
        Dim sSQL As String

        rs = New ADODB.Recordset

        Text = String.Empty
        sErrMsg = String.Empty
        sSQL = String.Empty

        Try

            sSQL = "SELECT N9013_KISAIHKNNO "
            sSQL = sSQL & "FROM N9013_KANKSTTBL "
            ' Characters 2 to 11 of g_strHihknNo form the key, so "X1234567890" gives
            ' "1234567890", and single quotes are doubled before it goes into the SQL text.
            sSQL = sSQL & "WHERE N9013_FUKUSJMSNO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"

            rs = g_objADOCn.Execute(sSQL)
            If rs.RecordCount > 0 Then
                isExistFlg = True
                Text = IIf(IsDBNull(rs.Fields("N9013_KISAIHKNNO").Value) = True, "", rs.Fields("N9013_KISAIHKNNO").Value)
            End If
            rs.Close()
        Catch ex As Exception

            ' Inside a Catch, Err still holds the exception's number and message, so the dialog
            ' shows them and the function returns "".
            sErrMsg = "NEA_Comn(NEAP01_KiSaiHKNNO_Get)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(sErrMsg, NEA_MSG_ID, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return Text

    End Function

    '**********************************************************************************
    '*　機能　保険請求書取扱：リギュレーション変換のため
    '* 引数
    '* 戻り値 Boolean
    '* 機能説明　チェック処理実行
    '　入力値　　：2008/04/09     新規作成
    '　入力値　　：
    '**********************************************************************************
    Public Function IsDate_Check(ByVal sLine As String) As Boolean

        ' Returns IsDate's verdict on the string, with any exception turned into False.
        Try
            '2006/7/29
            IsDate_Check = False
            IsDate_Check = IsDate(sLine)

        Catch ex As Exception
            IsDate_Check = False
        End Try

    End Function

#Region "日付をフォーマットした値を返す"
    '*******************************************************************************
    ' 機能　：日付をフォーマットした値を返す
    ' 引数　：Strdate - (I)DBから取得した値（文字列・yyyymm・yyyymmdd）
    '　　　　ReturnDate - (O)フォーマットした値
    ' 戻値　：True - 正常終了、False - エラー終了
    ' 機能説明　：
    ' 備考　：
    '　入力値　：2008/04/23     新規作成
    '　更新値　：2008/08/20
    '*******************************************************************************
    Public Function NEA_FormatGYMD(ByVal strDate As String) As String
        ' Stays "" unless a formatted era date passes the checks below, so unsupported lengths and
        ' failed conversions both return "".
        Dim strResult As String = ""


        ' The g_strInit sentinel is returned as is; any other Nothing input would throw on Length,
        ' since there is no handler.
        If String.Equals(strDate, g_strInit) Then
            strResult = g_strInit
        Else
            Dim temp As String
            Dim temp1 As String
            If strDate.Length = 8 Then
                ' Eight digits become "yyyy/mm/dd" before era formatting, so "20200415" becomes
                ' "2020/04/15".
                strDate = Microsoft.VisualBasic.Left(strDate, 4) & "/" & Microsoft.VisualBasic.Mid(strDate, 5, 2) & "/" & Microsoft.VisualBasic.Mid(strDate, 7, 2)
                temp = NEAG00.FormatDate(strDate, "gggee年mm月dd日")
                For wkj As Integer = 0 To UBound(g_arrNengou)
                    ' The first two characters of the formatted date are compared with the last
                    ' two of each g_arrNengou entry; on a match they are replaced by the full
                    ' entry, and the result is kept only if the text after its first two
                    ' characters passes IsDate.
                    If Microsoft.VisualBasic.Left(temp, 2) = Microsoft.VisualBasic.Right(g_arrNengou(wkj), 2) Then
                        temp = g_arrNengou(wkj) & Microsoft.VisualBasic.Mid(temp, 3)
                        ' Every entry is tried and not stopped on the first match, so a later
                        ' matching entry that also passes IsDate overwrites strResult.
                        temp1 = Microsoft.VisualBasic.Right(temp, (Microsoft.VisualBasic.Len(temp) - 2))
                        If IsDate(temp1) Then
                            strResult = temp
                        End If
                    End If
                Next
            ElseIf strDate.Length = 6 Then
                ' Six digits are treated as year and month, e.g. "202004" becomes "2020/04", and
                ' formatted without a day.
                strDate = Microsoft.VisualBasic.Left(strDate, 4) & "/" & Microsoft.VisualBasic.Mid(strDate, 5, 2)
                temp = NEAG00.FormatDate(strDate, "gggee年mm月")
                For wkj As Integer = 0 To UBound(g_arrNengou)
                    If Microsoft.VisualBasic.Left(temp, 2) = Microsoft.VisualBasic.Right(g_arrNengou(wkj), 2) Then
                        temp = g_arrNengou(wkj) & Microsoft.VisualBasic.Mid(temp, 3)
                        temp1 = Microsoft.VisualBasic.Right(temp, (Microsoft.VisualBasic.Len(temp) - 2))
                        If IsDate(temp1) Then
                            strResult = temp
                        End If
                    End If
                Next
            End If
        End If


        Return strResult

    End Function
#End Region

#Region "フォーマットした文字型yyyy/mm/ddをyyyymmddに変換する"
    '*******************************************************************************
    ' 機能　：フォーマットした文字型yyyy/mm/ddをyyyymmddに変換する
    ' 引数　：Strdate - 文字列
    ' 戻値　：String
    ' 機能説明　：
    ' 備考　：
    '　入力値　：2008/05/05     新規作成
    '
    ' ***変更履歴***********************************************************************
    '　更新日　：　年月日
    '　Ver　　：　1.00
    '　変更履歴：　新規作成
    '*******************************************************************************
    Public Function NEA_FormatYMD(ByRef strDate As String) As String

        ' The sentinel passes through; otherwise the first two characters are dropped and the rest
        ' is reparsed, with ten-character input treated as year-month and any other length as a
        ' full date.
        If String.Equals(strDate, g_strInit) Then
            NEA_FormatYMD = g_strInit
        Else
            Dim temp As String
            If strDate.Length = 10 Then
                temp = NEAG00.FormatDate(Microsoft.VisualBasic.Mid(strDate, 3), "yyyy/MM")
                ' Removing the slash joins year and month, so "2020/04" becomes "202004".
                NEA_FormatYMD = Microsoft.VisualBasic.Left(temp, InStr(temp, "/") - 1) & Microsoft.VisualBasic.Mid(temp, InStr(temp, "/") + 1, 2)
            Else
                temp = NEAG00.FormatDate(Microsoft.VisualBasic.Mid(strDate, 3), "yyyy/MM/dd")
                ' Year, the two characters after the first slash and the last two characters are
                ' joined, so "2020/04/15" becomes "20200415".
                NEA_FormatYMD = Microsoft.VisualBasic.Left(temp, InStr(temp, "/") - 1) & Microsoft.VisualBasic.Mid(temp, InStr(temp, "/") + 1, 2) & Microsoft.VisualBasic.Right(temp, 2)
            End If
        End If
    End Function
#End Region

    Partial Public Class ListViewColumnSorter : Implements IComparer
        ''' <summary>
        ''' Sorting state: the column index to compare, the direction, and a comparer that ignores
        ''' letter case.
        ''' </summary>
        Public ColumnToSort As Integer
        Public OrderOfSort As SortOrder
        Public ObjectCompare As CaseInsensitiveComparer

        ''' <summary>
        ''' Starts at column 0 with SortOrder.None, meaning no direction is chosen until a caller
        ''' sets one.
        ''' </summary>
        Public Sub New()
            ' Initialize the column to '0'.
            ColumnToSort = 0

            ' Initialize the sort order to 'none'.
            OrderOfSort = SortOrder.None

            ' Initialize the CaseInsensitiveComparer object.
            ObjectCompare = New CaseInsensitiveComparer()
        End Sub

    End Class

End Module
