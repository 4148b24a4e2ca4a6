' Shows and edits the draft-creation commission correction rows of one insured person in
' N9015_GENTEITBL, one grid row per record. The caller passes a creation date and a transfer flag
' through NEAG65_SetParam before the form loads. Load builds the combo lists from
' NEA_GetEntryDBInfo and, when a date was passed, fills the grid from the matching records, which
' stay open in m_retNEAG65info. LeaveCell switches the two date columns between a seven-character
' typed form and the era display form. The save button checks every row with
' NEAG65_InputSpCheck_Proc, then replaces or rewrites the records inside one transaction and
' returns to NEAG00.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions
Imports ADODB

''' <summary>
''' Grid columns 0 to 9 keep one fixed order that is shared by Load, the add-row handler,
''' NEAG65_InitControl, the validation keys 1 to 10 and both INSERT builders. A column moved in one
''' place has to be moved in all of them.
''' </summary>
Friend Class NEAG65
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set only through NEAG65_SetParam. When it is empty, Load leaves a single blank row. When it
	''' is set, Load reads the records carrying that creation date, and the save uses it to pick
	''' between the two write paths.
	''' </summary>
	Private m_strTblCreateDate As String	'選択したテーブル作成日時
	''' <summary>
	''' Characters 2 to 11 of g_strHihknNo, taken in Load. It is the N9015_HOKENSYANO value that
	''' every query, delete and new insert on this screen filters on or writes.
	''' </summary>
	Private m_strHonkenId As String			'本件№
	''' <summary>
	''' "1" makes the save first look for unsent records and then delete them before inserting. "0"
	''' together with a creation date selects the path that rewrites only the loaded set.
	''' </summary>
	Private m_strTranskbn As String			'TRANSKBN
    Private strSQL As String
    ''' <summary>
    ''' Opened in Load and deliberately left open after the grid is filled, because the edit path of
    ''' the save copies key and system columns from it. A screen opened without a creation date
    ''' never fills it.
    ''' </summary>
    Private m_retNEAG65info As New Recordset

    ''' <summary>
    ''' Lookup lists filled in Load. Each entry starts with its stored code: one character, or two
    ''' characters for the service-type list. The same arrays supply the combo items and the
    ''' autocomplete words, and validation accepts only an exact match with an entry.
    ''' </summary>
    Private arrTeiseikbn As String()
    Private arrSvcesr As String()
    Private arrItakutani As String()
    Private arrItakuseikyu As String()
    Private arrItakusyurui As String()
    Private arrItakukeisan As String()

    Private iCount As Integer

    ''' <summary>
    ''' Set to 1 by PreviewKeyDown when the last key pressed in the grid was Shift+Tab, and to 0 for
    ''' any other key. Advance reads it to decide which way focus leaves the grid.
    ''' </summary>
    Private shiftKeyDownFlg As Integer = 0

    ''' <summary>
    ''' One cell-type object per column. The same object is assigned to that column's cell in every
    ''' row, so the MaxLength and list settings made once in Load apply to all rows, including rows
    ''' added later.
    ''' </summary>
    Private txtIdoymdType As New TextCellType '異動年月日
	Private txtTeiseiymdType As New TextCellType '訂正年月日
	Private cmbTeiseikbnType As New ComboBoxCellType '訂正区分
	Private txtJigyousyonoType As New TextCellType '事業所番号
	Private cmbSvcesrType As New ComboBoxCellType 'サービス種類
	Private txtSisetuszhknnoType As New TextCellType '施設所在地保険者番号
	Private cmbItakutaniType As New ComboBoxCellType '委託料設定単位
    Private cmbItakuseikyuType As New ComboBoxCellType '原案作成委託料請求先
    Private cmbItakusyuruiType As New ComboBoxCellType '委託料種類
    Private cmbItakukeisanType As New ComboBoxCellType '委託料計算端数処理方法


    ''' <summary>
    ''' Filled in Load from NEA_Comn.GetActiveWindow.
    ''' </summary>
    Private lActiveNum As Long	'現在のアクティブなウィンドウID

    ''' <summary>
    ''' Runs for every way the form closes, including Me.Close at the end of a successful save. The
    ''' menu form NEAG00 is shown again each time.
    ''' </summary>
    Private Sub NEAG65_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo ErrorHandler

        Me.Dispose()
        NEAG00.Visible = True

        Exit Sub
ErrorHandler:
        MsgBox("NEAG65(NEAG65_FormClosed)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Appends one blank row at the bottom of the grid. Only existing rows received cell types in
    ''' Load, so the new row needs its own types here; otherwise its combo columns would not offer
    ''' the lists.
    ''' </summary>
    Private Sub NEAG65_cmdAddLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG65_cmdAddLine.Click
        Dim varValue As String '操作メッセージボックスへ出力する値用変数

        On Error GoTo ErrorHandler

        '最大行はMAX9999行まで
        If NEAG65_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG65_vaSp.Sheets(0)
                ' The new row's index is the new count minus one. Going from 3 rows to 4, for
                ' example, gives index 3.
                .RowCount = .RowCount + 1
                .Cells(.RowCount - 1, 0).CellType = txtIdoymdType
                .Cells(.RowCount - 1, 1).CellType = txtTeiseiymdType
                .Cells(.RowCount - 1, 2).CellType = cmbTeiseikbnType
                .Cells(.RowCount - 1, 3).CellType = txtJigyousyonoType
                .Cells(.RowCount - 1, 4).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 5).CellType = txtSisetuszhknnoType
                .Cells(.RowCount - 1, 6).CellType = cmbItakutaniType
                .Cells(.RowCount - 1, 7).CellType = cmbItakuseikyuType
                .Cells(.RowCount - 1, 8).CellType = cmbItakusyuruiType
                .Cells(.RowCount - 1, 9).CellType = cmbItakukeisanType

            End With
        Else
            ' The grid already has 9999 rows. No row is added, and only this message appears.
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If

        Exit Sub
ErrorHandler:
        varValue = "NEAG65(NEAG65_cmdAddLine_Click関数)でエラーが発生しました。" & vbNewLine & vbNewLine
        varValue = varValue & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(varValue, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Deletes the row that holds the active cell, after a Yes/No confirmation. The RowCount &gt; 1
    ''' test never lets the last row go, so the grid always has at least one row to validate and
    ''' save.
    ''' </summary>
    Private Sub NEAG65_cmdDelLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG65_cmdDelLine.Click
        Dim varValue As String '操作メッセージボックスへ出力する値用変数

        On Error GoTo ErrorHandler

        '選択された行の削除
        With NEAG65_vaSp.Sheets(0)
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                          Me.Text) = MsgBoxResult.Yes Then
                    ' Only the active cell's row is removed, whatever other cells are selected.
                    ' The removal is in the grid only; the table changes at save time.
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With

        Exit Sub
ErrorHandler:
        varValue = "NEAG65(NEAG65_cmdDelLine_Click関数)でエラーが発生しました。" & vbNewLine & vbNewLine
        varValue = varValue & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(varValue, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '原案作成委託料訂正連絡票（基本）情報更新処理パラメータセット処理
    Public Sub NEAG65_SetParam(strCreateDate As String, strTranskbn As String)
        '選択したテーブル作成日時
        m_strTblCreateDate = strCreateDate

        'TRANSKBN
        m_strTranskbn = strTranskbn
    End Sub

    ''' <summary>
    ''' Setup order matters. NEAG65_InitControl resets the grid to one row before the cell types are
    ''' attached. The lookup arrays must be loaded before the combos are configured and before
    ''' stored codes are mapped back to list entries.
    ''' </summary>
    Private Sub NEAG65_Load(eventSender As Object, eventArgs As EventArgs) Handles Me.Load
        Dim dbErrNumber As Integer
        Dim strErrMsg As String
        Dim i As Integer

        ' Each autocomplete collection is built from the same array as its combo, so typed text
        ' completes only to entries that validation will accept.
        Dim sourceTeiseikbn As New AutoCompleteStringCollection
        Dim sourceServiceSyurui As New AutoCompleteStringCollection
        Dim sourceItakutani As New AutoCompleteStringCollection
        Dim sourceItakuseikyu As New AutoCompleteStringCollection
        Dim sourceItakurui As New AutoCompleteStringCollection
        Dim sourceItakukeisan As New AutoCompleteStringCollection

        ' Still empty, and dbErrNumber still zero, when the not-found message below includes them.
        strErrMsg = ""

        On Error GoTo ErrorHandler

        '砂時計マウスポインタ
        Cursor = Cursors.WaitCursor

        ' Mid is 1-based: it skips the first character of g_strHihknNo and keeps the next ten.
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)

        'アクティブウィンドウを記録
        lActiveNum = NEA_Comn.GetActiveWindow


        'フォーム中央に表示
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Centres the form on the primary screen. For example, a 1920-pixel screen and a
        ' 1000-pixel form give Left = (1920 - 1000) / 2 = 460.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        'ステータスバーに日付を表示
        _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        ' Timer65 keeps these two panels current after this first display.
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

        'コントロールの初期化
        NEAG65_InitControl()

        '年号を配列にセットする
        g_arrNengou = Split(g_strNengou, "/")

        'スプレッドイベント設定
        NEAG65_EditEnter()

        '訂正区分
        arrTeiseikbn = NEA_GetEntryDBInfo(26)
        'サービス種類
        arrSvcesr = NEA_GetEntryDBInfo(532)
        '委託料設定単位
        arrItakutani = NEA_GetEntryDBInfo(528)
        '原案作成委託料請求先
        arrItakuseikyu = NEA_GetEntryDBInfo(529)
        '委託料種類
        arrItakusyurui = NEA_GetEntryDBInfo(530)
        '委託料計算端数処理方法
        arrItakukeisan = NEA_GetEntryDBInfo(531)

        '異動年月日
        txtIdoymdType.MaxLength = 13

        '訂正年月日
        txtTeiseiymdType.MaxLength = 13

        '訂正区分
        sourceTeiseikbn.AddRange(arrTeiseikbn)

        ' Editable lets the user type instead of picking from the list. The typed text is still
        ' checked against the array when saving.
        cmbTeiseikbnType.Items = arrTeiseikbn
        cmbTeiseikbnType.Editable = True
        cmbTeiseikbnType.AutoCompleteCustomSource = sourceTeiseikbn
        cmbTeiseikbnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbTeiseikbnType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' The other four combos below get the same settings, each with its own list.
        cmbTeiseikbnType.MaxLength = 30

        '事業所番号
        txtJigyousyonoType.MaxLength = 10

        'サービス種類
        sourceServiceSyurui.AddRange(arrSvcesr)

        cmbSvcesrType.Items = arrSvcesr
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = sourceServiceSyurui
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbSvcesrType.MaxLength = 30

        '施設所在地保険者番号
        txtSisetuszhknnoType.MaxLength = 6

        '委託料設定単位
        sourceItakutani.AddRange(arrItakutani)

        cmbItakutaniType.Items = arrItakutani
        cmbItakutaniType.Editable = True
        cmbItakutaniType.AutoCompleteCustomSource = sourceItakutani
        cmbItakutaniType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakutaniType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakutaniType.MaxLength = 30

        '原案作成委託料請求先
        sourceItakuseikyu.AddRange(arrItakuseikyu)

        cmbItakuseikyuType.Items = arrItakuseikyu
        cmbItakuseikyuType.Editable = True
        cmbItakuseikyuType.AutoCompleteCustomSource = sourceItakuseikyu
        cmbItakuseikyuType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakuseikyuType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakuseikyuType.MaxLength = 30

        '委託料種類
        sourceItakurui.AddRange(arrItakusyurui)

        cmbItakusyuruiType.Items = arrItakusyurui
        cmbItakusyuruiType.Editable = True
        cmbItakusyuruiType.AutoCompleteCustomSource = sourceItakurui
        cmbItakusyuruiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakusyuruiType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakusyuruiType.MaxLength = 30

        '委託料計算端数処理方法
        sourceItakukeisan.AddRange(arrItakukeisan)

        cmbItakukeisanType.Items = arrItakukeisan
        cmbItakukeisanType.Editable = True
        cmbItakukeisanType.AutoCompleteCustomSource = sourceItakukeisan
        cmbItakukeisanType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakukeisanType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakukeisanType.MaxLength = 30

        ' Row 0 gets its cell types here for a new, empty set. When records are loaded, the loop
        ' below assigns types again for every row.
        With NEAG65_vaSp.Sheets(0)
            .Cells(0, 0).CellType = txtIdoymdType
            .Cells(0, 1).CellType = txtTeiseiymdType
            .Cells(0, 2).CellType = cmbTeiseikbnType
            .Cells(0, 3).CellType = txtJigyousyonoType
            .Cells(0, 4).CellType = cmbSvcesrType
            .Cells(0, 5).CellType = txtSisetuszhknnoType
            .Cells(0, 6).CellType = cmbItakutaniType
            .Cells(0, 7).CellType = cmbItakuseikyuType
            .Cells(0, 8).CellType = cmbItakusyuruiType
            .Cells(0, 9).CellType = cmbItakukeisanType

        End With

        '選択したテーブル作成日時
        If m_strTblCreateDate <> "" Then
            ' Closes the recordset if it is still open before a new query replaces it.
            If m_retNEAG65info.State = ADODB.ObjectStateEnum.adStateOpen Then
                m_retNEAG65info.Close()       'クエリーオープンの場合との中止
            End If
            '原案作成委託料訂正連絡票（基本）情報取得
            strSQL = "SELECT * FROM N9015_GENTEITBL " & "WHERE N9015_HOKENSYANO='" & NEAG65_SqlText(m_strHonkenId) & "' " & "AND N9015_RECKBN='1' AND N9015_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# ORDER BY N9015_RECSEQ"
            m_retNEAG65info = New ADODB.Recordset
            ' Execute returns its own recordset, which replaces the empty one created on the line
            ' above.
            m_retNEAG65info = g_objADOCn.Execute(strSQL)

            ' With no matching records, the message is shown and End stops the whole application,
            ' not just this form.
            If m_retNEAG65info.RecordCount = 0 Then
                MsgBox("原案作成委託料訂正連絡票（基本）情報取得でエラーが発生しました。" & vbNewLine & "処理を終了します。" & vbNewLine & vbNewLine & " Code=" & dbErrNumber & vbNewLine & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If

            ' Sizes the grid to the record count, so grid row i matches record i as the loop steps
            ' through from the first record.
            NEAG65_vaSp.Sheets(0).RowCount = m_retNEAG65info.RecordCount

            '最初レコード
            m_retNEAG65info.MoveFirst()

            For i = 0 To m_retNEAG65info.RecordCount - 1
                With NEAG65_vaSp.Sheets(0)
                    '異動年月日
                    .Cells(i, 0).CellType = txtIdoymdType
                    ' NEA_FormatGYMD turns the stored date into the era display form that
                    ' LeaveCell and validation expect.
                    .Cells(i, 0).Text = NEA_FormatGYMD(CStr(m_retNEAG65info.Fields("N9015_IDOYMD").Value))

                    '訂正年月日
                    .Cells(i, 1).CellType = txtTeiseiymdType
                    .Cells(i, 1).Text = NEA_FormatGYMD(CStr(m_retNEAG65info.Fields("N9015_TEISEIYMD").Value))

                    '訂正区分
                    Dim tmpTeiseikbn As Integer
                    Dim tmpTeiseikbnCount As Integer
                    .Cells(i, 2).CellType = cmbTeiseikbnType
                    ' Maps the stored code to the full list entry by comparing it with each
                    ' entry's first character. The first match wins; if nothing matches, the cell
                    ' stays empty and the row will fail validation on save.
                    tmpTeiseikbnCount = UBound(arrTeiseikbn, 1)
                    For tmpTeiseikbn = 0 To tmpTeiseikbnCount
                        If String.Equals(m_retNEAG65info.Fields("N9015_TEISEIKBNCD").Value.ToString,
                                         Microsoft.VisualBasic.Left(arrTeiseikbn(tmpTeiseikbn), 1)) Then
                            .Cells(i, 2).Text = arrTeiseikbn(tmpTeiseikbn)
                            Exit For
                        End If
                    Next

                    '事業所番号

                    .Cells(i, 3).CellType = txtJigyousyonoType
                    ' A null office number leaves the cell empty instead of showing a text form of
                    ' the null.
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_NO").Value) Then
                        .Cells(i, 3).Text = Trim(m_retNEAG65info.Fields("N9015_NO").Value)
                    End If

                    'サービス種類
                    Dim tmpSvcesr As Integer
                    Dim tmpSvcesrCount As Integer
                    .Cells(i, 4).CellType = cmbSvcesrType
                    tmpSvcesrCount = UBound(arrSvcesr, 1)
                    For tmpSvcesr = 0 To tmpSvcesrCount
                        ' Service-type codes are two characters long, so they are compared with
                        ' the first two characters of each entry. A stored "12", for example,
                        ' selects the entry that begins with "12".
                        If String.Equals(m_retNEAG65info.Fields("N9015_SVCESRCD").Value.ToString,
                                         Microsoft.VisualBasic.Left(arrSvcesr(tmpSvcesr), 2)) Then
                            .Cells(i, 4).Text = arrSvcesr(tmpSvcesr)
                            Exit For
                        End If
                    Next

                    '施設所在地保険者番号

                    .Cells(i, 5).CellType = txtSisetuszhknnoType
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_SISETUSZHKNNO").Value) Then
                        .Cells(i, 5).Text = Trim(m_retNEAG65info.Fields("N9015_SISETUSZHKNNO").Value)
                    End If

                    '委託料設定単位
                    Dim tmpItakutani As Integer
                    Dim tmpItakutaniCount As Integer
                    .Cells(i, 6).CellType = cmbItakutaniType
                    ' The commission columns are optional. A null code leaves the cell empty, and
                    ' empty cells are saved back as null.
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_ITAKUTANICD").Value) Then
                        tmpItakutaniCount = UBound(arrItakutani, 1)
                        For tmpItakutani = 0 To tmpItakutaniCount
                            If String.Equals(m_retNEAG65info.Fields("N9015_ITAKUTANICD").Value.ToString,
                                             Microsoft.VisualBasic.Left(arrItakutani(tmpItakutani), 1)) Then
                                .Cells(i, 6).Text = arrItakutani(tmpItakutani)
                                Exit For
                            End If
                        Next
                    End If

                    '原案作成委託料請求先
                    Dim tmpItakuseikyu As Integer
                    Dim tmpItakuseikyuCount As Integer
                    .Cells(i, 7).CellType = cmbItakuseikyuType
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_ITAKUSEIKYUCD").Value) Then
                        tmpItakuseikyuCount = UBound(arrItakuseikyu, 1)
                        For tmpItakuseikyu = 0 To tmpItakuseikyuCount
                            If String.Equals(m_retNEAG65info.Fields("N9015_ITAKUSEIKYUCD").Value.ToString,
                                             Microsoft.VisualBasic.Left(arrItakuseikyu(tmpItakuseikyu), 1)) Then
                                .Cells(i, 7).Text = arrItakuseikyu(tmpItakuseikyu)
                                Exit For
                            End If
                        Next
                    End If

                    '委託料種類
                    Dim tmpItakushurui As Integer
                    Dim tmpItakuruiCount As Integer
                    .Cells(i, 8).CellType = cmbItakusyuruiType
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_ITAKUSYURUICD").Value) Then
                        tmpItakuruiCount = UBound(arrItakusyurui, 1)
                        For tmpItakushurui = 0 To tmpItakuruiCount
                            If String.Equals(m_retNEAG65info.Fields("N9015_ITAKUSYURUICD").Value.ToString,
                                             Microsoft.VisualBasic.Left(arrItakusyurui(tmpItakushurui), 1)) Then
                                .Cells(i, 8).Text = arrItakusyurui(tmpItakushurui)
                                Exit For
                            End If
                        Next
                    End If

                    '委託料計算端数処理方法
                    Dim tmpItakuKeisan As Integer
                    Dim tmpItakuKeisanCount As Integer
                    .Cells(i, 9).CellType = cmbItakukeisanType
                    If Not IsDBNull(m_retNEAG65info.Fields("N9015_ITAKUKEISANCD").Value) Then
                        ' A stored value equal to g_strInit is shown exactly as it is, not mapped
                        ' to an entry. Validation and the save both accept and write back this
                        ' value unchanged.
                        If String.Equals(m_retNEAG65info.Fields("N9015_ITAKUKEISANCD").Value.ToString, g_strInit) Then
                            .Cells(i, 9).Text = g_strInit
                        Else
                            tmpItakuKeisanCount = UBound(arrItakukeisan, 1)
                            For tmpItakuKeisan = 0 To tmpItakuKeisanCount
                                If String.Equals(m_retNEAG65info.Fields("N9015_ITAKUKEISANCD").Value.ToString,
                                                 Microsoft.VisualBasic.Left(arrItakukeisan(tmpItakuKeisan), 1)) Then
                                    .Cells(i, 9).Text = arrItakukeisan(tmpItakuKeisan)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                End With
                ' Advances in step with i so that the next pass reads the next record.
                m_retNEAG65info.MoveNext()
            Next
        End If

        '砂時計マウスポインタ終了
        Cursor = Cursors.[Default]

        Exit Sub
' Any error during setup resets the cursor, shows the error code and description, and ends the
' application with End.
ErrorHandler:
        Cursor = Cursors.[Default]
        strErrMsg = "NEAG65(Form_Load関数)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
        End
    End Sub

    ''' <summary>
    ''' Runs when keyboard navigation moves past either end of the grid. The active cell is set back
    ''' to the top-left, and focus leaves the grid: backwards to the End button after Shift+Tab,
    ''' otherwise forwards to the add-row button.
    ''' </summary>
    Private Sub NEAG65_vaSp_Advance(sender As Object, e As AdvanceEventArgs) Handles NEAG65_vaSp.Advance
        With NEAG65_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            NEAG65_vaSp.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
        End With

        If shiftKeyDownFlg = 1 Then
            NEAG65_cmdEnd.Focus()
        Else
            NEAG65_cmdAddLine.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PreviewKeyDown runs before the grid handles the key, so the flag is already set when Advance
    ''' fires for the same keystroke.
    ''' </summary>
    Private Sub NEAG65_vaSp_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles NEAG65_vaSp.PreviewKeyDown
        If e.KeyCode = Keys.Tab AndAlso e.Shift Then
            shiftKeyDownFlg = 1
        Else
            shiftKeyDownFlg = 0
        End If
    End Sub

    ''' <summary>
    ''' Leaves without saving. Grid edits are dropped, and NEAG00 is shown again.
    ''' </summary>
    Private Sub NEAG65_cmdEnd_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG65_cmdEnd.Click
        Dim varValue As String '操作メッセージボックスへ出力する値用変数

        On Error GoTo ErrorHandler

        Me.Dispose()
        NEAG00.Visible = True

        Exit Sub
ErrorHandler:
        varValue = "NEAG65(NEAG65_cmdEnd_Click関数)でエラーが発生しました。" & vbNewLine & vbNewLine
        varValue = varValue & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(varValue, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Saves in this order: check for an existing unsent set to replace, clear old error colours,
    ''' validate every row, write inside a transaction, then close. Returning early at any point
    ''' before the write leaves the table untouched.
    ''' </summary>
    Private Sub NEAG65_cmdExec_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG65_cmdExec.Click
        Dim strErrMsg As String
        Dim rowIndex As Integer
        Dim columnIndex As Integer
        Dim sql As String
        Dim sql2 As String
        Dim dTouroku As Date
        Dim tmpMatrixValue As String
        Dim rsTemp As New ADODB.Recordset
		Dim strB As String
		Dim iReturn As Short
		' Holds one grid row for validation, with keys 1 to 10 standing for grid columns 0 to 9.
		Dim dicSpCheck As New Dictionary(Of Integer, String)
        Dim InvalidColStr As String = ""
        Dim splitIndex As Integer
        ' True only while a transaction is open, so the error handler rolls back only a
        ' transaction that this method actually began.
        Dim blnTrans As Boolean

        strErrMsg = ""

        On Error GoTo ErrorHandler

        '砂時計マウスポインタ
        Cursor = Cursors.WaitCursor

        If m_strTranskbn = "1" Then
            rsTemp = CreateObject("ADODB.Recordset")
            ' Looks for this person's kind-'1' records whose transfer flag is still '0'. Only
            ' whether any exist matters.
            strB = "SELECT * FROM N9015_GENTEITBL " & "WHERE N9015_HOKENSYANO='" & NEAG65_SqlText(Mid(g_strHihknNo, 2, 10)) & "' AND N9015_RECKBN='1' AND N9015_TRANSKBN='0'"

            rsTemp.Open(strB, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If rsTemp.EOF Then
                '対象データ無し
                rsTemp.Close()
            Else
                'データあり
                rsTemp.Close()
                ' Answering No ends the save before validation. Yes continues, and the replace
                ' path below deletes those records before inserting the grid rows.
                iReturn = MsgBox("既に入力データが存在します。" & vbNewLine & "このデータで置き換えますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
                If iReturn = MsgBoxResult.No Then
                    Cursor = Cursors.[Default]
                    Exit Sub
                End If
            End If
        End If

        '①スプレッドシート内容チェックエラー時、該当セルの塗り色

        'スプレッドシートのすべてのセルの塗り色

        For rowIndex = 1 To NEAG65_vaSp.Sheets(0).RowCount
            For columnIndex = 1 To NEAG65_vaSp.Sheets(0).ColumnCount
                With NEAG65_vaSp.Sheets(0)
                    ' &HFFFFFF is white. Every cell is reset, so a highlight left by an earlier
                    ' failed save does not remain.
                    .Cells(rowIndex - 1, columnIndex - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next columnIndex
        Next rowIndex

        '②スプレッドシート内容チェックエラー時、スプレッドシートのエラーメッセージ設定

        'スプレッドシートのすべての行

        For rowIndex = 0 To NEAG65_vaSp.Sheets(0).RowCount - 1
            ' Emptied for each row, because Dictionary.Add throws when a key already exists.
            dicSpCheck.Clear()
            With NEAG65_vaSp.Sheets(0)
                For columnIndex = 1 To NEAG65_vaSp.Sheets(0).ColumnCount
                    ' The key is one higher than the grid column. Key 1, for example, holds the
                    ' text of column 0.
                    dicSpCheck.Add(columnIndex, .Cells(rowIndex, columnIndex - 1).Text)
                Next columnIndex
            End With
            ' The first row that fails stops the save. InvalidColStr receives the 1-based number
            ' of the failing column, or "0" when no column is to blame.
            If NEAG65_InputSpCheck_Proc(dicSpCheck, InvalidColStr, strErrMsg) = False Then
                MsgBox("入力された項目にエラーがあります。" & vbNewLine & vbNewLine & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)

                Dim isplit As String()
                If InvalidColStr <> "0" Then
                    isplit = InvalidColStr.Split(","c)
                    For splitIndex = 0 To UBound(isplit)
                        With NEAG65_vaSp.Sheets(0)
                            ' Takes 1 away to turn the 1-based column number back into a grid
                            ' index. "4", for example, colours column 3, the office number. The
                            ' split on commas also allows a list of several columns.
                            .Cells(rowIndex, CInt(isplit(splitIndex)) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                        End With
                    Next
                End If

                Cursor = Cursors.[Default]
                Exit Sub
            End If
        Next rowIndex

        ' Taken once, so every record inserted in this save gets the same timestamp. On the
        ' replace path it becomes both the creation date and the system dates.
        dTouroku = CDate(NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss"))

        '異動年月日
        '訂正年月日
        '訂正区分
        '本件番号
        '事業所番号
        'サービス種類
        '施設所在地保険者番号
        '委託料設定単位
        '原案作成委託料請求先
        '委託料種類
        '委託料計算端数処理方法

        If m_strTranskbn = "1" OrElse String.Equals(m_strTblCreateDate, "") Then
            ' Replace path: all unsent rows (transfer flag '0') of this insurer are deleted before
            ' the new set is inserted. This is the replacement the user confirmed at the start.
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ErrorHandler, which rolls it back and leaves the unsent rows as they were.
            g_objADOCn.BeginTrans()
            blnTrans = True
            ' The delete runs only for flag "1". A new set opened without a creation date only
            ' inserts, leaving existing records alone.
            If m_strTranskbn = "1" Then
                sql2 = "DELETE FROM N9015_GENTEITBL WHERE "
                sql2 &= "N9015_HOKENSYANO='" & NEAG65_SqlText(m_strHonkenId) & "'"
                sql2 &= " AND N9015_RECKBN= '1'"
                sql2 &= " AND N9015_TRANSKBN= '0'"
                g_objADOCn.Execute(sql2)
            End If
            ' rowIndex is 1-based to match NEAG65_GetMatrixValue and to start the sequence at 1.
            For rowIndex = 1 To NEAG65_vaSp.Sheets(0).RowCount
                'INSERT原案作成委託料訂正連絡票（基本）情報

                sql = "INSERT INTO N9015_GENTEITBL (N9015_HOKENSYANO, N9015_CREDATE, N9015_RECKBN, N9015_RECSEQ, N9015_IDOYMD, N9015_IDOJIYUU, N9015_TEISEIYMD, N9015_TEISEIKBNCD, N9015_TEISEIKBNNM, N9015_NO, N9015_SVCESRCD, N9015_SVCESRCDNM, N9015_SISETUSZHKNNO, N9015_ITAKUTANICD, N9015_ITAKUTANINM, N9015_ITAKUSEIKYUCD, N9015_ITAKUSEIKYUNM, N9015_ITAKUSYURUICD, N9015_ITAKUSYURUINM, N9015_ITAKUKEISANCD, N9015_ITAKUKEISANNM, N9015_SVCEKOCD, N9015_TEKISTRYM, N9015_TEKIENDYM, N9015_ITAKUWARIAI, N9015_ITAKUKINGAKU, N9015_TRANSKBN, N9015_TRANSDATE, N9015_SINSAYM, N9015_MEDIAKBN, N9015_SYSUSERID, N9015_SYSREGDATE, N9015_SYSUPDDATE, N9015_DUMMY) VALUES("
                '本件番号
                sql = sql & "'" & NEAG65_SqlText(m_strHonkenId) & "',"
                ' The creation date is written as a #…# date literal from the single timestamp, so
                ' all rows of this save share one CREDATE.
                sql = sql & "#" & dTouroku & "#,"
                '1:データ区分
                sql = sql & "'1',"
                '3:レコードSEQ
                sql = sql & "'" & NEAG00.FormatDate(rowIndex, "0000") & "',"
                '4:異動年月日
                tmpMatrixValue = NEAG65_GetMatrixValue(rowIndex, 1)

                ' NEA_FormatYMD converts the era display text back into the stored date form.
                sql = sql & "'" & NEAG65_SqlText(NEA_FormatYMD(tmpMatrixValue)) & "',"
                '5:異動事由
                sql = sql & "null,"
                '6:訂正年月日
                tmpMatrixValue = NEAG65_GetMatrixValue(rowIndex, 2)

                sql = sql & "'" & NEAG65_SqlText(NEA_FormatYMD(tmpMatrixValue)) & "',"
                '7:訂正区分コード
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 3), 1)) & "',"
                '8:訂正区分名称
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 3), 2)) & "',"

                '9:事業所番号
                sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 4)) & "',"
                '10:サービス種類コード
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 5), 1)) & "',"
                '11:サービス種類名称
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 5), 2)) & "',"
                '12:施設所在地保険者番号

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 6)) Then
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 6)) & "',"
                End If
                '委託料設定単位コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 7)) Then
                    ' An empty optional combo writes null to both its code column and its name
                    ' column, keeping the value count in line with the column list.
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 7), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 7), 2)) & "',"
                End If
                '原案作成委託料請求先コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 8)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 8), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 8), 2)) & "',"
                End If
                '委託料種類コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 9)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 9), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 9), 2)) & "',"
                End If
                '委託料計算端数処理方法コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 10)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    ' The g_strInit value is written as the code with a null name, which is how
                    ' Load shows it again.
                    If String.Equals(NEAG65_GetMatrixValue(rowIndex, 10), g_strInit) Then
                        sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 10)) & "',"
                        sql = sql & "null,"
                    Else
                        sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 10), 1)) & "',"
                        sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 10), 2)) & "',"
                    End If
                End If

                '19:サービスコード
                sql = sql & "null,"
                '20:適用開始年月
                sql = sql & "null,"
                '21:適用終了年月
                sql = sql & "null,"
                '22:委託料割合
                sql = sql & "null,"
                '23:委託料金額
                sql = sql & "null,"
                '24:異動区分
                sql = sql & "'0',"
                '25:異動日付
                sql = sql & "null,"
                '26:審査年月
                sql = sql & "null,"
                '27:媒体区分
                sql = sql & "null,"
                '28:システム利用者ID
                sql = sql & "'NEA01',"
                ''29:システム登録年月日
                sql = sql & "#" & dTouroku & "#,"
                ''30:システム更新年月日
                sql = sql & "#" & dTouroku & "#,"
                ''31:ダミー
                sql = sql & "null)"

                ' Each INSERT runs inside the open transaction, so a failure on any row rolls back
                ' the delete and all earlier rows.
                g_objADOCn.Execute(sql)
            Next
            ' Commits only after every grid row has been inserted.
            g_objADOCn.CommitTrans()
            blnTrans = False
        End If


        ' Edit path, reached when the screen was opened with a creation date and transfer flag
        ' '0'. It deletes only the set with that creation date, then reinserts every grid row
        ' under the original creation date, in one transaction: a failing statement goes to
        ' ErrorHandler, which rolls it back and leaves the stored set as it was.
        If (m_strTranskbn = "0" AndAlso Not String.Equals(m_strTblCreateDate, "")) Then
            g_objADOCn.BeginTrans()
            blnTrans = True
            sql2 = "DELETE FROM N9015_GENTEITBL WHERE "
            sql2 &= "N9015_HOKENSYANO='" & NEAG65_SqlText(m_strHonkenId) & "'"
            sql2 &= " AND N9015_RECKBN= '1'"
            ' Deletes by creation date, so other sets of the same person are left alone.
            sql2 &= " AND N9015_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

            '既存原案作成委託料訂正連絡票（基本）情報DELETE
            g_objADOCn.Execute(sql2)

            'INSERT原案作成委託料訂正連絡票（基本）情報
            For rowIndex = 1 To NEAG65_vaSp.Sheets(0).RowCount
                'レコードセット
                m_retNEAG65info.MoveFirst()

                sql = "INSERT INTO N9015_GENTEITBL (N9015_HOKENSYANO, N9015_CREDATE, N9015_RECKBN, N9015_RECSEQ, N9015_IDOYMD, N9015_IDOJIYUU, N9015_TEISEIYMD, N9015_TEISEIKBNCD, N9015_TEISEIKBNNM, N9015_NO, N9015_SVCESRCD, N9015_SVCESRCDNM, N9015_SISETUSZHKNNO, N9015_ITAKUTANICD, N9015_ITAKUTANINM, N9015_ITAKUSEIKYUCD, N9015_ITAKUSEIKYUNM, N9015_ITAKUSYURUICD, N9015_ITAKUSYURUINM, N9015_ITAKUKEISANCD, N9015_ITAKUKEISANNM, N9015_SVCEKOCD, N9015_TEKISTRYM, N9015_TEKIENDYM, N9015_ITAKUWARIAI, N9015_ITAKUKINGAKU, N9015_TRANSKBN, N9015_TRANSDATE, N9015_SINSAYM, N9015_MEDIAKBN, N9015_SYSUSERID, N9015_SYSREGDATE, N9015_SYSUPDDATE, N9015_DUMMY) VALUES("
                '本件番号
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_HOKENSYANO").Value) & "',"
                ' The creation date goes in as a quoted string built from the field, not as a #…#
                ' literal as on the replace path.
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_CREDATE").Value) & "',"
                '1:データ区分
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_RECKBN").Value) & "',"
                '3:レコードSEQ
                sql = sql & "'" & NEAG00.FormatDate(rowIndex, "0000") & "',"
                '4:異動年月日
                tmpMatrixValue = NEAG65_GetMatrixValue(rowIndex, 1)
                sql = sql & "'" & NEAG65_SqlText(NEA_FormatYMD(tmpMatrixValue)) & "',"
                '5:異動事由
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_IDOJIYUU").Value) & "',"
                '6:訂正年月日
                tmpMatrixValue = NEAG65_GetMatrixValue(rowIndex, 2)
                sql = sql & "'" & NEAG65_SqlText(NEA_FormatYMD(tmpMatrixValue)) & "',"
                '7:訂正区分コード
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 3), 1)) & "',"
                '8:訂正区分名称
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 3), 2)) & "',"
                '9:事業所番号
                sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 4)) & "',"
                '10:サービス種類コード
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 5), 1)) & "',"
                '11:サービス種類名称
                sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 5), 2)) & "',"
                '12:施設所在地保険者番号

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 6)) Then
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 6)) & "',"
                End If
                '委託料設定単位コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 7)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 7), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 7), 2)) & "',"
                End If
                '原案作成委託料請求先コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 8)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 8), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 8), 2)) & "',"
                End If
                '委託料種類コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 9)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 9), 1)) & "',"
                    sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 9), 2)) & "',"
                End If
                '委託料計算端数処理方法コード・名称

                If String.IsNullOrEmpty(NEAG65_GetMatrixValue(rowIndex, 10)) Then
                    sql = sql & "null,"
                    sql = sql & "null,"
                Else
                    If String.Equals(NEAG65_GetMatrixValue(rowIndex, 10), g_strInit) Then
                        sql = sql & "'" & NEAG65_SqlText(NEAG65_GetMatrixValue(rowIndex, 10)) & "',"
                        sql = sql & "null,"
                    Else
                        sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 10), 1)) & "',"
                        sql = sql & "'" & NEAG65_SqlText(NEA_GetValue(NEAG65_GetMatrixValue(rowIndex, 10), 2)) & "',"
                    End If
                End If

                '19:サービスコード
                sql = sql & "null,"
                '20:適用開始年月
                sql = sql & "null,"
                '21:適用終了年月
                sql = sql & "null,"
                '22:委託料割合
                sql = sql & "null,"
                '23:委託料金額
                sql = sql & "null,"
                '24:異動区分
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_TRANSKBN").Value) & "',"
                '25:異動日付
                sql = sql & "null,"
                '26:審査年月
                sql = sql & "null,"
                '27:媒体区分
                sql = sql & "null,"
                '28:システム利用者ID
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_SYSUSERID").Value) & "',"
                '29:システム登録年月日
                sql = sql & "#" & NEAG00.FormatDate(CStr(m_retNEAG65info.Fields("N9015_SYSREGDATE").Value), "yyyy/MM/dd HH:mm:ss") & "#,"
                '30:システム更新年月日
                sql = sql & "#" & dTouroku & "#,"
                '31:ダミー
                sql = sql & "'" & NEAG65_SqlText(m_retNEAG65info.Fields("N9015_DUMMY").Value) & "')"
                g_objADOCn.Execute(sql)

            Next
            g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' Set only after a write path completes, or when neither path applies. Cancels, validation
        ' failures and errors leave it unchanged.
        g_strChange = "NEAG65"

        '通常マウスポインタ
        Cursor = Cursors.[Default]

        ' Close raises FormClosed, which disposes the form and shows NEAG00.
        Me.Close()
        NEAG00.Visible = True


        Exit Sub
ErrorHandler:
        Cursor = Cursors.[Default]
        strErrMsg = "NEAG65(NEAG65_cmdExec_Click関数)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        ' Rolls back only when a transaction is open. Errors before BeginTrans or after a commit
        ' skip the rollback.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        ' The form stays open after the error message, so the grid content is still there to
        ' correct and save again.
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Takes 1-based row and column numbers, as the save loops use, and reads cell (row - 1, column
    ''' - 1) with the surrounding spaces trimmed. If an error occurs, the message is shown and the
    ''' function returns Nothing, which the IsNullOrEmpty tests treat as empty.
    ''' </summary>
    Private Function NEAG65_GetMatrixValue(intRow As Short, intCol As Short) As String
        On Error GoTo ErrorHandler
        NEAG65_GetMatrixValue = Trim(NEAG65_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)

        Exit Function
ErrorHandler:
        Dim strErrMsg As String
        strErrMsg = "NEAG65(NEAG65_GetMatrixValue関数)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
    End Function

    'SQL文字列リテラル用に値の単一引用符を二重化
    Private Function NEAG65_SqlText(value As Object) As String
        ' Concatenating with an empty string turns Nothing into "". Doubling the quotes then
        ' makes, for example, a'b into a''b, so the value stays inside one SQL string literal.
        Dim strValue As String = "" & value
        Return strValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Clears the colours of row 0 only. NEAG65_InitControl then cuts the grid back to that single
    ''' row and empties it, so any highlights on the other rows are removed along with those rows.
    ''' </summary>
    Private Sub NEAG65_cmdReset_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG65_cmdReset.Click
        Dim varValue As String '操作メッセージボックスへ出力する値用変数

        On Error GoTo ErrorHandler

        Dim tmpColumn As Integer

        'スプレッドシート内容をクリア

        For tmpColumn = 0 To NEAG65_vaSp.Sheets(0).ColumnCount - 1
            NEAG65_vaSp.Sheets(0).Cells(0, tmpColumn).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Next tmpColumn

        'コントロールの初期化
        NEAG65_InitControl()

        'データ項目クリア時、最初の行、最初の列を選択状態
        With NEAG65_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            NEAG65_vaSp.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
        End With

        Exit Sub
ErrorHandler:
        varValue = "NEAG65(NEAG65_cmdReset_Click関数)でエラーが発生しました。" & vbNewLine & vbNewLine
        varValue = varValue & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(varValue, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Setting RowCount to 1 drops every row except the first. Row 0 keeps the cell types it
    ''' already has, because this method assigns none; in Load the types are attached after this
    ''' call.
    ''' </summary>
    Private Sub NEAG65_InitControl()
        'スプレッドシートの初期化
        With NEAG65_vaSp.Sheets(0)
            .RowCount = 1
            '異動年月日
            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Cells(0, 0).Text = ""
            '訂正年月日
            .Columns(1).Width = 150
            .ColumnHeader.Cells(0, 1).Value = "訂正年月日"
            .Cells(0, 1).Text = ""
            '訂正区分
            .Columns(2).Width = 85
            .ColumnHeader.Cells(0, 2).Value = "訂正区分"
            .Cells(0, 2).Text = ""
            '事業所番号
            .Columns(3).Width = 98
            .ColumnHeader.Cells(0, 3).Value = "事業所番号"
            .Cells(0, 3).Text = ""
            'サービス種類
            .Columns(4).Width = 140
            .ColumnHeader.Cells(0, 4).Value = "サービス種類"
            .Cells(0, 4).Text = ""
            '施設所在地保険者番号
            .Columns(5).Width = 90
            ' vbNewLine splits the long header text over two lines in a narrow column.
            .ColumnHeader.Cells(0, 5).Value = "施設所在" & vbNewLine & "保険者番号"
            .Cells(0, 5).Text = ""
            '委託料設定単位
            .Columns(6).Width = 235
            .ColumnHeader.Cells(0, 6).Value = "委託料設定単位"
            .Cells(0, 6).Text = ""
            '原案作成委託料請求先
            .Columns(7).Width = 200
            .ColumnHeader.Cells(0, 7).Value = "原案作成委託料請求先"
            .Cells(0, 7).Text = ""
            '委託料種類
            .Columns(8).Width = 100
            .ColumnHeader.Cells(0, 8).Value = "委託料種類"
            .Cells(0, 8).Text = ""
            '委託料計算端数処理方法
            .Columns(9).Width = 115
            .ColumnHeader.Cells(0, 9).Value = "委託料計算" & vbNewLine & "端数処理方法"
            .Cells(0, 9).Text = ""
        End With
    End Sub

    '矢印移動（値→日付）
    Private Sub NEAG65_vaSp_LeaveCell(sender As Object, eventArgs As LeaveCellEventArgs) Handles NEAG65_vaSp.LeaveCell
        Dim strValue As String = String.Empty
        Dim varValue As String = String.Empty  '操作メッセージボックスへ出力する値用変数
        Dim retday As String = String.Empty
        Dim intCol As Integer = 0
        Dim intNewCol As Integer = 0
        Dim intRow As Integer = 0
        Dim intNewRow As Integer = 0
        Dim tmpCode As Integer

        On Error GoTo ErrorHandler

        intCol = eventArgs.Column
        intNewCol = eventArgs.NewColumn
        intRow = eventArgs.Row
        intNewRow = eventArgs.NewRow

        '異動年月日または訂正年月日のセルから移動する場合
        If intCol = 0 OrElse intCol = 1 Then

            With NEAG65_vaSp.Sheets(0)
                '数値のまま日付項目に入っている場合変換
                If Len(.Cells(intRow, intCol).Text) = 7 Then
                    strValue = .Cells(intRow, intCol).Text

                    '年号取得２桁目でチェック
                    g_arrNengou = Split(g_strNengou, "/")

                    For tmpCode = 0 To UBound(g_arrNengou)
                        If Microsoft.VisualBasic.Left(strValue, 1) = Microsoft.VisualBasic.Left(g_arrNengou(tmpCode), 1) Then
                            retday = g_arrNengou(tmpCode) & Mid(strValue, 2, 2) & "年" & Mid(strValue, 4, 2) & "月" & Microsoft.VisualBasic.Right(strValue, 2) & "日"

                            ' Removes the first two characters and checks the rest as a date. Only
                            ' a valid date replaces the cell text; otherwise the next era entry
                            ' whose first letter matches is tried, and if none gives a valid date
                            ' the typed text stays as it is.
                            If IsDate_Check(Microsoft.VisualBasic.Right(retday, Len(retday) - 2)) Then
                                .Cells(intRow, intCol).Text = retday
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        End If

        ' Nothing more to do unless the new cell is one of the date columns.
        If intNewCol <> 0 AndAlso intNewCol <> 1 Then
            Exit Sub
        End If

        With NEAG65_vaSp.Sheets(0)
            If .Cells(intNewRow, intNewCol).Text <> "" Then
                retday = NEAG65_vaSp.Sheets(0).Cells(intNewRow, intNewCol).Text
                ' Takes the text from the third character onwards and checks whether it formats as
                ' a yyyy/MM/dd date. Text that is not a date is put back unchanged.
                If IsDate(NEAG00.FormatDate(Mid(.Cells(intNewRow, intNewCol).Text, 3, Len(.Cells(intNewRow, intNewCol).Text) - 1), "yyyy/MM/dd")) = True Then
                    ' Joins character 1 with characters 5 to 6, 8 to 9 and 11 to 12 to rebuild the
                    ' short form. Any result that is not seven characters long falls back to the
                    ' full text.
                    strValue = Microsoft.VisualBasic.Left(.Cells(intNewRow, intNewCol).Text, 1) & Mid(.Cells(intNewRow, intNewCol).Text, 5, 2) & Mid(.Cells(intNewRow, intNewCol).Text, 8, 2) & Mid(.Cells(intNewRow, intNewCol).Text, 11, 2)

                    If Len(strValue) = 7 Then
                        .Cells(intNewRow, intNewCol).Text = strValue
                    Else
                        .Cells(intNewRow, intNewCol).Text = retday
                    End If
                Else
                    .Cells(intNewRow, intNewCol).Text = retday
                End If
            End If
        End With

        Exit Sub
ErrorHandler:
        varValue = "NEAG65(NEAG65_vaSp_LeaveCell関数)でエラーが発生しました。" & vbNewLine & vbNewLine
        varValue = varValue & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description
        MsgBox(varValue, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Checks one grid row, keyed 1 to 10, in column order and stops at the first problem, so only
    ''' the leftmost error is reported. On failure it returns False with strSpCode set to that
    ''' column's number and strErrMsg to its message; on success strSpCode is 0 and the message
    ''' empty.
    ''' </summary>
    Public Function NEAG65_InputSpCheck_Proc(ByRef dicSpContent As Dictionary(Of Integer, String), ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean
        On Error GoTo ErrorHandler

        '異動年月日必須チェック

        If String.IsNullOrEmpty(dicSpContent(1)) Then

            ' Option Strict Off lets the number become the string "1" in the ByRef parameter. The
            ' caller splits it and converts it back to find the cell to colour.
            strSpCode = 1
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            NEAG65_InputSpCheck_Proc = False

            Exit Function
        End If
        Dim lactDate As String = ""
        If String.IsNullOrEmpty(dicSpContent(1)) = False Then
            ' A date must contain ":" at position 2 and the characters 年, 月 and 日, which is the
            ' shape LeaveCell produces. Short seven-character input that was not expanded fails
            ' here.
            If InStr(dicSpContent(1), ":") = 0 Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
            If InStr(dicSpContent(1), ":") <> 2 Or InStr(dicSpContent(1), "年") = 0 Or InStr(dicSpContent(1), "月") = 0 Or InStr(dicSpContent(1), "日") = 0 Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
            ' The part after the first two characters is formatted to yyyy/MM/dd, and IsDate then
            ' decides whether it is a real date.
            lactDate = NEAG00.FormatDate(Mid(dicSpContent(1), 3), "yyyy/MM/dd")
        End If
        If IsDate(lactDate) = False Then
            strSpCode = 1
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If


        '訂正年月日必須チェック
        If String.IsNullOrEmpty(dicSpContent(2)) Then

            strSpCode = 2
            strErrMsg = "訂正年月日が設定されていません。設定してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If

        lactDate = ""

        If String.IsNullOrEmpty(dicSpContent(2)) = False Then
            If InStr(dicSpContent(2), ":") = 0 Then
                strSpCode = 2
                strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If

            If InStr(dicSpContent(2), ":") <> 2 Or InStr(dicSpContent(2), "年") = 0 Or InStr(dicSpContent(2), "月") = 0 Or InStr(dicSpContent(2), "日") = 0 Then
                strSpCode = 2
                strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
            lactDate = NEAG00.FormatDate(Mid(dicSpContent(2), 3), "yyyy/MM/dd")
        End If
        If IsDate(lactDate) = False Then
            strSpCode = 2
            strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If

        '訂正区分必須チェック
        If String.IsNullOrEmpty(dicSpContent(3)) Then
            strSpCode = 3
            strErrMsg = "訂正区分が設定されていません。設定してください。"
            NEAG65_InputSpCheck_Proc = False

            Exit Function
        End If
        '訂正区分存在チェック
        If Array.LastIndexOf(arrTeiseikbn, dicSpContent(3)) < 0 Then
            strSpCode = 3
            strErrMsg = "訂正区分に誤りがあります。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False

            Exit Function
        End If

        '事業所番号必須チェック
        If String.IsNullOrEmpty(dicSpContent(4)) Then
            strSpCode = 4
            strErrMsg = "事業所番号が設定されていません。設定してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If
        '事業所番号英数字チェック
        If Regex.Match(dicSpContent(4), "^[0-9A-HJ-NPR-Z]+$").Success = False Then
            strSpCode = 4
            strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If
        '事業所番号桁数チェック
        If Len(dicSpContent(4)) <> System.Text.Encoding.Default.GetByteCount(dicSpContent(4)) Then
            strSpCode = 4
            strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        Else
            If Len(dicSpContent(4)) <> 10 Then
                strSpCode = 4
                strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        'サービス種類必須チェック
        If String.IsNullOrEmpty(dicSpContent(5)) Then
            strSpCode = 5
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If
        'サービス種類範囲チェック
        If Array.LastIndexOf(arrSvcesr, dicSpContent(5)) < 0 Then
            strSpCode = 5
            strErrMsg = "サービス種類に誤りがあります。もう一度入力してください。"
            NEAG65_InputSpCheck_Proc = False
            Exit Function
        End If
        '施設所在地保険者番号数字チェック

        If String.IsNullOrEmpty(dicSpContent(6)) = False Then
            If Regex.Match(dicSpContent(6), "^[0-9]+$").Success = False Then
                strSpCode = 6
                strErrMsg = "施設所在保険者番号は数字以外の値が入力されています。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
            '施設所在地保険者番号桁数チェック
            If Len(dicSpContent(6)) <> 6 Then
                strSpCode = 6
                strErrMsg = "施設所在保険者番号の桁数に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If


        '委託料設定単位範囲チェック
        If String.IsNullOrEmpty(dicSpContent(7)) = False Then
            If Array.LastIndexOf(arrItakutani, dicSpContent(7)) < 0 Then
                strSpCode = 7
                strErrMsg = "委託料設定単位に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        '原案作成委託料請求先範囲チェック
        If String.IsNullOrEmpty(dicSpContent(8)) = False Then
            If Array.LastIndexOf(arrItakuseikyu, dicSpContent(8)) < 0 Then
                strSpCode = 8
                strErrMsg = "原案作成委託料請求先に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        '委託料種類範囲チェック
        If String.IsNullOrEmpty(dicSpContent(9)) = False Then
            If Array.LastIndexOf(arrItakusyurui, dicSpContent(9)) < 0 Then
                strSpCode = 9
                strErrMsg = "委託料種類に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        '委託料計算端数処理方法範囲チェック
        If String.IsNullOrEmpty(dicSpContent(10)) = False AndAlso Not String.Equals(dicSpContent(10), g_strInit) Then
            If Array.LastIndexOf(arrItakukeisan, dicSpContent(10)) < 0 Then
                strSpCode = 10
                strErrMsg = "委託料計算端数処理方法に誤りがあります。もう一度入力してください。"
                NEAG65_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        ' Reports "no failing column" as 0. The caller receives it as "0" and skips the
        ' highlighting.
        strSpCode = 0
        strErrMsg = vbNullString

        NEAG65_InputSpCheck_Proc = True
        Exit Function
ErrorHandler:
        ' An unexpected error returns False with only the error number and description, and leaves
        ' strSpCode as it was.
        strErrMsg = Err.Number & Err.Description
        NEAG65_InputSpCheck_Proc = False
    End Function

    ''' <summary>
    ''' Writes the date panel only when the day has changed, and the time panel on every tick.
    ''' </summary>
    Private Sub Timer65_Tick(sender As Object, e As EventArgs) Handles Timer65.Tick
        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")
    End Sub

    ''' <summary>
    ''' Makes Enter move to the next column, wrapping to the next row, and Shift+Enter move back,
    ''' both when the grid has focus and while a cell editor is open. The final Focus call lets
    ''' Enter work straight away without a click.
    ''' </summary>
    Private Sub NEAG65_EditEnter()

        'Enterの動き設定（初期）
        Dim im As New InputMap

        im = Me.NEAG65_vaSp.GetInputMap(InputMapMode.WhenFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        im.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        'Enterの動き設定（編集モード）

        im = Me.NEAG65_vaSp.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        im.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        im.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        'Enterを押した時、すぐに動けるように
        NEAG65_vaSp.Focus()
    End Sub

    ''' <summary>
    ''' Ctrl+C switches off the grid's automatic clipboard and copies the active sheet's selection
    ''' as plain text. Ctrl+V switches it back on, so pasting goes through the grid's own handling.
    ''' </summary>
    Private Sub NEAG65_vaSp_KeyDown(sender As Object, e As KeyEventArgs) Handles NEAG65_vaSp.KeyDown
        If e.KeyCode = Keys.C AndAlso e.Control Then
            '自動クリップボードコピー
            NEAG65_vaSp.AutoClipboard = False
            NEAG65_vaSp_Sheet1.ClipboardCopy(ClipboardCopyOptions.AsString)
        ElseIf e.KeyCode = Keys.V AndAlso e.Control Then
            '自動クリップボードペースト
            NEAG65_vaSp.AutoClipboard = True
        End If
    End Sub

    Private Sub NEAG65_vaSp_EnterCell(sender As Object, e As EnterCellEventArgs) Handles NEAG65_vaSp.EnterCell
        ' Turns automatic clipboard handling back on whenever a cell is entered, undoing the
        ' switch-off made for the last copy.
        NEAG65_vaSp.AutoClipboard = True
    End Sub
End Class
