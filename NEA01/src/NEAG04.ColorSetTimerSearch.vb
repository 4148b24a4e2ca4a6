' Highlights and focuses input controls named in a code string, keeps the status bar's date and
' time current, and handles the form's search button. NEAG04_ColorSet takes either plain control
' names or names in single quotes after a Tab11 to Tab14 prefix. It paints each named control a
' fixed light grey, focuses the first one and switches TabStrip1 to the matching page. Timer1
' ticks are passed onto the UI thread to refresh two status panels. The search handler opens
' NEAG41 modally, and only when the shared g_intTeiseiInfKbn equals 2 afterwards does it reload
' the display, clear stray text selections and move that flag to 3.
Imports ADODB

Partial Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "コードの説明"

#End Region

#Region "変数の宣言"

#Region "プロパティー変数宣言"
#End Region

#End Region

#Region "列挙の宣言"
#End Region

#Region "関数"

    ''' <summary>
    ''' コントロール選択処理
    ''' </summary>
    Private Function NEAG04_ColorSet(ByRef strCode As String)
        '==================================================
        '機能  コントロールのカラー指定
        '引数  In Str
        '     : In Code
        '返り値 無し
        '==================================================

        On Error GoTo ErrorHandle

        Dim iFind As Integer
        Dim iFirst As Integer
        Dim strtmp As String
        Dim By() As String = {""}
        Dim i As Integer
        Dim strMessage As String

        ' A space marks a list of several names; without one, the whole string names a single
        ' control. Each Tab1x branch checks only the first five characters of the whole string, so
        ' in a list every item is looked up in the tab named by the first item.
        If InStr(strCode, " ") = 0 Then
            '単一コントロール名


            If Microsoft.VisualBasic.Left(strCode, 5) = "Tab11" Then
                'フォーカス対象が、Tab11ならば

                'フォーカス対象を特定
                iFirst = InStr(strCode, "'")             'ラベルコントロールの特定部
                ' For "Tab11'NEAG04_txtX'" the first quote is at position 6, so Mid from 7 gives
                ' "NEAG04_txtX'". The next quote is at 12, and Left of 11 yields "NEAG04_txtX".
                ' Text before the first quote is ignored. A missing closing quote makes iFind 0,
                ' and Left with -1 raises an error that lands in ErrorHandle.
                strtmp = Mid(strCode, iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                ' Find with True searches nested children too, and (0) takes the first match. A
                ' name with no match gives an empty array, so indexing fails and control jumps to
                ' ErrorHandle before any tab is switched. &HE7E7E7 is an OLE colour value, and
                ' every branch uses this same highlight.
                Tab11.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Tab11.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                ' Pages map in order: Tab11 to index 0, Tab12 to 1, Tab13 to 2 and Tab14 to 3. The
                ' three branches below repeat the same parsing and lookup, changing only the
                ' container and the index.
                TabStrip1.SelectedIndex = 0

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab12" Then
                'フォーカス対象が、Tab12ならば

                'フォーカス対象を特定
                iFirst = InStr(strCode, "'")             'ラベルコントロールの特定部
                strtmp = Mid(strCode, iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab12.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Tab12.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 1

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab13" Then
                'フォーカス対象が、Tab13ならば

                'フォーカス対象を特定
                iFirst = InStr(strCode, "'")             'ラベルコントロールの特定部
                strtmp = Mid(strCode, iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab13.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Tab13.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 2

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab14" Then
                'フォーカス対象が、Tab14ならば

                'フォーカス対象を特定
                iFirst = InStr(strCode, "'")             'ラベルコントロールの特定部
                strtmp = Mid(strCode, iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab14.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Tab14.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 3
            Else

                ' Without a known tab prefix, the whole string is taken as the control name and
                ' searched across the entire form. No tab page is selected in this case.
                Controls.Find(strCode, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Controls.Find(strCode, True)(0).Focus()                                 'フォーカス設定
            End If
        Else
            '複数のコントロール名
            'フォーカスを設定する
            If Microsoft.VisualBasic.Left(strCode, 5) = "Tab11" Then
                'フォーカス対象が、Tab11ならば

                '複数指定を個々に分割する
                ReDim By(3)
                ' Split with no delimiter argument splits on single spaces and replaces the array
                ' sized by ReDim. Two adjacent spaces therefore give an empty item, which has no
                ' quotes, so Left with -1 fails. The error handler then runs with the earlier
                ' items already painted.
                By = Split(strCode)

                'フォーカス対象を特定
                For i = 0 To UBound(By)
                    ' Each item is parsed exactly like the single-name case; "Tab11'A' Tab11'B'"
                    ' paints A and then B.
                    iFirst = InStr(By(i), "'")           'ラベルコントロールの特定部
                    strtmp = Mid(By(i), iFirst + 1)      'ラベルコントロール名のカラムを特定
                    iFind = InStr(strtmp, "'")           'テキストコントロール名の5桁を特定
                    strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)     '特定した情報からコントロール名を判定
                    Tab11.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Next

                '先頭のコントロールに対してフォーカス設定
                iFirst = InStr(By(0), "'")             'ラベルコントロールの特定部
                ' The first item is parsed again rather than reused, because after the loop strtmp
                ' holds the last item's name. Focus therefore always goes to the first listed
                ' control.
                strtmp = Mid(By(0), iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab11.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 0

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab12" Then
                'フォーカス対象が、Tab12ならば

                '複数指定を個々に分割する
                ReDim By(3)
                ' Same split and parse as the Tab11 branch, looked up in Tab12 and showing page 1;
                ' the Tab13 and Tab14 branches below follow the same pattern.
                By = Split(strCode)

                'フォーカス対象を特定
                For i = 0 To UBound(By)
                    iFirst = InStr(By(i), "'")           'ラベルコントロールの特定部
                    strtmp = Mid(By(i), iFirst + 1)      'ラベルコントロール名のカラムを特定
                    iFind = InStr(strtmp, "'")           'テキストコントロール名の5桁を特定
                    strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)     '特定した情報からコントロール名を判定
                    Tab12.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Next

                '先頭のコントロールに対してフォーカス設定
                iFirst = InStr(By(0), "'")             'ラベルコントロールの特定部
                strtmp = Mid(By(0), iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab12.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 1

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab13" Then
                'フォーカス対象が、Tab13ならば

                '複数指定を個々に分割する
                ReDim By(3)
                By = Split(strCode)

                'フォーカス対象を特定
                For i = 0 To UBound(By)
                    iFirst = InStr(By(i), "'")           'ラベルコントロールの特定部
                    strtmp = Mid(By(i), iFirst + 1)      'ラベルコントロール名のカラムを特定
                    iFind = InStr(strtmp, "'")           'テキストコントロール名の5桁を特定
                    strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)     '特定した情報からコントロール名を判定
                    Tab13.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Next

                '先頭のコントロールに対してフォーカス設定
                iFirst = InStr(By(0), "'")             'ラベルコントロールの特定部
                strtmp = Mid(By(0), iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab13.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 2

            ElseIf Microsoft.VisualBasic.Left(strCode, 5) = "Tab14" Then
                'フォーカス対象が、Tab14ならば

                '複数指定を個々に分割する
                ReDim By(3)
                By = Split(strCode)

                'フォーカス対象を特定
                For i = 0 To UBound(By)
                    iFirst = InStr(By(i), "'")           'ラベルコントロールの特定部
                    strtmp = Mid(By(i), iFirst + 1)      'ラベルコントロール名のカラムを特定
                    iFind = InStr(strtmp, "'")           'テキストコントロール名の5桁を特定
                    strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)     '特定した情報からコントロール名を判定
                    Tab14.Controls.Find(strtmp, True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Next

                '先頭のコントロールに対してフォーカス設定
                iFirst = InStr(By(0), "'")             'ラベルコントロールの特定部
                strtmp = Mid(By(0), iFirst + 1)           'ラベルコントロール名のカラムを特定
                iFind = InStr(strtmp, "'")                  'テキストコントロール名の5桁を特定
                strtmp = Microsoft.VisualBasic.Left(strtmp, iFind - 1)             '特定した情報からコントロール名を判定
                Tab14.Controls.Find(strtmp, True)(0).Focus()                            'フォーカス設定

                TabStrip1.SelectedIndex = 3
            Else

                '複数指定を個々に分割する
                ReDim By(3)
                ' In this branch there is no quote parsing.
                By = Split(strCode)

                'フォーカス対象を特定
                For i = 0 To UBound(By)
                    ' Each space-separated item is used as a raw control name on the whole form,
                    ' so items here must not carry a tab prefix or quotes.
                    Me.Controls.Find(By(i), True)(0).BackColor = ColorTranslator.FromOle(&HE7E7E7)
                Next

                '先頭のコントロールに対してフォーカス設定
                Me.Controls.Find(By(0), True)(0).Focus()                             'フォーカス設定
            End If
        End If

        ' Leaving here keeps the normal path from falling through into ErrorHandle.
        Exit Function

        '****************************************************************************************

ErrorHandle:
        ' Err.Number and Err.Description describe the runtime error that triggered On Error GoTo.
        ' Any highlighting done before the failure is left in place.
        strMessage = "NEAG04(NEAG04_ColorSet関数)でエラーが発生しました。" & vbCr & vbCr _
                & " Code=" & CStr(Err.Number) & vbCr _
                & " Reason=" & Err.Description
        ' vbCritical plus vbOKOnly shows an error icon with a single OK button, and the box is
        ' titled with the form's caption.
        MsgBox(strMessage, vbCritical + vbOKOnly, Me.Text)
        Exit Function
    End Function

#End Region

#Region "処理"

    ''' <summary>
    ''' タイマー処理
    ''' </summary>
    ''' <param name="sender">コントロール</param>
    ''' <param name="e">既定のイベントパラメータ</param>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' BeginInvoke posts RefreshTimeStatus to the form's message queue and returns at once. The
        ' panel update therefore runs on the UI thread that owns the status bar.
        BeginInvoke(New InvokeDelegate(AddressOf RefreshTimeStatus))
    End Sub

    ''' <summary>
    ''' ステータスバーの時刻更新
    ''' </summary>
    Private Sub RefreshTimeStatus()
        '日付表示更新 
        If Me._NAGG04_stbStatusBar_Panel2.Text <> Date.Now.ToString("yyyy/MM/dd") Then
            ' The panel is written only when the formatted value differs, so on most ticks it is
            ' left untouched; the date text changes once a day. In a custom .NET format, "/" is
            ' replaced by the current culture's date separator.
            Me._NAGG04_stbStatusBar_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
        End If

        '時刻表示更新 
        If Me._NAGG04_stbStatusBar_Panel3.Text <> Date.Now.ToString("HH:mm") Then
            ' HH gives a 24-hour clock, so 13:05 rather than 1:05. With minute precision, this
            ' text changes at most once a minute however often Timer1 fires.
            Me._NAGG04_stbStatusBar_Panel3.Text = Date.Now.ToString("HH:mm")
        End If
    End Sub

    ''' <summary>
    ''' 検索ボタン押下時の処理
    ''' </summary>
    ''' <param name="sender">コントロール</param>
    ''' <param name="e">イベントパラメータ</param>
    Private Sub NEAG04_cmdSearch_Click(sender As Object, e As EventArgs) Handles NEAG04_cmdSearch.Click

        ' Any exception from the dialog, the display refresh or the selection resets is caught
        ' below and shown in a message box instead of leaving the handler.
        Try

            '検索ボタン押下

            '管理№を設定するための
            '被保険者台帳の選択画面を起動

            NEAG41.ShowDialog()
            ' ShowDialog blocks until NEAG41 closes, so g_intTeiseiInfKbn is read only after the
            ' dialog has finished. The dialog is then disposed and its reference cleared. A
            ' garbage collection is forced and pending finalizers are awaited before the form
            ' continues.
            NEAG41.Dispose()
            NEAG41 = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()

            '情報区分を判定
            If g_intTeiseiInfKbn = 2 Then

                'Enabled
                Call NEAG04_SetForeColor(False)
                'ラベル(デフォルト)
                Call NEAG04_ColorReset()
                'データの設定
                Call NEAG04_SetDisplayData()


                'コンボボックスのエラー対応
                Dim A As Control
                ' Only the value 2 triggers this refresh. After SetForeColor, ColorReset and
                ' SetDisplayData have run, every combo box showing "*" gets an empty selection at
                ' position 0. Controls are checked directly on the tab and one level inside a
                ' GroupBox; deeper nesting and other container types are not visited.
                For Each A In Me.Tab11.Controls
                    If TypeOf A Is ComboBox Then
                        If CType(A, ComboBox).Text = "*" Then
                            CType(A, ComboBox).SelectionStart = 0
                            CType(A, ComboBox).SelectionLength = 0
                        End If
                    End If

                    If TypeOf A Is GroupBox Then
                        Dim B As Control
                        For Each B In CType(A, GroupBox).Controls
                            If TypeOf B Is ComboBox Then
                                If CType(B, ComboBox).Text = "*" Then
                                    CType(B, ComboBox).SelectionStart = 0
                                    CType(B, ComboBox).SelectionLength = 0
                                End If

                            End If
                        Next B
                    End If
                Next A
                ' Same combo-box pass for Tab12; the two loops below repeat it for Tab13 and
                ' Tab14.
                For Each A In Me.Tab12.Controls
                    If TypeOf A Is ComboBox Then
                        If CType(A, ComboBox).Text = "*" Then
                            CType(A, ComboBox).SelectionStart = 0
                            CType(A, ComboBox).SelectionLength = 0
                        End If
                    End If

                    If TypeOf A Is GroupBox Then
                        Dim B As Control
                        For Each B In CType(A, GroupBox).Controls
                            If TypeOf B Is ComboBox Then
                                If CType(B, ComboBox).Text = "*" Then
                                    CType(B, ComboBox).SelectionStart = 0
                                    CType(B, ComboBox).SelectionLength = 0
                                End If

                            End If
                        Next B
                    End If
                Next A
                For Each A In Me.Tab13.Controls
                    If TypeOf A Is ComboBox Then
                        If CType(A, ComboBox).Text = "*" Then
                            CType(A, ComboBox).SelectionStart = 0
                            CType(A, ComboBox).SelectionLength = 0
                        End If
                    End If

                    If TypeOf A Is GroupBox Then
                        Dim B As Control
                        For Each B In CType(A, GroupBox).Controls
                            If TypeOf B Is ComboBox Then
                                If CType(B, ComboBox).Text = "*" Then
                                    CType(B, ComboBox).SelectionStart = 0
                                    CType(B, ComboBox).SelectionLength = 0
                                End If

                            End If
                        Next B
                    End If
                Next A
                For Each A In Me.Tab14.Controls
                    If TypeOf A Is ComboBox Then
                        If CType(A, ComboBox).Text = "*" Then
                            CType(A, ComboBox).SelectionStart = 0
                            CType(A, ComboBox).SelectionLength = 0
                        End If
                    End If

                    If TypeOf A Is GroupBox Then
                        Dim B As Control
                        For Each B In CType(A, GroupBox).Controls
                            If TypeOf B Is ComboBox Then
                                If CType(B, ComboBox).Text = "*" Then
                                    CType(B, ComboBox).SelectionStart = 0
                                    CType(B, ComboBox).SelectionLength = 0
                                End If

                            End If
                        Next B
                    End If
                Next A
                'テキストボックスのエラー対応
                Me.NEAG04_txtHiHKNNo.SelectionLength = 0
                ' Each listed text box ends with a zero-length selection at position 0, so no text
                ' appears selected after the data is filled in. Setting length before start, or
                ' start before length, leaves the same result.
                Me.NEAG04_txtHiHKNNo.SelectionStart = 0
                Me.NEAG04_txtKiSaiHKNNo.SelectionStart = 0
                Me.NEAG04_txtKiSaiHKNNo.SelectionLength = 0
                Me.Tab11.NEAG04_txtHiHKNKaNa.SelectionLength = 0
                Me.Tab11.NEAG04_txtHiHKNKaNa.SelectionStart = 0
                Me.Tab12.NEAG04_txtHMNGNDGK.SelectionLength = 0
                Me.Tab12.NEAG04_txtHMNGNDGK.SelectionStart = 0
                Me.Tab12.NEAG04_txtTNKGNDGK.SelectionLength = 0
                Me.Tab12.NEAG04_txtTNKGNDGK.SelectionStart = 0
                Me.Tab12.NEAG04_txtHYJNFTNGK.SelectionLength = 0
                Me.Tab12.NEAG04_txtHYJNFTNGK.SelectionStart = 0
                Me.Tab12.NEAG04_txtRiYoKYFRIT.SelectionLength = 0
                Me.Tab12.NEAG04_txtRiYoKYFRIT.SelectionStart = 0
                Me.Tab12.NEAG04_txtRJNSiCyoSNNo.SelectionLength = 0
                Me.Tab12.NEAG04_txtRJNSiCyoSNNo.SelectionStart = 0
                Me.Tab12.NEAG04_txtRJNJuKyuNo.SelectionLength = 0
                Me.Tab12.NEAG04_txtRJNJuKyuNo.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokSyokugenGak.SelectionLength = 0
                ' Tab13 sets all lengths first and then all starts, which ends in the same state
                ' as the paired assignments on the other tabs.
                Me.Tab13.NEAG04_txtTokUniKoGenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokUniJunGenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokJurTokGenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokJurRouGenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokTatoGenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtFukuKeigenRt.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokSyokugenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokUniKoGenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokUniJunGenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokJurTokGenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokJurRouGenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokTatoGenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtFukuKeigenRt.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokSyokugenGakTan.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokSin2GenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokSin3GenGak.SelectionLength = 0
                Me.Tab13.NEAG04_txtTokSyokugenGakTan.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokSin2GenGak.SelectionStart = 0
                Me.Tab13.NEAG04_txtTokSin3GenGak.SelectionStart = 0
                Me.Tab14.NEAG04_txtKOKIHKNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtKOKIHKNNo.SelectionStart = 0
                Me.Tab14.NEAG04_txtKOKIHIHKNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtKOKIHIHKNNo.SelectionStart = 0
                Me.Tab14.NEAG04_txtKNPHKNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtKNPHKNNo.SelectionStart = 0
                Me.Tab14.NEAG04_txtKNPHIHKNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtKNPHIHKNNo.SelectionStart = 0
                Me.Tab14.NEAG04_txtKNPKJNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtKNPKJNNo.SelectionStart = 0
                Me.Tab14.NEAG04_txtSisetuHKNNo.SelectionLength = 0
                Me.Tab14.NEAG04_txtSisetuHKNNo.SelectionStart = 0


                ' Moving the flag to 3 means a later click skips this whole block unless something
                ' sets the flag back to exactly 2.
                g_intTeiseiInfKbn = 3
            End If

        Catch ex As Exception

            Dim usrmsg As String
            Dim Buttons As MessageBoxButtons = MessageBoxButtons.OK
            Dim Icon As MessageBoxIcon = MessageBoxIcon.Error    'アイコン

            ' Inside a Catch block, Err.Number and Err.Description are filled from the caught
            ' exception. GAMEN_ID is placed before the handler name in the message.
            usrmsg = String.Format("{0}({1}関数)でエラーが発生しました。" + vbCrLf + vbCrLf _
                            + " Code={2}" + vbCrLf _
                            + " Reason={3}", GAMEN_ID, "NEAG04_cmdSearch_Click", Err.Number, Err.Description)

            MessageBox.Show(usrmsg, Me.Text, Buttons, Icon)

        End Try

    End Sub

#End Region

End Class
