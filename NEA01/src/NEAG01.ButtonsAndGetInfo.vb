' Handles input on the NEAG01 form: its combo boxes, its grid of entry lines, the reset and close
' buttons, and filling the form from the recipient ledger. When the user leaves the insured-number
' box, NEAG01_GetInfo looks up that number in D5311_受給者台帳 over the HCAJ connection and returns the
' name, birth date, sex, care-level code and certification start and end dates by reference. The
' leave handler then turns each yyyymmdd date into era, year and month combo texts using
' NEAG00.FormatDate and g_arrNengou. The grid (NEAG01_vaSp) is capped at 98 rows, and its
' LeaveCell handler fills column 1 from the code typed in column 0. Reset rebuilds the sex and
' situation lists and cuts the grid back to one blank row of five columns.
Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Friend Class NEAG01
    Inherits System.Windows.Forms.Form

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboEndGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Selecting all the text on every key release means the next key typed replaces the whole
        ' entry instead of adding to it; an empty box is left alone.
        If Len(NEAG01_cboEndGG.Text) > 0 Then
            NEAG01_cboEndGG.SelectionStart = 0
            NEAG01_cboEndGG.SelectionLength = Len(NEAG01_cboEndGG.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboSex_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSex.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG01_cboSex.Text) > 0 Then
            NEAG01_cboSex.SelectionStart = 0
            NEAG01_cboSex.SelectionLength = Len(NEAG01_cboSex.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboSituation_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSituation.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Unlike the other combo handlers, this one selects nothing when the text is a single
        ' character, only from two characters on.
        If Len(NEAG01_cboSituation.Text) > 1 Then
            NEAG01_cboSituation.SelectionStart = 0
            NEAG01_cboSituation.SelectionLength = Len(NEAG01_cboSituation.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboStartFGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG01_cboStartFGG.Text) > 0 Then
            NEAG01_cboStartFGG.SelectionStart = 0
            NEAG01_cboStartFGG.SelectionLength = Len(NEAG01_cboStartFGG.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboStartGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG01_cboStartGG.Text) > 0 Then
            NEAG01_cboStartGG.SelectionStart = 0
            NEAG01_cboStartGG.SelectionLength = Len(NEAG01_cboStartGG.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cboSYOGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG01_cboSYOGG.Text) > 0 Then
            NEAG01_cboSYOGG.SelectionStart = 0
            NEAG01_cboSYOGG.SelectionLength = Len(NEAG01_cboSYOGG.Text)
        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cmdAddLine.Click
        On Error GoTo LABEL_PROC_ERR
        With NEAG01_vaSp.Sheets(0)


            ' The cap is checked before adding, so with 97 rows one more may be added to reach 98,
            ' and at 98 only the message is shown.
            If NEAG01_vaSp.Sheets(0).RowCount < 98 Then
                .RowCount = .RowCount + 1

                ' After the increment the new row's index is RowCount - 1, so columns 2 and 3 of
                ' that row get the combo cell types cmbJGYKType and cmbSvcesrType, which earlier
                ' rows were given the same way.
                .Cells(.RowCount - 1, 2).CellType = cmbJGYKType
                .Cells(.RowCount - 1, 3).CellType = cmbSvcesrType

            Else
                MsgBox("レコード数が最大限の98件を超えています。", MsgBoxStyle.Critical, Me.Text)
            End If
        End With
        Exit Sub


LABEL_PROC_ERR:
        Dim strerror As String = "NEAG01(NEAG01_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strerror, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.4削除
    '***************************************
    Private Sub NEAG01_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cmdDelLine.Click
        On Error GoTo LABEL_PROC_ERR
        With NEAG01_vaSp.Sheets(0)

            ' At least one row always stays, because deletion is offered only while there is more
            ' than one row; the row removed is the active one, and only after the user answers
            ' Yes.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), Me.Text) = MsgBoxResult.Yes Then
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With
        Exit Sub


LABEL_PROC_ERR:
        Dim strerror As String = "NEAG01(NEAG01_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strerror, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cmdEnd.Click
        On Error GoTo LABEL_PROC_ERR
        ' The form is disposed and closed first; only then is NEAG00 made visible again, returning
        ' the user to that form.
        MyBase.Dispose()
        Me.Close()
        NEAG00.Visible = True
        Exit Sub

LABEL_PROC_ERR:
        Dim strerror As String = "NEA01(NEAG01_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strerror, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.4
    '***************************************
    Public Sub NEAG01_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
        On Error GoTo LABEL_PROC_ERR

        ' Both arguments are stored as given in form-level fields, with no check on their content.
        m_strTblCreateDate = strCreateDate
        m_strTranskbn = strTranskbn

        Exit Sub

LABEL_PROC_ERR:
        Dim strerror As String = "NEAG01(NEAG01_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strerror, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cmdReset.Click
        On Error GoTo LABEL_PROC_ERR

        '取消チェックボックス
        _NEAG01_optMode_0.Checked = True

        '旧開始月コンボボックス
        NEAG01_cboSYOGG.Text = ""
        ' The old-start era, year and month combos are cleared together, so no partial date is
        ' left behind.
        NEAG01_cboSYOYY.Text = ""
        NEAG01_cboSYOMM.Text = ""

        '被保険者番号
        NEAG01_txtHokenNo.Text = ""
        NEAG01_txtHihokenNo.Text = ""

        '被保険者氏名
        NEAG01_lblNameText.Text = ""

        '開始月コンボボックス
        NEAG01_cboStartGG.Text = ""
        NEAG01_cboStartYY.Text = ""
        NEAG01_cboStartMM.Text = ""
        NEAG01_cboStartDD.Text = ""

        '最初適用開始
        NEAG01_cboStartFGG.Text = ""
        NEAG01_cboStartFYY.Text = ""
        NEAG01_cboStartFMM.Text = ""

        '終了月コンボボックス
        NEAG01_cboEndGG.Text = ""
        NEAG01_cboEndYY.Text = ""
        NEAG01_cboEndMM.Text = ""

        '金額
        NEAG01_txtMoney.Text = ""

        '（居宅支援事業所）をリセット
        NEAG01_txtSenmoninNo.Text = ""
        '（居宅介護支援事業所）をリセット
        NEAG01_txtItakuJigyosyoNo.Text = ""
        '（居宅介護支援事業所）をリセット
        NEAG01_txtItakuSenmoninNo.Text = ""

        ''性別コンボボックス
        NEAG01_cboSex.Items.Clear()
        NEAG01_cboSex.Items.Add("1:男")
        NEAG01_cboSex.Items.Add("2:女")
        NEAG01_cboSex.Text = ""

        ''状態コンボボックス
        NEAG01_cboSituation.Items.Clear()
        ' Each element of the array from NEA_GetEntryDBInfo(1) becomes one item, in array order.
        ' The leave handler later matches a code against the text before the colon in an item's
        ' first two characters, so the items are expected to start with that code and a colon.
        Dim arrTempData() As String = NEA_GetEntryDBInfo(1)
        For i = 0 To UBound(arrTempData, 1)
            NEAG01_cboSituation.Items.Add(arrTempData(i))
        Next
        NEAG01_cboSituation.Text = ""

        ' Setting RowCount to 1 drops every added row, so the grid ends up in the same state as a
        ' fresh form: one empty row of five columns with fixed widths.
        With NEAG01_vaSp.Sheets(0)
            .ColumnCount = 5
            .RowCount = 1
        End With

        NEAG01_vaSp.ActiveSheet.Columns(0).Width = 120
        NEAG01_vaSp.ActiveSheet.Cells(0, 0).Text = ""

        NEAG01_vaSp.ActiveSheet.Columns(1).Width = 340
        NEAG01_vaSp.ActiveSheet.Cells(0, 1).Text = ""

        NEAG01_vaSp.ActiveSheet.Columns(2).Width = 155
        NEAG01_vaSp.ActiveSheet.Cells(0, 2).Text = ""

        NEAG01_vaSp.ActiveSheet.Columns(3).Width = 157
        NEAG01_vaSp.ActiveSheet.Cells(0, 3).Text = ""

        NEAG01_vaSp.ActiveSheet.Columns(4).Width = 130
        NEAG01_vaSp.ActiveSheet.Cells(0, 4).Text = ""

        Exit Sub


LABEL_PROC_ERR:
        strErrMsg = "NEAG01(NEAG01_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_optMode_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' The key code is compared with the string "13", the Enter key, through implicit
        ' conversion. Enter moves focus to the old-start era combo, and every other key is
        ' ignored.
        If KeyCode = "13" Then
            NEAG01_cboSYOGG.Focus()

        Else

        End If
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_txtHihokenNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_txtHihokenNo.Leave
        Dim strJNo As String
        Dim arrDati1() As String

        Dim strName As String = ""
        Dim strSex As String = ""
        Dim strBirthday As String = ""
        Dim strCode As String = ""
        Dim strStartdate As String = ""
        Dim strEnddate As String = ""

        On Error GoTo LABEL_PROC_ERR

        ' The trimmed number is the only input to the lookup; all the other values come back
        ' through the ByRef arguments of NEAG01_GetInfo.
        strJNo = Trim(NEAG01_txtHihokenNo.Text)

        ' Any output the lookup did not reach stays "", and every block below treats "" as nothing
        ' found and clears its controls.
        Call NEAG01_GetInfo(strJNo, strName, strSex, strBirthday, strCode, strStartdate, strEnddate)
        NEAG01_lblNameText.Text = strName
        If strSex <> "" Then
            ' A sex code of "1" shows "1:男", and any other non-empty code shows "2:女". An empty
            ' code rebuilds the list instead, so the box returns to its reset state.
            NEAG01_cboSex.Text = IIf(strSex = "1", "1:男", "2:女")
        Else
            NEAG01_cboSex.Items.Clear()
            NEAG01_cboSex.Items.Add("1:男")
            NEAG01_cboSex.Items.Add("2:女")
            NEAG01_cboSex.Text = ""
        End If

        Dim strwk As String
        ' The stored value is treated as an 8-character yyyymmdd string: "19450315" becomes
        ' "1945/03/15" before it is passed to NEAG00.FormatDate with an era-style pattern. If the
        ' result is not a date to IsDate, all four combos are cleared.
        strwk = NEAG00.FormatDate(VB.Left(strBirthday, 4) & "/" & Mid(strBirthday, 5, 2) & "/" & VB.Right(strBirthday, 2), "ggge年m月d日")
        If IsDate(strwk) Then
            ' Part 0 of the split at "年" holds the era and year. Its first two characters are
            ' compared with the last two characters of each g_arrNengou entry, and on a match the
            ' entry's first two characters are put in front of them. With no match, the two
            ' characters are used as they are.
            Dim arrTextDate() As String = Split(strwk, "年")

            strwk = VB.Left(arrTextDate(0), 2)
            For i = 0 To UBound(g_arrNengou, 1)
                If strwk = VB.Right(g_arrNengou(i), 2) Then
                    strwk = VB.Left(g_arrNengou(i), 2) & strwk
                    Exit For
                End If
            Next
            NEAG01_cboStartGG.Text = strwk
            ' The year is everything after the first two characters of the era-and-year text.
            ' Month and day come from the raw yyyymmdd string, not the formatted text, so they
            ' keep their leading zeros, as in "03".
            NEAG01_cboStartYY.Text = Mid(arrTextDate(0), 3, Len(arrTextDate(0)) - 2)
            NEAG01_cboStartMM.Text = Mid(strBirthday, 5, 2)
            NEAG01_cboStartDD.Text = VB.Right(strBirthday, 2)
        Else
            NEAG01_cboStartGG.Text = ""
            NEAG01_cboStartYY.Text = ""
            NEAG01_cboStartMM.Text = ""
            NEAG01_cboStartDD.Text = ""
        End If

        ' With no code, the situation list is reloaded and left blank. Otherwise the first item
        ' whose leading two characters, split at ":", equal the code is shown: "3:..." gives "3",
        ' and "12..." gives "12". If nothing matches, the current text is left unchanged.
        If strCode = "" Then
            NEAG01_cboSituation.Items.Clear()

            Dim arrTempData() As String = NEA_GetEntryDBInfo(1)
            For i = 0 To UBound(arrTempData, 1)
                NEAG01_cboSituation.Items.Add(arrTempData(i))
            Next
            NEAG01_cboSituation.Text = ""
        Else
            For i = 0 To NEAG01_cboSituation.Items.Count - 1
                arrDati1 = Split(VB.Left(NEAG01_cboSituation.Items(i), 2), ":")
                If strCode = arrDati1(0) Then
                    NEAG01_cboSituation.Text = NEAG01_cboSituation.Items(i)

                    Exit For
                End If
            Next
        End If

        ' The certification start date goes through the same conversion, but it fills only the
        ' era, year and month combos of the first-start fields and has no day.
        strwk = NEAG00.FormatDate(VB.Left(strStartdate, 4) & "/" & Mid(strStartdate, 5, 2) & "/" & VB.Right(strStartdate, 2), "ggge年m月d日")
        If IsDate(strwk) Then
            Dim arrTextDate() As String = Split(strwk, "年")

            strwk = VB.Left(arrTextDate(0), 2)
            For i = 0 To UBound(g_arrNengou, 1)
                If strwk = VB.Right(g_arrNengou(i), 2) Then
                    strwk = VB.Left(g_arrNengou(i), 2) & strwk
                    Exit For
                End If
            Next
            NEAG01_cboStartFGG.Text = strwk
            ' Here the year is the last two characters of the era-and-year text, not everything
            ' after the era as in the birth-date block.
            NEAG01_cboStartFYY.Text = VB.Right(arrTextDate(0), 2)
            NEAG01_cboStartFMM.Text = Mid(strStartdate, 5, 2)


        Else
            NEAG01_cboStartFGG.Text = ""
            NEAG01_cboStartFYY.Text = ""
            NEAG01_cboStartFMM.Text = ""
        End If

        ' The certification end date uses the same steps as the start date, filling the end combos
        ' or clearing all three.
        strwk = NEAG00.FormatDate(VB.Left(strEnddate, 4) & "/" & Mid(strEnddate, 5, 2) & "/" & VB.Right(strEnddate, 2), "ggge年m月d日")
        If IsDate(strwk) Then
            Dim arrTextDate() As String = Split(strwk, "年")

            strwk = VB.Left(arrTextDate(0), 2)
            For i = 0 To UBound(g_arrNengou, 1)
                If strwk = VB.Right(g_arrNengou(i), 2) Then
                    strwk = VB.Left(g_arrNengou(i), 2) & strwk
                    Exit For
                End If
            Next
            NEAG01_cboEndGG.Text = strwk
            NEAG01_cboEndYY.Text = VB.Right(arrTextDate(0), 2)
            NEAG01_cboEndMM.Text = Mid(strEnddate, 5, 2)
        Else
            NEAG01_cboEndGG.Text = ""
            NEAG01_cboEndYY.Text = ""
            NEAG01_cboEndMM.Text = ""
        End If

        Exit Sub
LABEL_PROC_ERR:
        strErrMsg = "NEAG01(NEAG01_txtHihokenNo_LostFocus関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_GetInfo(ByVal strJNo As String, ByRef strName As Object, ByRef strSex As Object, ByRef strBirthday As Object, ByRef strCode As Object, ByRef strStartdate As Object, ByRef strEnddate As Object)
        ' Each of the six values is read by its own query, in the order name, birth date, sex,
        ' care-level code, start date, end date. The first query that returns no rows sets its own
        ' output to "" and returns at once, so every later output keeps the caller's value.
        Dim objRs As New ADODB.Recordset

        On Error GoTo LABEL_PROC_ERR
        objRs = New ADODB.Recordset

        ' If the connection cannot be opened, only the name is cleared before returning.
        If NEA_MdbConnection_HCAJ("HCAJukyuusha", lngErrCode, strErrMsg) = False Then
            strName = ""
            Exit Sub
        End If

        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 氏名カナ FROM D5311_受給者台帳"
        ' Single quotes in the number are doubled before it goes inside the SQL literal, so O'x
        ' becomes O''x.
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        ' Sorting by 異動年月日 descending puts the latest change first, and every read below uses that
        ' first row.
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strName = ""
            g_objADOCn_HCAJ.Close()
            Exit Sub
        Else
            strName = Trim(objRs.Fields("氏名カナ").Value)
        End If


        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 生年月日 FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strBirthday = ""
            Exit Sub
        Else
            strBirthday = Trim(objRs.Fields("生年月日").Value)
        End If

        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 性別 FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strSex = ""
            Exit Sub
        Else
            strSex = Trim(objRs.Fields("性別").Value)
        End If

        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 要介護区分 FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strCode = ""
            Exit Sub
        Else
            ' A null care level becomes "" before Trim, which the caller takes to mean no code and
            ' answers by reloading the situation list.
            strCode = Trim(IIf(IsDBNull(objRs.Fields("要介護区分").Value) = True, "", objRs.Fields("要介護区分").Value))
        End If

        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 認定開始日 FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strStartdate = ""
            Exit Sub
        Else
            ' A null certification date also becomes "", which leads the caller to clear the
            ' matching date combos.
            strStartdate = Trim(IIf(IsDBNull(objRs.Fields("認定開始日").Value) = True, "", objRs.Fields("認定開始日").Value))
        End If

        If objRs.State = ADODB.ObjectStateEnum.adStateOpen Then objRs.Close()

        strSQL = "SELECT 認定終了日 FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号='" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        objRs = g_objADOCn_HCAJ.Execute(strSQL)

        If objRs.RecordCount = 0 Then
            strEnddate = ""
            Exit Sub
        Else
            strEnddate = Trim(IIf(IsDBNull(objRs.Fields("認定終了日").Value) = True, "", objRs.Fields("認定終了日").Value))
        End If

        ' The connection is closed only after all six reads have succeeded.
        g_objADOCn_HCAJ.Close()
        g_objADOCn_HCAD = Nothing

        Exit Sub
LABEL_PROC_ERR:
        ' On any runtime error, the outputs keep whatever values were assigned before the failure,
        ' and the message is shown here.
        strErrMsg = "被保険者情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '5.3.0
    '***************************************
    Private Sub NEAG01_vaSp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG01_vaSp.Advance
        ' Whenever the grid raises Advance, the active cell goes back to row 0, column 0 and is
        ' scrolled into view. Focus then moves to the add-line button, so the next return to the
        ' grid starts at the top-left cell.
        With NEAG01_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0

            NEAG01_vaSp.ActiveSheet.SetActiveCell(0, 0)
            NEAG01_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
        End With

        NEAG01_cmdAddLine.Focus()
    End Sub



    '5.5変更
    '***************************************
    Private Sub NEAG01_vaSp_LeaveCell(ByVal sender As Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG01_vaSp.LeaveCell

        Dim strJName As String

        On Error GoTo LABEL_PROC_ERR
        ' Column 1 of the row being entered is locked while that column is the destination and
        ' unlocked otherwise, so the user cannot type over the value filled in from column 0.
        If eventArgs.NewColumn = 1 Then
            With NEAG01_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 1).Locked = True
            End With
        Else
            With NEAG01_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 1).Locked = False
            End With
        End If

        ' eventArgs.Row is the row being left, so the name goes into column 1 of the same row
        ' where the code was typed, even when the user moves to a different row.
        If eventArgs.Column = 0 Then
            strJName = NEAG01_vaSp.Sheets(0).Cells(eventArgs.Row, 0).Text

            With NEAG01_vaSp.Sheets(0)
                .Cells(eventArgs.Row, 1).Text = NEAG01_GetJname(strJName)

            End With
        End If

        ' strCode is not declared in this method, so leaving column 2 or 3 clears a value shared
        ' with the rest of the class.
        If eventArgs.Column = 2 Or eventArgs.Column = 3 Then
            strCode = ""
        End If

        Exit Sub
LABEL_PROC_ERR:
        strErrMsg = "NEAG01(NEAG01_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub
End Class
