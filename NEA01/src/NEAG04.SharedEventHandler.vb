' Colours bound input controls on this form black or blue depending on whether their text matches
' the stored value, and sets each control's 変更フラグ row to "0" or "1" to record it. Each handler
' looks up the sender's name in dtRef under コントロール名 to find its フィールド名, then reads that field from
' g_tblJikyuTbl by reflection to get the comparison value. The post code and date handlers gather
' every control sharing that field, build one combined value from them, and colour the whole group
' together. NEAG04_GetValueByCode separately maps a code to its name using the "code:name" arrays
' chosen by code division.
Imports System.Data.OleDb
Imports NEA01.NEA_Comn
Imports FarPoint.Win.Spread
Imports NEA01.MODMain
Imports NEA01.MODCommonFunction
Imports NEA01.MODReportFunction

Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

    '細分化されたコード区分のコードと名称の配列

    ''' <summary>
    ''' 共有イベントハンドラ(郵便番号から入力位置)
    ''' </summary>
    ''' <param name="sender">イベント生成元</param>
    ''' <remarks>
    ''' <para>作成情報：2011/10/17</para>
    ''' </remarks>
    Public Sub NEAG04_SharedEventHandlerPostCode(ByVal sender As System.Object)
        ' The Catch below stops any failure here (missing row, missing field, control not found)
        ' from leaving the handler; it is reported in a message box instead.
        Dim objTest As Control
        Dim dr() As DataRow
        Dim sPostCode As String
        Dim objCont As Object
        Dim wObjectType As Type
        Dim wObjectField As System.Reflection.FieldInfo
        Dim wDB As String
        Dim i As Integer

        Try
            'オブジェクトのタイプ名称を取得
            Dim str As String = sender.GetType().Name
            Dim key As String
            objCont = CType(sender, Control)
            key = objCont.Name

            ' The sender must be registered in dtRef under its Name; if it is not, nothing is
            ' coloured and no flag changes.
            dr = dtRef.Select("コントロール名='" & key & "'")
            sPostCode = ""
            '郵便番号を生成
            If dr.Length > 0 Then
                ' Widens from the one row to every row bound to the same field, so all post code
                ' boxes are compared and coloured as one unit.
                dr = dtRef.Select("フィールド名='" & dr(0).Item("フィールド名") & "'")

                ' Pieces are joined in the order Select returns the rows, with no separator; for
                ' example boxes holding "123" and "4567" give "1234567", which must equal the
                ' stored value exactly.
                For aa = 0 To dr.Length - 1
                    objCont = CType(Me.Controls.Find(dr(aa).Item("コントロール名"), True)(0), TextBox)
                    sPostCode = sPostCode & objCont.Text
                Next

                wObjectType = g_tblJikyuTbl.GetType
                ' If フィールド名 names no field of g_tblJikyuTbl's type, GetField returns Nothing and
                ' the next line throws into the Catch.
                wObjectField = wObjectType.GetField(dr(0).Item("フィールド名"))
                wDB = wObjectField.GetValue(g_tblJikyuTbl)

                ' Treats a Nothing field value as "" so an empty stored post code matches boxes
                ' that are all blank.
                If String.IsNullOrEmpty(wDB) Then wDB = ""

                ' The text is not trimmed, so any space typed into a box makes the group differ
                ' from the stored value.
                If sPostCode.Equals(wDB) Then
                    For i = 0 To dr.Length - 1
                        ' Every box in the group gets the same colour and flag, whichever box
                        ' raised the event.
                        objTest = CType(Me.Controls.Find(dr(i).Item("コントロール名"), True)(0), TextBox)
                        objTest.ForeColor = Color.Black
                        dr(i).Item("変更フラグ") = "0"
                    Next
                Else
                    For i = 0 To dr.Length - 1
                        objTest = CType(Me.Controls.Find(dr(i).Item("コントロール名"), True)(0), TextBox)
                        objTest.ForeColor = Color.Blue
                        dr(i).Item("変更フラグ") = "1"
                    Next
                End If

            End If
        Catch ex As Exception
            Dim strMsg As String
            ' The error is only shown, not rethrown, so the caller carries on after a failure.
            strMsg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                                    " Code={2}" & vbCrLf &
                                    " Reason={3}", GAMEN_ID,
                                                   "NEAG04_SharedEventHandler",
                                                   Err.Number,
                                                   Err.Description)

            MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' 共有イベントハンドラ(名称からコード値取得関数)
    ''' </summary>
    ''' <param name="sender">イベント生成元</param>
    ''' <remarks>
    ''' <para>作成情報：2011/01/07</para>
    ''' </remarks>
    Public Sub NEAG04_SharedEventHandler(ByVal sender As System.Object)
        ' Handles a single control; unlike the post code and date handlers it updates only dr(0),
        ' the sender's own row.
        Dim objCont As Control
        Dim dr() As DataRow
        Dim wObjectType As Type             ' Type定義
        Dim wObjectField As System.Reflection.FieldInfo   ' FieldInfo定義
        Dim wDB As String                   ' 比較データ
        Dim key As String
        Dim str As String

        Try
            'オブジェクトのタイプ名称を取得
            str = sender.GetType().Name
            objCont = CType(sender, Control)

            '値設定
            key = objCont.Name
            ' With no row for this control name, the handler does nothing.
            dr = dtRef.Select("コントロール名='" & key & "'")

            If dr.Length > 0 Then
                'クラス名を取得
                wObjectType = g_tblJikyuTbl.GetType
                ' Reads the stored comparison value from the field of g_tblJikyuTbl named in the
                ' control's row.
                wObjectField = wObjectType.GetField(dr(0).Item("フィールド名"))
                wDB = wObjectField.GetValue(g_tblJikyuTbl)

                If String.IsNullOrEmpty(wDB) Then wDB = ""

                ' For this one control the stored value is divided by 10 and shown with one
                ' decimal before comparing, e.g. stored "25" becomes "2.5" and stored "3" becomes
                ' "0.3", so the box must hold that form to stay black.
                If key.Equals("NEAG04_txtFukuKeigenRt") Then
                    If wDB <> "" Then
                        ' CDec fails on a non-numeric stored value, which sends control to the
                        ' Catch.
                        wDB = String.Format("{0:0.0}", CDec(wDB) / 10D)
                    End If
                End If

                'オブジェクトタイプのよって値設定を分ける
                Select Case str.ToUpper
                    ' The type name is matched in upper case, so only the exact TextBox and
                    ' ComboBox types are handled; any other control type changes neither colour
                    ' nor flag.
                    Case "TEXTBOX"
                        ' Leading and trailing spaces are ignored for text boxes, unlike in the
                        ' post code handler.
                        If CType(objCont, TextBox).Text.Trim.Equals(wDB) Then
                            'コントロールの値設定を行発色は黒色
                            CType(objCont, TextBox).ForeColor = Color.Black
                            dr(0).Item("変更フラグ") = "0"
                        Else
                            'コントロールの値設定を行発色は青色
                            CType(objCont, TextBox).ForeColor = Color.Blue
                            dr(0).Item("変更フラグ") = "1"
                        End If

                    Case "COMBOBOX"
                        ' A combo box is compared through the value NEA_GetValue returns for its
                        ' text with argument 1, not through the raw display text.
                        If NEA_GetValue(CType(objCont, ComboBox).Text, 1).Equals(wDB) Then
                            'コントロールの値設定を行発色は黒色
                            CType(objCont, ComboBox).ForeColor = Color.Black
                            dr(0).Item("変更フラグ") = "0"
                        Else
                            'コントロールの値設定を行発色は青色
                            CType(objCont, ComboBox).ForeColor = Color.Blue
                            dr(0).Item("変更フラグ") = "1"
                        End If

                End Select
            End If
        Catch ex As Exception
            Dim strMsg As String
            strMsg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                                    " Code={2}" & vbCrLf &
                                    " Reason={3}", GAMEN_ID,
                                                   "NEAG04_SharedEventHandler",
                                                   Err.Number,
                                                   Err.Description)

            MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' 共有イベントハンドラ(年月をデータベース形式を変換する共通関数)
    ''' </summary>
    ''' <param name="sender">イベント生成元</param>
    ''' <remarks>
    '''    2011/01/07
    ''' </remarks>
    Public Sub NEAG04_SharedEventHandlerYMD(ByVal sender As System.Object)
        ' Handles a date entered across several combo boxes that share one field: era, year, month
        ' and day.
        Dim objCont As Object
        Dim objTest As ComboBox
        Dim dr() As DataRow
        Dim str1 As String
        Dim bFlg As Boolean
        Dim wObjectType As Type             ' Type定義
        Dim wObjectField As System.Reflection.FieldInfo   ' FieldInfo定義
        Dim wDB As String                   ' 比較データ
        Dim key As String
        Dim str As String
        Dim strYMD() As String


        Try
            'オブジェクトのタイプ名称を取得
            str = sender.GetType().Name
            objCont = CType(sender, Control)

            '値設定
            key = objCont.Name
            ' The sender's row gives the field name, and all combos bound to that field are then
            ' read as one date.
            dr = dtRef.Select("コントロール名='" & key & "'")

            If dr.Length > 0 Then
                str1 = ""
                dr = dtRef.Select("フィールド名='" & dr(0).Item("フィールド名") & "'")
                ' Every text gets a trailing "|", so n combos split into n+1 parts with an empty
                ' last one; strYMD(0) to strYMD(3) are read in the order Select returns the rows.
                For aa = 0 To dr.Length - 1
                    objTest = CType(Me.Controls.Find(dr(aa).Item("コントロール名"), True)(0), ComboBox)
                    str1 = str1 & objTest.Text & "|"
                Next
                strYMD = Split(str1, "|")
                ' Indexes 0 to 3 are used, so the group needs at least four combos; with fewer,
                ' Split yields too few parts and the Catch runs.
                If strYMD(0).Trim.Length = 0 And strYMD(1).Trim.Length = 0 And strYMD(2).Trim.Length = 0 And strYMD(3).Trim.Length = 0 Then
                    ' All four blank means no date, compared as "" so it matches an empty stored
                    ' value.
                    str1 = ""
                Else
                    bFlg = False
                    ' The era text must equal an entry of g_arrNengou exactly, untrimmed;
                    ' otherwise the date is not converted.
                    For bb = 0 To g_arrNengou.Length - 1
                        If strYMD(0) = g_arrNengou(bb) Then
                            bFlg = True
                            Exit For
                        End If
                    Next
                    If bFlg = True Then
                        If strYMD(0).Trim.Length <> 0 And strYMD(1).Trim.Length <> 0 And strYMD(2).Trim.Length <> 0 And strYMD(3).Trim.Length <> 0 Then
                            ' Only a known era with all four parts filled is turned into the
                            ' stored form by NEAG04_GetTYMD, using NEA_GetValue(era, 2) for the
                            ' era argument.
                            str1 = NEAG04_GetTYMD(NEA_GetValue(strYMD(0), 2), strYMD(1), strYMD(2), strYMD(3))
                        Else
                            ' A partly filled date, or one with an unknown era, is given
                            ' "99999999" and compared against the stored value like any other
                            ' string.
                            str1 = "99999999"
                        End If
                    Else
                        str1 = "99999999"
                    End If
                End If

                'クラス名を取得
                wObjectType = g_tblJikyuTbl.GetType
                wObjectField = wObjectType.GetField(dr(0).Item("フィールド名"))
                wDB = wObjectField.GetValue(g_tblJikyuTbl)

                If String.IsNullOrEmpty(wDB) Then wDB = ""

                ' The stored value is compared with the built string as is, with no further
                ' formatting.
                If wDB.Equals(str1) Then
                    ' As with the post code, every combo in the date group is coloured and flagged
                    ' together.
                    For aa = 0 To dr.Length - 1
                        objTest = CType(Me.Controls.Find(dr(aa).Item("コントロール名"), True)(0), ComboBox)
                        objTest.ForeColor = Color.Black
                        dr(aa).Item("変更フラグ") = "0"
                    Next

                Else
                    For aa = 0 To dr.Length - 1
                        objTest = CType(Me.Controls.Find(dr(aa).Item("コントロール名"), True)(0), ComboBox)
                        objTest.ForeColor = Color.Blue
                        dr(aa).Item("変更フラグ") = "1"
                    Next
                End If
            End If
        Catch ex As Exception
            Dim strMsg As String
            ' Failures are reported under this handler's own name and then swallowed.
            strMsg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                            " Code={2}" & vbCrLf &
                            " Reason={3}", GAMEN_ID,
                                           "NEAG04_SharedEventHandlerYMD",
                                           Err.Number,
                                           Err.Description)

            MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' コード値を名称に変換する関数
    ''' </summary>
    ''' <param name="strCode">コード</param>
    ''' <param name="strCodeKbn">コード区分</param>
    ''' <returns>名称、存在しない場合にはブランク</returns>
    ''' <remarks>
    '''    2011/01/07
    ''' </remarks>
    Public Function NEAG04_GetValueByCode(ByVal strCode As String, ByVal strCodeKbn As String) As String
        ' The return value starts as "", so an unknown code division or a code with no match
        ' returns blank.
        NEAG04_GetValueByCode = ""
        Try
            'コードが無い場合、ブランクを戻す
            If String.IsNullOrEmpty(strCode) Then Return ""

            ' Each case searches one array whose entries have the form "code:name"; the part
            ' before the first ":" is matched exactly against strCode.
            Select Case strCodeKbn
                Case "25"       '異動事由
                    ' The loop does not stop at a match, so if a code appears twice the last
                    ' entry's name is returned; for entries "1:A" and "1:B", code "1" gives "B".
                    For ii = 0 To arrIDoJiYu.Length - 1
                        If arrIDoJiYu(ii).Split(":")(0).Equals(strCode) Then
                            ' An entry with no ":" makes Split(":")(1) go out of range; the Catch
                            ' then shows the error and rethrows it.
                            NEAG04_GetValueByCode = arrIDoJiYu(ii).Split(":")(1)
                        End If
                    Next

                Case "18"   '性別
                    For ii = 0 To arrSex.Length - 1
                        If arrSex(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrSex(ii).Split(":")(1)
                        End If
                    Next

                ' Codes 27, 1, 17 and 30 below follow the same lookup, each against its own array.
                Case "27"
                    For ii = 0 To arrMYoKaiGKBN.Length - 1
                        If arrMYoKaiGKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrMYoKaiGKBN(ii).Split(":")(1)
                        End If
                    Next

                Case "1"
                    For ii = 0 To arrYoKaiGKBN.Length - 1
                        If arrYoKaiGKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrYoKaiGKBN(ii).Split(":")(1)
                        End If
                    Next

                Case "17"
                    For ii = 0 To arrSaKuSeiKBN.Length - 1
                        If arrSaKuSeiKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrSaKuSeiKBN(ii).Split(":")(1)
                        End If
                    Next

                Case "30"
                    For ii = 0 To arrHNSNSeiKBN.Length - 1
                        If arrHNSNSeiKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrHNSNSeiKBN(ii).Split(":")(1)
                        End If
                    Next

                ' Codes 28, 29, 31, 32 and 33 also use the same exact-match lookup.
                Case "28"
                    For ii = 0 To arrKoHiFTJGNum.Length - 1
                        If arrKoHiFTJGNum(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrKoHiFTJGNum(ii).Split(":")(1)
                        End If
                    Next

                Case "29"
                    For ii = 0 To arrSNSeiSBT.Length - 1
                        If arrSNSeiSBT(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrSNSeiSBT(ii).Split(":")(1)
                        End If
                    Next

                Case "31"
                    For ii = 0 To arrHYJNKBN.Length - 1
                        If arrHYJNKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrHYJNKBN(ii).Split(":")(1)
                        End If
                    Next

                Case "32"
                    For ii = 0 To arrGenSNSeiKBN.Length - 1
                        If arrGenSNSeiKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrGenSNSeiKBN(ii).Split(":")(1)
                        End If
                    Next

                Case "33"
                    For ii = 0 To arrRiYoKBN.Length - 1
                        If arrRiYoKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrRiYoKBN(ii).Split(":")(1)
                        End If
                    Next

                ' The 5xx code divisions work the same way; any code division not listed here
                ' falls through and returns blank.
                Case "510"
                    For ii = 0 To arrTokSinchuKbn.Length - 1
                        If arrTokSinchuKbn(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrTokSinchuKbn(ii).Split(":")(1)
                        End If
                    Next

                Case "511"
                    For ii = 0 To arrTokKaisaKbn.Length - 1
                        If arrTokKaisaKbn(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrTokKaisaKbn(ii).Split(":")(1)
                        End If
                    Next

                Case "512"
                    For ii = 0 To arrTokGenTai.Length - 1
                        If arrTokGenTai(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrTokGenTai(ii).Split(":")(1)
                        End If
                    Next

                Case "513"
                    For ii = 0 To arrSyokiboSvKbn.Length - 1
                        If arrSyokiboSvKbn(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrSyokiboSvKbn(ii).Split(":")(1)
                        End If
                    Next

                Case "514"
                    For ii = 0 To arrNIJIKBN.Length - 1
                        If arrNIJIKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrNIJIKBN(ii).Split(":")(1)
                        End If
                    Next

                ' Code 520 is the last division handled; it likewise returns the name after ":"
                ' for the last matching entry.
                Case "520"
                    For ii = 0 To arrTokureiKBN.Length - 1
                        If arrTokureiKBN(ii).Split(":")(0).Equals(strCode) Then
                            NEAG04_GetValueByCode = arrTokureiKBN(ii).Split(":")(1)
                        End If
                    Next
            End Select
        Catch ex As Exception
            Dim strMsg As String
            strMsg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                                    " Code={2}" & vbCrLf &
                                    " Reason={3}", GAMEN_ID,
                                                   "NEAG04_GetValueByCode",
                                                   Err.Number,
                                                   Err.Description)

            MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike the event handlers, this function rethrows after the message, so its caller
            ' also sees the failure.
            Throw ex
        End Try

    End Function
End Class
