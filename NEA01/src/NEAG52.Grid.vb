' Drives the NEAG52 spread grid on sheet 0: reading cells by 1-based position, resetting the grid
' to a fixed 27-column layout with one blank row, rewriting date cells as focus moves, and filling
' code columns from typed keys. Date cells in columns 0, 5 and 6 are expanded from a short entry
' code into era-name text when the cursor leaves them. They are cut back to the short code when
' the cursor enters them. The key handler builds codes in the shared strCode buffer, and the leave
' handler clears that buffer for columns 1 and 3, so the two handlers must stay in step. The
' shared era list g_arrNengou is refilled from g_strNengou by the leave handler and read by
' NEAG52_FormatGYMD. NEAG52_FormatYMD and NEAG52_FormatGYMD convert between era text and Western
' digit strings.
Option Strict Off
Option Explicit On
Partial Friend Class NEAG52
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' スプレッドから値取得
    ''' </summary>
    ''' <param name="intRow">スプレッドの行番号</param>
    ''' <param name="intCol">スプレッドの列番号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NEAG52_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String

        ' Both arguments are 1-based and are reduced by one to address the 0-based cells, so (1,
        ' 1) reads the top-left cell. The cell text is trimmed before it is returned.
        On Error GoTo Err_Renamed
        NEAG52_GetMatrixValue = Trim(NEAG52_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)
        Exit Function
' On an error, the error code and reason are shown, and the function returns without assigning a
' result.
Err_Renamed:
        MsgBox("NEAG52(NEAG52_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                " Code=" & Err.Number & vbCrLf & _
                " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Function

    ''' <summary>
    ''' 条件書クリアボタンクリックイベント
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub NEAG52_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG52_cmdReset.Click
        ' These counters are Object, so the loop arithmetic below is late bound, which Option
        ' Strict Off allows.
        Dim w_iRow As Object
        Dim w_iCol As Object
        On Error GoTo Err_Renamed
        ' 背景色初期化
        For w_iRow = 0 To NEAG52_vaSp.Sheets(0).RowCount - 1 Step 1
            ' The counter runs from 1 to ColumnCount and is used minus one, so it covers column
            ' indexes 0 to ColumnCount - 1.
            For w_iCol = 1 To NEAG52_vaSp.Sheets(0).ColumnCount Step 1
                With NEAG52_vaSp.Sheets(0)
                    ' The OLE colour &HFFFFFF is white. The repaint runs before the column and row
                    ' counts are reset, so it covers every cell of the grid as it stood before the
                    ' reset.
                    .Cells(w_iRow, (w_iCol - 1)).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next
        Next

        ' The layout is fixed at 27 columns, indexes 0 to 26. The date handling (0, 5, 6) and code
        ' handling (1, 3) in the event handlers below depend on these positions.
        With NEAG52_vaSp.Sheets(0)
            ' スプレッドの初期化
            '列数を27個に設定する
            .ColumnCount = 27

            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Columns(1).Width = 85
            .ColumnHeader.Cells(0, 1).Value = "異動区分"
            .Columns(2).Width = 85
            .ColumnHeader.Cells(0, 2).Value = "証記載" & vbCrLf & "保険者番号"
            .Columns(3).Width = 150
            .ColumnHeader.Cells(0, 3).Value = "サービス種類"
            .Columns(4).Width = 100
            .ColumnHeader.Cells(0, 4).Value = "サービス" & vbCrLf & "項目コード"
            .Columns(5).Width = 120
            .ColumnHeader.Cells(0, 5).Value = "適用開始年月"
            .Columns(6).Width = 120
            .ColumnHeader.Cells(0, 6).Value = "適用終了年月"
            .Columns(7).Width = 460
            .ColumnHeader.Cells(0, 7).Value = "サービス名称"
            .Columns(8).Width = 60
            .ColumnHeader.Cells(0, 8).Value = "単位数"
            .Columns(9).Width = 145
            .ColumnHeader.Cells(0, 9).Value = "算定単位"
            .Columns(10).Width = 85
            .ColumnHeader.Cells(0, 10).Value = "制限日数" & vbCrLf & "・回数"
            .Columns(11).Width = 145
            .ColumnHeader.Cells(0, 11).Value = "算定回数" & vbCrLf & "制限期間"
            .Columns(12).Width = 230
            .ColumnHeader.Cells(0, 12).Value = "支給限度額対象区分"
            .Columns(13).Width = 60
            .ColumnHeader.Cells(0, 13).Value = "給付率"
            .Columns(14).Width = 60
            .ColumnHeader.Cells(0, 14).Value = "利用者" & vbCrLf & "負担額"
            .Columns(15).Width = 120
            .ColumnHeader.Cells(0, 15).Value = "事業対象者" & vbCrLf & "実施区分"
            .Columns(16).Width = 120
            .ColumnHeader.Cells(0, 16).Value = "要支援１受給者" & vbCrLf & "実施区分"
            .Columns(17).Width = 120
            .ColumnHeader.Cells(0, 17).Value = "要支援２受給者" & vbCrLf & "実施区分"
            .Columns(18).Width = 120
            .ColumnHeader.Cells(0, 18).Value = "要介護１受給者" & vbCrLf & "実施区分"
            .Columns(19).Width = 120
            .ColumnHeader.Cells(0, 19).Value = "要介護２受給者" & vbCrLf & "実施区分"
            .Columns(20).Width = 120
            .ColumnHeader.Cells(0, 20).Value = "要介護３受給者" & vbCrLf & "実施区分"
            .Columns(21).Width = 120
            .ColumnHeader.Cells(0, 21).Value = "要介護４受給者" & vbCrLf & "実施区分"
            .Columns(22).Width = 120
            .ColumnHeader.Cells(0, 22).Value = "要介護５受給者" & vbCrLf & "実施区分"
            .Columns(23).Width = 120
            .ColumnHeader.Cells(0, 23).Value = "運動器機能" & vbCrLf & "向上体制"
            .Columns(24).Width = 150
            .ColumnHeader.Cells(0, 24).Value = "栄養マネジメント" & vbCrLf & "（改善）体制"
            .Columns(25).Width = 120
            .ColumnHeader.Cells(0, 25).Value = "口腔機能" & vbCrLf & "向上体制"
            .Columns(26).Width = 120
            .ColumnHeader.Cells(0, 26).Value = "事業所評価" & vbCrLf & "加算"
        End With

        With NEAG52_vaSp.Sheets(0)
            ' 画面の内容を全てクリア
            .RowCount = 1
            .Cells(0, 0).Text = ""
            .Cells(0, 1).Text = ""
            .Cells(0, 2).Text = ""
            .Cells(0, 3).Text = ""
            .Cells(0, 4).Text = ""
            .Cells(0, 5).Text = ""
            .Cells(0, 6).Text = ""
            .Cells(0, 7).Text = ""
            .Cells(0, 8).Text = ""
            .Cells(0, 9).Text = ""
            .Cells(0, 10).Text = ""
            .Cells(0, 11).Text = ""
            .Cells(0, 12).Text = ""
            .Cells(0, 13).Text = ""
            .Cells(0, 14).Text = ""
            .Cells(0, 15).Text = ""
            .Cells(0, 16).Text = ""
            .Cells(0, 17).Text = ""
            .Cells(0, 18).Text = ""
            .Cells(0, 19).Text = ""
            .Cells(0, 20).Text = ""
            .Cells(0, 21).Text = ""
            .Cells(0, 22).Text = ""
            .Cells(0, 23).Text = ""
            .Cells(0, 24).Text = ""
            .Cells(0, 25).Text = ""
            .Cells(0, 26).Text = ""
        End With
        Exit Sub

' Any failure during the reset is reported with its code and reason, and the grid may be left
' partly reset.
Err_Renamed:
        MsgBox("NEAG52(NEAG52_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                " Code=" & Err.Number & vbCrLf & _
                " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' スプレッドセルを抜けるイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub NEAG52_vaSp_LeaveCell(ByVal sender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG52_vaSp.LeaveCell
        On Error GoTo Err_Renamed

        Dim w_strDate As String
        Dim w_strMsg As String
        Dim w_strSayoubi As String
        Dim w_strDateData As String
        Dim w_iIndexCnt As Integer

        ' Column and Row give the cell being left, and NewColumn and NewRow give the cell being
        ' entered. Leaving expands a short entry into era text, and entering shrinks it back, so
        ' the user always edits the short form.
        If eventArgs.Column = 0 Then

            ' Only a 7-character text is expanded here. Its first character selects an era entry,
            ' and the next six characters give two digits each for year, month and day.
            With NEAG52_vaSp.Sheets(0)

                ' デフォルトで和暦年月日が間違えていた限りの処理
                If Len(CStr(.Cells(eventArgs.Row, 0).Text)) = 7 Then

                    w_strDate = CStr(.Cells(eventArgs.Row, 0).Text)

                    '和暦情報を格納
                    g_arrNengou = Split(g_strNengou, "/")

                    ' g_arrNengou is shared state and is rebuilt from g_strNengou before each
                    ' scan. NEAG52_FormatGYMD reads the same array without rebuilding it.
                    For w_iIndexCnt = 0 To UBound(g_arrNengou)
                        '年号がマッチしたら和暦表記に変換
                        If Strings.Left(w_strDate, 1) = Strings.Left(g_arrNengou(w_iIndexCnt), 1) Then

                            ' For example, "X050401" and an era entry E whose first character is
                            ' "X" give E & "05年04月01日".
                            w_strSayoubi = g_arrNengou(w_iIndexCnt) & Mid(w_strDate, 2, 2) & "年" & Mid(w_strDate, 4, 2) & "月" & Strings.Right(w_strDate, 2) & "日"

                            ' The first two characters of the built text are dropped before
                            ' IsDate_Check. The first entry that passes wins. If none passes, the
                            ' cell keeps what the user typed.
                            If IsDate_Check(Strings.Right(w_strSayoubi, Len(w_strSayoubi) - 2)) = True Then
                                .Cells(eventArgs.Row, 0).Text = w_strSayoubi
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        End If

        ' The original text is kept so that it can be restored whenever the shortening below does
        ' not give exactly the expected length.
        If eventArgs.NewColumn = 0 Then
            With NEAG52_vaSp.Sheets(0)

                If .Cells(eventArgs.NewRow, 0).Text <> "" Then

                    '後処理で使用
                    w_strSayoubi = NEAG52_vaSp.Sheets(0).Cells(eventArgs.NewRow, 0).Text

                    '手入力で西暦で入ってくることを考慮
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 0).Text, 3, Len(.Cells(eventArgs.NewRow, 0).Text) - 1), "yyyy/MM/dd")) Then

                        ' The short form is the first character plus two-character slices starting
                        ' at positions 5, 8 and 11. Mid returns shorter slices on short text.
                        w_strDateData = Strings.Left(.Cells(eventArgs.NewRow, 0).Text, 1) & Mid(.Cells(eventArgs.NewRow, 0).Text, 5, 2) & Mid(.Cells(eventArgs.NewRow, 0).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 0).Text, 11, 2)

                        ' The length is 7 only when all three slices are full, which needs a text
                        ' of at least 12 characters. Otherwise the cell gets back its original
                        ' text.
                        If Len(w_strDateData) = 7 Then
                            .Cells(eventArgs.NewRow, 0).Text = w_strDateData
                        Else
                            .Cells(eventArgs.NewRow, 0).Text = w_strSayoubi
                        End If

                    Else
                        ' When the text from the third character on is not a date, the original
                        ' text is written back, so the cell is unchanged.
                        .Cells(eventArgs.NewRow, 0).Text = w_strSayoubi
                    End If

                End If
            End With
        End If

        ' Year-month column: the same expansion as column 0, but for a 5-character entry of one
        ' selector character and two digits each for year and month.
        If eventArgs.Column = 5 Then

            With NEAG52_vaSp.Sheets(0)

                ' デフォルトで和暦年月が間違えていた限りの処理
                If Len(CStr(.Cells(eventArgs.Row, 5).Text)) = 5 Then

                    w_strDate = CStr(.Cells(eventArgs.Row, 5).Text)

                    '和暦情報を格納
                    g_arrNengou = Split(g_strNengou, "/")

                    For w_iIndexCnt = 0 To UBound(g_arrNengou)
                        '年号がマッチしたら和暦表記に変換
                        If Strings.Left(w_strDate, 1) = Strings.Left(g_arrNengou(w_iIndexCnt), 1) Then

                            ' For example, "X0504" and an era entry E starting with "X" give E &
                            ' "05年04月". The same two-character drop is applied before the date
                            ' check.
                            w_strSayoubi = g_arrNengou(w_iIndexCnt) & Mid(w_strDate, 2, 2) & "年" & Mid(w_strDate, 4, 2) & "月"

                            If IsDate_Check(Strings.Right(w_strSayoubi, Len(w_strSayoubi) - 2)) = True Then
                                .Cells(eventArgs.Row, 5).Text = w_strSayoubi
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        End If

        ' Entering the year-month cell uses the same slice positions as column 0 but expects a
        ' 5-character result.
        If eventArgs.NewColumn = 5 Then
            With NEAG52_vaSp.Sheets(0)

                If .Cells(eventArgs.NewRow, 5).Text <> "" Then

                    '後処理で使用
                    w_strSayoubi = .Cells(eventArgs.NewRow, 5).Text

                    '手入力で西暦で入ってくることを考慮
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 5).Text, 3, Len(.Cells(eventArgs.NewRow, 5).Text) - 1), "yyyy/MM/dd")) Then

                        w_strDateData = Strings.Left(.Cells(eventArgs.NewRow, 5).Text, 1) & Mid(.Cells(eventArgs.NewRow, 5).Text, 5, 2) & Mid(.Cells(eventArgs.NewRow, 5).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 5).Text, 11, 2)

                        ' A 5-character result needs the slices at positions 5 and 8 to be full
                        ' and the slice at 11 to be empty, which is true only for a text of 9 or
                        ' 10 characters.
                        If Len(w_strDateData) = 5 Then
                            .Cells(eventArgs.NewRow, 5).Text = w_strDateData
                        Else
                            .Cells(eventArgs.NewRow, 5).Text = w_strSayoubi
                        End If

                    Else
                        .Cells(eventArgs.NewRow, 5).Text = w_strSayoubi
                    End If

                End If
            End With

        End If

        ' End-month column: handled the same way as column 5, on leaving and on entering.
        If eventArgs.Column = 6 Then
            With NEAG52_vaSp.Sheets(0)

                ' デフォルトで和暦年月が間違えていた限りの処理
                If Len(CStr(.Cells(eventArgs.Row, 6).Text)) = 5 Then

                    w_strDate = CStr(.Cells(eventArgs.Row, 6).Text)

                    '和暦情報を格納
                    g_arrNengou = Split(g_strNengou, "/")

                    For w_iIndexCnt = 0 To UBound(g_arrNengou)
                        '年号がマッチしたら和暦表記に変換
                        If Strings.Left(w_strDate, 1) = Strings.Left(g_arrNengou(w_iIndexCnt), 1) Then

                            w_strSayoubi = g_arrNengou(w_iIndexCnt) & Mid(w_strDate, 2, 2) & "年" & Mid(w_strDate, 4, 2) & "月"

                            If IsDate_Check(Strings.Right(w_strSayoubi, Len(w_strSayoubi) - 2)) = True Then
                                .Cells(eventArgs.Row, 6).Text = w_strSayoubi
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        End If

        If eventArgs.NewColumn = 6 Then
            With NEAG52_vaSp.Sheets(0)

                If .Cells(eventArgs.NewRow, 6).Text <> "" Then

                    '後処理で使用
                    w_strSayoubi = .Cells(eventArgs.NewRow, 6).Text

                    '手入力で西暦で入ってくることを考慮
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 6).Text, 3, Len(.Cells(eventArgs.NewRow, 6).Text) - 1), "yyyy/MM/dd")) Then

                        w_strDateData = Strings.Left(.Cells(eventArgs.NewRow, 6).Text, 1) & Mid(.Cells(eventArgs.NewRow, 6).Text, 5, 2) & Mid(.Cells(eventArgs.NewRow, 6).Text, 8, 2) & Mid(.Cells(eventArgs.NewRow, 6).Text, 11, 2)

                        If Len(w_strDateData) = 5 Then
                            .Cells(eventArgs.NewRow, 6).Text = w_strDateData
                        Else
                            .Cells(eventArgs.NewRow, 6).Text = w_strSayoubi
                        End If

                    Else
                        .Cells(eventArgs.NewRow, 6).Text = w_strSayoubi
                    End If

                End If
            End With

        End If

        ' Leaving either code column empties the shared key buffer, so the next typing in column 1
        ' or 3 starts fresh.
        If eventArgs.Column = 1 Or eventArgs.Column = 3 Then
            strCode = ""
        End If


        Exit Sub
' Any failure in the date rewriting is reported with its code and reason, and the remaining steps
' are skipped.
Err_Renamed:
        w_strMsg = "NEAG52(NEAG52_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & Err.Number & vbCrLf & _
                    " Reason=" & Err.Description
        MsgBox(w_strMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' スプレッドのキーが押されるイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub NEAG52_vaSp_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG52_vaSp.KeyPress

        ' Flag records whether any list entry matched the typed keys. At most one of the two
        ' column blocks below can run for one key.
        Dim CodeCount As Integer
        Dim Flag As Boolean
        Dim strMsg As String

        On Error GoTo ErrorHandler

        Flag = False

        'コードＣＨｋ
        iCount = iCount + 1

        ' iCount was raised for every key press in the grid, in any column, and its parity is used
        ' below.
        With NEAG52_vaSp.Sheets(0)
            'サービス種類時
            If .ActiveColumnIndex = 3 Then

                ' When the service-type cell already has text, a key that leaves iCount even is
                ' ignored entirely, and strCode is not changed.
                If Trim(NEAG52_vaSp.Sheets(0).ActiveCell.Text) <> "" And iCount Mod 2 = 0 Then
                    Exit Sub
                End If

                ' A buffer of three or more characters is cut to its last character before the new
                ' key is appended. Keys 1, 2, 3, 4 give "1", "12", "123", then "34".
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If

                strCode = strCode & eventArgs.KeyChar

                ' The first two buffer characters are compared with the first two of each
                ' arrSvcesr entry. A one-character buffer such as "1" can only equal an entry of
                ' one character. There is no early exit, so the last matching entry is written.
                For CodeCount = 0 To UBound(arrSvcesr)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSvcesr(CodeCount), 2) Then
                        .Cells(.ActiveRowIndex, 3).Text = arrSvcesr(CodeCount)
                        Flag = True
                    End If
                Next

                ' With no match, the cell text is assigned back to itself, so the cell keeps its
                ' text.
                If Flag = False Then
                    .Cells(.ActiveRowIndex, 3).Text = .Cells(.ActiveRowIndex, 3).Text
                End If
            End If
        End With

        With NEAG52_vaSp.Sheets(0)
            '異動区分時
            If .ActiveColumnIndex = 1 Then

                ' Change-type column: the buffer keeps at most one earlier key, so a buffer of two
                ' or more characters is cut to its last character.
                If Len(strCode) > 1 Then
                    strCode = Strings.Right(strCode, 1)
                End If

                strCode = strCode & eventArgs.KeyChar

                ' The buffer keeps at most one earlier key before the new one; its last character,
                ' the key just typed, is matched against the first character of each arrIdokbn
                ' entry. Keys 2, 3 give "2", "23", which match on 2, then 3. The last matching
                ' entry wins here too.
                For CodeCount = 0 To UBound(arrIdokbn)
                    If Strings.Right(strCode, 1) = Strings.Left(arrIdokbn(CodeCount), 1) Then
                        .Cells(.ActiveRowIndex, 1).Text = arrIdokbn(CodeCount)
                        Flag = True
                    End If
                Next

                If Flag = False Then
                    .Cells(.ActiveRowIndex, 1).Text = .Cells(.ActiveRowIndex, 1).Text
                End If
            End If
        End With

        Exit Sub
ErrorHandler:
        strMsg = "NEAG52(NEAG52_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & Err.Number & vbCrLf & _
                    " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' 西暦日付を渡され、和暦の年月日にして返してくる
    ''' </summary>
    ''' <param name="strDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NEAG52_FormatYMD(ByRef strDate As String) As String

        Dim w_strYMD As String

        ' The function turns era text into a Western digit string, the reverse of
        ' NEAG52_FormatGYMD. The first two characters are dropped, and the rest is handed to
        ' NEAG00.FormatDate.
        NEAG52_FormatYMD = ""

        '日付初期値なら処理を抜ける
        If String.Equals(strDate, g_strInit) Then
            ' The initial-date marker g_strInit passes through unchanged.
            NEAG52_FormatYMD = g_strInit
            Exit Function
        End If

        ' A 10-character text is treated as year and month, and any other length as a full date.
        If strDate.Length = 10 Then
            '日付変換
            w_strYMD = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM")
            ' The part before the first "/" is joined to the two characters after it. For example,
            ' "2023/04" gives "202304". With no "/", Left is given length -1 and raises an error,
            ' and there is no handler here to catch it.
            NEAG52_FormatYMD = Strings.Left(w_strYMD, InStr(w_strYMD, "/") - 1) & Mid(w_strYMD, InStr(w_strYMD, "/") + 1, 2)
        Else
            '日付変換
            w_strYMD = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM/dd")
            ' The year, the month after the first "/", and the last two characters are joined. For
            ' example, "2023/04/01" gives "20230401".
            NEAG52_FormatYMD = Strings.Left(w_strYMD, InStr(w_strYMD, "/") - 1) & Mid(w_strYMD, InStr(w_strYMD, "/") + 1, 2) & Strings.Right(w_strYMD, 2)
        End If
    End Function

    ''' <summary>
    ''' 西暦日付を渡され、和暦の年月日にして返してくる
    ''' </summary>
    ''' <param name="strDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function NEAG52_FormatGYMD(ByVal strDate As String) As String

        Dim w_strWareki As String
        Dim w_strCser As String
        Dim w_iCnt As Integer

        ' Only 8-digit (yyyyMMdd) and 6-digit (yyyyMM) inputs are converted. Any other length
        ' returns an empty string.
        NEAG52_FormatGYMD = ""

        ' The initial-date marker g_strInit is returned unchanged, the same as in
        ' NEAG52_FormatYMD.
        If String.Equals(strDate, g_strInit) Then
            NEAG52_FormatGYMD = g_strInit
            Exit Function
        End If

        '西暦年月日　を　和暦に変換
        If strDate.Length = 8 Then
            ' Slashes are inserted before formatting. For example, "20230401" becomes
            ' "2023/04/01", which is then formatted with the era pattern.
            w_strWareki = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5, 2) & "/" & Mid(strDate, 7, 2)
            w_strCser = NEAG00.FormatDate(w_strWareki, "gggee年mm月dd日")

            '年号を検索
            For w_iCnt = 0 To UBound(g_arrNengou)
                '年号がマッチしたら続行
                If Strings.Left(w_strCser, 2) = Strings.Right(g_arrNengou(w_iCnt), 2) Then
                    ' The first two characters of the formatted text are compared with the last
                    ' two of each g_arrNengou entry, and on a match they are replaced by the whole
                    ' entry.
                    w_strCser = g_arrNengou(w_iCnt) & Mid(w_strCser, 3)

                    ' The loop has no exit, and w_strCser stays changed after a match, so later
                    ' entries are compared against the rewritten text. The result is set only when
                    ' the text minus its first two characters passes IsDate.
                    If IsDate(Strings.Right(w_strCser, Len(w_strCser) - 2)) = True Then
                        NEAG52_FormatGYMD = w_strCser
                    End If
                End If
            Next

        ElseIf strDate.Length = 6 Then
            ' For year and month only, "202304" becomes "2023/04" before formatting, and the era
            ' lookup works the same way as for a full date.
            w_strWareki = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5, 2)
            w_strCser = NEAG00.FormatDate(w_strWareki, "gggee年mm月")

            '年号を検索
            For w_iCnt = 0 To UBound(g_arrNengou)
                '年号がマッチしたら続行
                If Strings.Left(w_strCser, 2) = Strings.Right(g_arrNengou(w_iCnt), 2) Then
                    w_strCser = g_arrNengou(w_iCnt) & Mid(w_strCser, 3)

                    If IsDate(Strings.Right(w_strCser, Len(w_strCser) - 2)) = True Then
                        NEAG52_FormatGYMD = w_strCser
                    End If
                End If
            Next
        End If
    End Function
End Class
