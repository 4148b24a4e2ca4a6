' Edits a grid of correction records for one insurer and one record kind and saves them to the
' N9015_GENTEITBL table through the shared ADO connection. A caller passes the record kind, the
' creation timestamp of an existing set and a transfer flag through NEAG66_SetParam before the
' form loads. Load then lays out the grid and, when a timestamp was given, fills it from the
' stored rows. While the user types, LeaveCell expands short date entries into a long era form and
' shrinks them back when the cell is entered again. The Exec button validates every row with
' NEAG66_InputSpCheck_Proc before deleting and reinserting the set inside one transaction, and the
' recordset kept from Load supplies the unshown columns in edit mode.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Text.RegularExpressions

''' <summary>
''' Form state lives in the m_ fields set by NEAG66_SetParam. m_strRecKbn picks the layout: with
''' '2', column 3 holds a six-digit number, and with '3' it holds a ten-character code. Any other
''' value leaves column 3 without a cell type, width or header.
''' </summary>
Friend Class NEAG66
	'画面モード
	Private m_strRecKbn As String
	''' <summary>
	''' Creation timestamp of the stored set to edit. Empty means a new set, and both Load and Exec
	''' branch on it.
	''' </summary>
	Private m_strTblCreateDate As String
	''' <summary>
	''' Set in Load to characters 2 through 11 of g_strHihknNo, so an 11-character value loses only
	''' its first character. It keys every SELECT, DELETE and INSERT on the table.
	''' </summary>
	Private m_strHonkenId As String
	''' <summary>
	''' '1' means replace every untransferred ('0') row of this insurer and record kind. '0'
	''' together with a timestamp means rewrite the loaded set in place.
	''' </summary>
	Private m_strTranskbn As String

    'SQL文
    Private strSQL As String

    'SELECT結果レコードセット
    Private m_retNEAG66info As New ADODB.Recordset

    '「訂正区分」データ配列'
    Private arrTeiseikbn() As String
    'サービス種類データ
    Private arrSvcesr() As String

    Private iCount As Integer

    ''' <summary>
    ''' PreviewKeyDown sets this to 1 when the last key was Shift+Tab, so Advance knows which way
    ''' focus leaves the grid.
    ''' </summary>
    Private shiftKeyDownFlg As Integer = 0

    ''' <summary>
    ''' These cell-type instances are shared: every row's cells point to the same objects. The
    ''' MaxLength, item and auto-complete settings made once in Load therefore also apply to loaded
    ''' rows and to rows added later by AddLine.
    ''' </summary>
    Private txtIdoymdType As New TextCellType
    Private txtTeiseiymdType As New TextCellType
    Private cmbTeiseikbnType As New ComboBoxCellType
    Private txtKisaihknnoType As New TextCellType
    Private txtJigyousyonoType As New TextCellType
    Private cmbSvcesrType As New ComboBoxCellType
    Private txtSvcekocdType As New TextCellType
    Private txtTekistrymType As New TextCellType
    Private txtTekiendymType As New TextCellType
    ''' <summary>
    ''' A limit of 6 fits a ratio such as '100.00' and an amount up to '999999', the largest forms
    ''' the validation accepts.
    ''' </summary>
    Private txtItakuwariaiType As New TextCellType
    Private txtItakukingakuType As New TextCellType

    Private lActiveNum As Long

    ''' <summary>
    ''' Must run before the form is shown, because Load reads m_strRecKbn and m_strTblCreateDate to
    ''' build the layout and to decide whether to query. The insurer number is not passed here; Load
    ''' derives it.
    ''' </summary>
    Public Sub NEAG66_SetParam(ByVal strRecKbn As String, ByVal strCreateDate As String, ByVal strTranskbn As String)
        m_strRecKbn = strRecKbn
        m_strTblCreateDate = strCreateDate
        m_strTranskbn = strTranskbn

    End Sub

    ''' <summary>
    ''' Runs on every close, including the Close() at the end of a successful save. It releases the
    ''' recordset kept from Load and shows the menu form NEAG00 again.
    ''' </summary>
    Private Sub NEAG66_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed

        On Error GoTo Form_UnLoad_err

        ' The recordset is only open when Load queried a stored set, and closing an ADO recordset
        ' that is not open raises an error.
        If m_retNEAG66info.State = ADODB.ObjectStateEnum.adStateOpen Then
            m_retNEAG66info.Close()
        End If

        '終了情報設定
        Me.Dispose()

        'メニューを表示
        NEAG00.Visible = True

        Exit Sub

Form_UnLoad_err:

        Dim strMessage As String = "NEAG66(NEAG66_FormClosed)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Appends one empty row and gives each of its cells the shared cell type of its column, the
    ''' same way Load types row 0 and the loaded rows.
    ''' </summary>
    Private Sub NEAG66_cmdAddLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG66_cmdAddLine.Click

        On Error GoTo Form_AddLine_err

        ' Rows are capped at 9999, which keeps the sequence number written with the pattern "0000"
        ' within four digits. For example, row 9999 gives '9999'.
        If NEAG66_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG66_vaSp.Sheets(0)
                .RowCount = .RowCount + 1

                .Cells(.RowCount - 1, 0).CellType = txtIdoymdType
                .Cells(.RowCount - 1, 1).CellType = txtTeiseiymdType
                .Cells(.RowCount - 1, 2).CellType = cmbTeiseikbnType

                ' Column 3 gets a different cell type for each record kind. For any other kind it
                ' keeps the sheet's default type.
                If String.Equals(m_strRecKbn, "2") Then
                    .Cells(.RowCount - 1, 3).CellType = txtKisaihknnoType
                ElseIf String.Equals(m_strRecKbn, "3") Then
                    .Cells(.RowCount - 1, 3).CellType = txtJigyousyonoType
                End If

                .Cells(.RowCount - 1, 4).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 5).CellType = txtSvcekocdType
                .Cells(.RowCount - 1, 6).CellType = txtTekistrymType
                .Cells(.RowCount - 1, 7).CellType = txtTekiendymType
                .Cells(.RowCount - 1, 8).CellType = txtItakuwariaiType
                .Cells(.RowCount - 1, 9).CellType = txtItakukingakuType
            End With
        Else
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If
        Exit Sub

Form_AddLine_err:
        Dim strMessage As String = "NEAG66(NEAG66_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Removes the active row after the user confirms. The last remaining row is never removed, so
    ''' the sheet always keeps a row that carries the cell types.
    ''' </summary>
    Private Sub NEAG66_cmdDelLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG66_cmdDelLine.Click
        On Error GoTo Form_DellLine_err


        With NEAG66_vaSp.Sheets(0)
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    ' ActiveRowIndex is the row of the active cell, so only that one row is
                    ' removed even when several rows are selected.
                    .Rows.Item(.ActiveRowIndex).Remove()
                End If
            End If
        End With
        Exit Sub

Form_DellLine_err:
        Dim strMessage As String = "NEAG66(NEAG66_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Builds the screen in a fixed order: titles, headers and key mapping, then the combo lists,
    ''' then row 0's cell types, then the stored rows for an existing set. The lists must come
    ''' before the stored rows, because stored codes are matched against them.
    ''' </summary>
    Private Sub NEAG66_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load

        Dim intMsgNo As Integer
        Dim i As Integer
        Dim strMessage As String

        Dim cmbSource As New AutoCompleteStringCollection()
        Dim cmbSource1 As New AutoCompleteStringCollection()

        strMessage = ""
        On Error GoTo Form_Load_err

        Me.Cursor = Cursors.WaitCursor

        '保険者番号を取得
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)


        lActiveNum = NEA_Comn.GetActiveWindow()

        '初期位置(画面中央)
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Centres the form on the primary screen. The division yields a Double, which VB converts
        ' to the Integer position.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' One form serves both record kinds. Only the title and caption change here; the column 3
        ' differences are handled further down.
        If String.Equals(m_strRecKbn, "2") Then
            NEAG66_Title.Text = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報"
            Me.Text = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報（NEAG66）"
        ElseIf String.Equals(m_strRecKbn, "3") Then
            NEAG66_Title.Text = "原案作成委託料訂正連絡票（事業所単位）情報"
            Me.Text = "原案作成委託料訂正連絡票（事業所単位）情報（NEAG67）"
        End If

        'ステータスバーメッセージ設定
        _StatusBar1_Panel2.Text = CDate(System.DateTime.Now).ToString("yyyy/MM/dd")
        _StatusBar1_Panel3.Text = CDate(System.DateTime.Now).ToString("HH:mm")

        ' InitControl cuts the sheet to one empty row and sets headers and widths. The cell types
        ' for row 0 are applied below, after the shared types are configured.
        NEAG66_InitControl()
        '年号チェック用
        g_arrNengou = Split(g_strNengou, "/")
        ' Enter and Shift+Enter move across columns instead of down.
        NEAG66_EditEnter()

        '訂正区分情報を取得
        arrTeiseikbn = NEA_GetEntryDBInfo(26)
        ' arrTeiseikbn and arrSvcesr feed both the combo lists and the validation. The validation
        ' accepts only a cell value that equals one of these entries in full.
        arrSvcesr = NEA_GetEntryDBInfo(532)

        ' A limit of 13 matches the long date form that LeaveCell builds and reads back. It is a
        ' key character, ':', a two-character era name, then 'YY年MM月DD日', for example
        ' 'R:令和05年04月01日' with an era entry such as 'R:令和'.
        txtIdoymdType.MaxLength = 13
        txtTeiseiymdType.MaxLength = 13

        ' The combos are editable with Append auto-complete, so the user can type a prefix. The
        ' final text must still equal a whole entry to pass validation.
        cmbSource.AddRange(arrTeiseikbn)
        cmbTeiseikbnType.Items = arrTeiseikbn
        cmbTeiseikbnType.Editable = True
        cmbTeiseikbnType.AutoCompleteCustomSource = cmbSource
        cmbTeiseikbnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbTeiseikbnType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbTeiseikbnType.MaxLength = 30

        ' Only the column 3 type used by this record kind gets a limit: 6 characters for kind '2'
        ' and 10 for kind '3'. These are the same lengths the validation demands.
        If String.Equals(m_strRecKbn, "2") Then
            txtKisaihknnoType.MaxLength = 6
        ElseIf String.Equals(m_strRecKbn, "3") Then
            txtJigyousyonoType.MaxLength = 10
        End If

        cmbSource1.AddRange(arrSvcesr)
        cmbSvcesrType.Items = arrSvcesr
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = cmbSource1
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbSvcesrType.MaxLength = 30

        txtSvcekocdType.MaxLength = 4
        ' A limit of 10 matches the long year-month form, for example 'R:令和05年04月'.
        txtTekistrymType.MaxLength = 10
        txtTekiendymType.MaxLength = 10
        txtItakuwariaiType.MaxLength = 6
        txtItakukingakuType.MaxLength = 6

        ' Row 0 exists after InitControl and is typed here. Loaded rows and rows from AddLine are
        ' typed where they are created.
        With NEAG66_vaSp.Sheets(0)
            .Cells(0, 0).CellType = txtIdoymdType ' 異動年月日
            .Cells(0, 1).CellType = txtTeiseiymdType ' 訂正年月日
            .Cells(0, 2).CellType = cmbTeiseikbnType ' 訂正区分

            If String.Equals(m_strRecKbn, "2") Then
                .Cells(0, 3).CellType = txtKisaihknnoType ' 証記載保険者番号
            ElseIf String.Equals(m_strRecKbn, "3") Then
                .Cells(0, 3).CellType = txtJigyousyonoType '事業所番号;
            End If

            .Cells(0, 4).CellType = cmbSvcesrType ' サービス種類
            .Cells(0, 5).CellType = txtSvcekocdType 'サービス項目コード;
            .Cells(0, 6).CellType = txtTekistrymType '適用開始年月
            .Cells(0, 7).CellType = txtTekiendymType '適用終了年月
            .Cells(0, 8).CellType = txtItakuwariaiType '委託割合
            .Cells(0, 9).CellType = txtItakukingakuType '委託金額

        End With

        ' A non-empty timestamp means an existing set, whose rows replace the single empty row.
        If m_strTblCreateDate <> "" Then
            '---原案作成委託料訂正連絡票データを取得する

            'クローズ
            If m_retNEAG66info.State = ADODB.ObjectStateEnum.adStateOpen Then
                m_retNEAG66info.Close()
            End If

            ' A stored set is identified by insurer, record kind and creation timestamp. ORDER BY
            ' N9015_RECSEQ restores the on-screen order, because the save numbers rows by grid
            ' position.
            strSQL = "SELECT * FROM N9015_GENTEITBL" _
              & " WHERE N9015_HOKENSYANO='" & NEAG66_QuoteText(m_strHonkenId) & "'" _
              & " AND N9015_RECKBN='" & NEAG66_QuoteText(m_strRecKbn) & "'" _
              & " AND N9015_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#" _
              & " ORDER BY N9015_RECSEQ"

            m_retNEAG66info = New ADODB.Recordset
            ' The recordset stays open after Load so the edit-mode save can copy the columns the
            ' grid does not show.
            m_retNEAG66info = NEA_Comn.g_objADOCn.Execute(strSQL)

            ' Finding no rows is treated as fatal. intMsgNo and strMessage are still 0 and empty
            ' at this point, so the message shows them that way, and End stops the whole
            ' application, not only this form.
            If m_retNEAG66info.RecordCount = 0 Then
                If String.Equals(m_strRecKbn, "2") Then
                    MsgBox("原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報取得でエラーが発生しました。" & vbCrLf _
                    & "処理を終了します。" & vbCrLf & vbCrLf _
                    & " Code=" & intMsgNo & vbCrLf _
                    & " Reason=" & strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                ElseIf String.Equals(m_strRecKbn, "3") Then
                    MsgBox("原案作成委託料訂正連絡票（事業所単位）情報取得でエラーが発生しました。" & vbCrLf _
                    & "処理を終了します。" & vbCrLf & vbCrLf _
                    & " Code=" & intMsgNo & vbCrLf _
                    & " Reason=" & strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
                End If

                End

            End If

            ' The sheet is resized to the record count, which drops InitControl's empty row. It is
            ' then filled with index i serving as both the row and the record position.
            NEAG66_vaSp.Sheets(0).RowCount = m_retNEAG66info.RecordCount
            m_retNEAG66info.MoveFirst()

            For i = 0 To m_retNEAG66info.RecordCount - 1
                With NEAG66_vaSp.Sheets(0)
                    .Cells(i, 0).CellType = txtIdoymdType
                    .Cells(i, 0).Text = NEA_FormatGYMD(m_retNEAG66info.Fields("N9015_IDOYMD").Value)
                    .Cells(i, 1).CellType = txtTeiseiymdType
                    .Cells(i, 1).Text = NEA_FormatGYMD(m_retNEAG66info.Fields("N9015_TEISEIYMD").Value)
                    .Cells(i, 2).CellType = cmbTeiseikbnType

                    Dim intRow As Integer
                    ' The stored code is compared with the first character of each list entry, and
                    ' the whole entry is shown. For example, code '3' shows the first entry
                    ' starting with '3'. With no match the cell stays empty, and validation will
                    ' reject the row.
                    For intRow = 0 To UBound(arrTeiseikbn)
                        If String.Equals(m_retNEAG66info.Fields("N9015_TEISEIKBNCD").Value.ToString(), Strings.Left(arrTeiseikbn(intRow), 1)) Then
                            .Cells(i, 2).Text = arrTeiseikbn(intRow)
                            Exit For
                        End If
                    Next

                    If String.Equals(m_strRecKbn, "2") Then
                        .Cells(i, 3).CellType = txtKisaihknnoType
                    ElseIf String.Equals(m_strRecKbn, "3") Then
                        .Cells(i, 3).CellType = txtJigyousyonoType
                    End If

                    ' A DBNull column leaves its cell empty. The save later writes empty optional
                    ' cells back as null.
                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_NO").Value) Then
                        .Cells(i, 3).Text = Trim(m_retNEAG66info.Fields("N9015_NO").Value)
                    End If

                    .Cells(i, 4).CellType = cmbSvcesrType
                    ' Service kinds are matched on the first two characters of each entry instead
                    ' of one.
                    For intSvcRow As Integer = 0 To UBound(arrSvcesr)
                        If String.Equals(m_retNEAG66info.Fields("N9015_SVCESRCD").Value.ToString(), Strings.Left(arrSvcesr(intSvcRow), 2)) Then
                            .Cells(i, 4).Text = arrSvcesr(intSvcRow)
                            Exit For
                        End If
                    Next

                    .Cells(i, 5).CellType = txtSvcekocdType

                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_SVCEKOCD").Value) Then
                        .Cells(i, 5).Text = Trim(m_retNEAG66info.Fields("N9015_SVCEKOCD").Value)
                    End If

                    .Cells(i, 6).CellType = txtTekistrymType

                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_TEKISTRYM").Value) Then
                        .Cells(i, 6).Text = NEA_FormatGYMD(m_retNEAG66info.Fields("N9015_TEKISTRYM").Value)
                    End If

                    .Cells(i, 7).CellType = txtTekiendymType

                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_TEKIENDYM").Value) Then
                        .Cells(i, 7).Text = NEA_FormatGYMD(m_retNEAG66info.Fields("N9015_TEKIENDYM").Value)
                    End If

                    .Cells(i, 8).CellType = txtItakuwariaiType

                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_ITAKUWARIAI").Value) Then
                        .Cells(i, 8).Text = Trim(m_retNEAG66info.Fields("N9015_ITAKUWARIAI").Value)
                    End If

                    .Cells(i, 9).CellType = txtItakukingakuType

                    If Not IsDBNull(m_retNEAG66info.Fields("N9015_ITAKUKINGAKU").Value) Then
                        .Cells(i, 9).Text = Trim(m_retNEAG66info.Fields("N9015_ITAKUKINGAKU").Value)
                    End If

                    ' MoveNext runs once per grid row, so row i shows record i.
                    m_retNEAG66info.MoveNext()
                End With
            Next
        End If

        Me.Cursor = Cursors.Default
        Exit Sub

' Any load error shows the error number and text, then ends the application with End.
Form_Load_err:
        Me.Cursor = Cursors.Default
        strMessage = "NEAG66(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End
    End Sub

    ''' <summary>
    ''' Advance fires when a move would leave the grid past its first or last cell. The active cell
    ''' goes back to the top-left, and focus leaves the grid: backward to the End button after
    ''' Shift+Tab, otherwise forward to the Add Line button.
    ''' </summary>
    Private Sub NEAG66_vaSp_Advance(sender As Object, e As AdvanceEventArgs) Handles NEAG66_vaSp.Advance
        With NEAG66_vaSp.Sheets(0)
            '次の列へ
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            NEAG66_vaSp.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
        End With

        If shiftKeyDownFlg = 1 Then
            NEAG66_cmdEnd.Focus()
        Else
            NEAG66_cmdAddLine.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PreviewKeyDown runs before the grid handles the key, so the flag is already set when Advance
    ''' fires for the same Tab press.
    ''' </summary>
    Private Sub NEAG66_vaSp_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles NEAG66_vaSp.PreviewKeyDown

        If e.KeyCode = Keys.Tab AndAlso e.Shift Then
            shiftKeyDownFlg = 1
        Else
            shiftKeyDownFlg = 0
        End If

    End Sub

    ''' <summary>
    ''' Leaves without saving. It closes the recordset kept from Load, disposes the form and shows
    ''' NEAG00 again.
    ''' </summary>
    Private Sub NEAG66_cmdEnd_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG66_cmdEnd.Click

        On Error GoTo Form_cmdEnd_err

        If m_retNEAG66info.State = ADODB.ObjectStateEnum.adStateOpen Then
            m_retNEAG66info.Close()
        End If

        '終了情報設定
        Me.Dispose()

        'メニューを表示
        NEAG00.Visible = True

        Exit Sub

Form_cmdEnd_err:

        Dim strMessage As String = "NEAG66(NEAG66_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Saves the grid. In replace mode it first asks before overwriting earlier untransferred
    ''' input. It then validates every row and stops at the first failure. Only when every row
    ''' passes does it write, in one of two transactional ways chosen by m_strTranskbn and
    ''' m_strTblCreateDate.
    ''' </summary>
    Private Sub NEAG66_cmdExec_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG66_cmdExec.Click
        Dim strMessage As String = ""
        Dim i, j As Integer
        Dim strSQL_INSERT As String
        Dim strSQL_DELETE As String
        Dim updateDate As Date
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim resultMsgBox As Short
        Dim spRowDic As New Collections.Generic.Dictionary(Of Integer, String)

        Dim errRow As String = ""
        Dim arrRowIndex() As String
        Dim blnTrans As Boolean

        '画面が閉じるエラーを発生する場合、Dobleにします。
        Dim dblValue As Double

        On Error GoTo Form_cmdExec_err
        Me.Cursor = Cursors.WaitCursor

        ' Only replace mode checks for earlier untransferred input for this insurer and record
        ' kind.
        If m_strTranskbn = "1" Then
            rs = CreateObject("ADODB.Recordset")
            strSQL = "SELECT * FROM N9015_GENTEITBL" _
                    & " WHERE N9015_HOKENSYANO='" & NEAG66_QuoteText(Mid(g_strHihknNo, 2, 10)) & "'" _
                    & " AND N9015_RECKBN='" & NEAG66_QuoteText(m_strRecKbn) & "'" _
                    & " AND N9015_TRANSKBN='0'"
            ' Opened with a read-only keyset cursor. Only EOF is tested, so none of the rows are
            ' read.
            rs.Open(strSQL, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If rs.EOF Then
                rs.Close()
            Else
                rs.Close()
                ' Answering No leaves the table and grid untouched. Yes only continues to
                ' validation, and the DELETE runs after every row has passed.
                resultMsgBox = (MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text))
                If resultMsgBox = MsgBoxResult.No Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        ' Clears earlier error highlights from every cell before validating again. The loops are
        ' 1-based and subtract one for the sheet's 0-based indexes.
        For i = 1 To NEAG66_vaSp.Sheets(0).RowCount
            For j = 1 To NEAG66_vaSp.Sheets(0).ColumnCount
                With NEAG66_vaSp.Sheets(0)
                    .Cells(i - 1, j - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next
        Next

        ' Each row is copied into spRowDic keyed by 1-based column number, so key 1 is column 0.
        ' NEAG66_InputSpCheck_Proc reads keys 1 to 10 and reports the failing key through errRow.
        For i = 0 To NEAG66_vaSp.Sheets(0).RowCount - 1
            spRowDic.Clear()
            With NEAG66_vaSp.Sheets(0)
                For j = 1 To NEAG66_vaSp.Sheets(0).ColumnCount
                    spRowDic.Add(j, .Cells(i, j - 1).Text)
                Next

                '入力チェック
                If (Not NEAG66_InputSpCheck_Proc(spRowDic, errRow, strMessage)) Then
                    MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strMessage, MsgBoxStyle.Exclamation, Me.Text)
                    ' errRow holds the failing key, for example '4' for column 3. It is split on
                    ' commas and each key minus one gives the column to colour, so '4' marks
                    ' column 3. '0' marks nothing.
                    If errRow <> "0" Then
                        arrRowIndex = errRow.Split(",")
                        For j = 0 To UBound(arrRowIndex)
                            With NEAG66_vaSp.Sheets(0)
                                .Cells(i, CInt(arrRowIndex(j)) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                            End With
                        Next
                    End If
                    ' Only the first failing row is reported, and nothing is written to the table.
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End With
        Next

        ' The current time goes through the 'yyyy/MM/dd HH:mm:ss' pattern, the same pattern Load
        ' uses in its WHERE clause on N9015_CREDATE. Every row of one save shares this single
        ' value.
        updateDate = CDate(NEAG00.FormatDate(Now, "yyyy/MM/dd HH:mm:ss"))
        ' Runs for replace mode and for a new set without a timestamp. The DELETE below runs only
        ' in replace mode.
        If m_strTranskbn = "1" OrElse String.Equals(m_strTblCreateDate, "") Then
            ' Replace mode deletes every untransferred ('0') row of this insurer and record kind,
            ' not only the rows shown, before the new rows go in. The delete and the inserts run in
            ' one transaction: a failing statement goes to Form_cmdExec_err, which rolls it back
            ' and leaves the untransferred rows as they were.
            g_objADOCn.BeginTrans()
            blnTrans = True
            If m_strTranskbn = "1" Then
                '削除のSQL
                strSQL_DELETE = "DELETE FROM N9015_GENTEITBL WHERE "
                strSQL_DELETE = strSQL_DELETE & "N9015_HOKENSYANO='" & NEAG66_QuoteText(m_strHonkenId) & "'"
                strSQL_DELETE = strSQL_DELETE & " AND N9015_RECKBN= '" & NEAG66_QuoteText(m_strRecKbn) & "'"
                strSQL_DELETE = strSQL_DELETE & " AND N9015_TRANSKBN= '0'"
                g_objADOCn.Execute(strSQL_DELETE)
            End If

            ' Rows are numbered from 1 in grid order, and the pattern "0000" pads the number into
            ' N9015_RECSEQ, so the third row becomes '0003'.
            For i = 1 To NEAG66_vaSp.Sheets(0).RowCount
                '追加のSQL作成、実行していただきます。
                strSQL_INSERT = "INSERT INTO N9015_GENTEITBL (N9015_HOKENSYANO, N9015_CREDATE, N9015_RECKBN, N9015_RECSEQ, N9015_IDOYMD, N9015_IDOJIYUU, N9015_TEISEIYMD, N9015_TEISEIKBNCD, N9015_TEISEIKBNNM, N9015_NO, N9015_SVCESRCD, N9015_SVCESRCDNM, N9015_SISETUSZHKNNO, N9015_ITAKUTANICD, N9015_ITAKUTANINM, N9015_ITAKUSEIKYUCD, N9015_ITAKUSEIKYUNM, N9015_ITAKUSYURUICD, N9015_ITAKUSYURUINM, N9015_ITAKUKEISANCD, N9015_ITAKUKEISANNM, N9015_SVCEKOCD, N9015_TEKISTRYM, N9015_TEKIENDYM, N9015_ITAKUWARIAI, N9015_ITAKUKINGAKU, N9015_TRANSKBN, N9015_TRANSDATE, N9015_SINSAYM, N9015_MEDIAKBN, N9015_SYSUSERID, N9015_SYSREGDATE, N9015_SYSUPDDATE, N9015_DUMMY) VALUES("

                '保険者番号
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_strHonkenId) & "',"
                '作成日時
                strSQL_INSERT = strSQL_INSERT & "#" & updateDate & "#,"
                '入力区分
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_strRecKbn) & "',"
                '連番
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG00.FormatDate(i, "0000") & "',"
                '異動年月日
                strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 1)) & "',"
                '異動事由コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '訂正年月日
                strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 2)) & "',"
                '訂正区分コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 3), 1)) & "',"
                '訂正区分名称
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 3), 2)) & "',"
                '証記載保険者番号
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 4)) Then
                    ' An empty column 3 is stored as null. Validation allows this only for kind
                    ' '2'; kind '3' requires a value.
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEAG66_GetMatrixValue(i, 4)) & "',"
                End If
                'サービス種類コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 5), 1)) & "',"
                'サービス種類内容
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 5), 2)) & "',"
                '指定事業者番号
                strSQL_INSERT = strSQL_INSERT & "null,"
                '委託単位コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '委託単位名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                '請求単位コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '請求単位名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                '種類コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '種類名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                '計算コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '計算名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                'サービス項目コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_GetMatrixValue(i, 6) & "',"
                '適用開始年月
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 7)) Then
                    ' An empty start or end month is stored as null. Otherwise the long form is
                    ' passed through NEA_FormatYMD.
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 7)) & "',"
                End If
                '適用終了年月
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 8)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 8)) & "',"
                End If
                '委託割合
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 9)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    ' The ratio is written as it appears in the cell, for example '12.50', which
                    ' the validation has already restricted to two decimal places.
                    strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_GetMatrixValue(i, 9) & "',"
                End If

                '委託金額
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 10)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    ' A cell equal to g_strInit is stored verbatim. Any other value goes through
                    ' Val into dblValue, which drops leading zeros: '001200' becomes 1200 and is
                    ' stored as '1200'.
                    If String.Equals(NEAG66_GetMatrixValue(i, 10), g_strInit) Then
                        strSQL_INSERT = strSQL_INSERT & "'" & g_strInit & "',"
                    Else
                        dblValue = Val(NEAG66_GetMatrixValue(i, 10))
                        strSQL_INSERT = strSQL_INSERT & "'" & dblValue & "',"
                    End If
                End If

                '異動区分
                strSQL_INSERT = strSQL_INSERT & "'0',"
                '異動日時
                strSQL_INSERT = strSQL_INSERT & "null,"
                '審査年月
                strSQL_INSERT = strSQL_INSERT & "null,"
                ' This null fills N9015_MEDIAKBN. Values are matched to the column list by
                ' position, so adding or removing one value shifts every later column.
                strSQL_INSERT = strSQL_INSERT & "null,"
                '利用者ＩＤ
                strSQL_INSERT = strSQL_INSERT & "'NEA01',"
                '初版登録年月日
                strSQL_INSERT = strSQL_INSERT & "#" & updateDate & "#,"
                '最終更新年月日
                strSQL_INSERT = strSQL_INSERT & "#" & updateDate & "#,"
                '更新回数
                strSQL_INSERT = strSQL_INSERT & "null)"

                ' Each statement runs on g_objADOCn inside the open transaction. A failure jumps
                ' to Form_cmdExec_err, which rolls everything back.
                g_objADOCn.Execute(strSQL_INSERT)
            Next
            ' blnTrans is cleared right after the commit, so a later error does not try to roll
            ' back a finished transaction.
            g_objADOCn.CommitTrans()
            blnTrans = False


        End If

        ' Edit mode deletes the set loaded at start-up by its creation stamp and writes it back
        ' under the same N9015_CREDATE, so Load can find it again with the same key. Both run in one
        ' transaction: a failing statement goes to Form_cmdExec_err, which rolls it back and
        ' leaves the stored set as it was.
        If m_strTranskbn = "0" AndAlso Not String.Equals(m_strTblCreateDate, "") Then
            g_objADOCn.BeginTrans()
            blnTrans = True
            'load時にデータが取得した場合、状態はmodifyです。
            strSQL_DELETE = "DELETE FROM N9015_GENTEITBL WHERE "
            strSQL_DELETE = strSQL_DELETE & "N9015_HOKENSYANO='" & NEAG66_QuoteText(m_strHonkenId) & "'"
            strSQL_DELETE = strSQL_DELETE & " AND N9015_RECKBN= '" & NEAG66_QuoteText(m_strRecKbn) & "'"
            strSQL_DELETE = strSQL_DELETE & " AND N9015_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
            g_objADOCn.Execute(strSQL_DELETE)

            ' Each row takes the columns the grid does not show from the first loaded record,
            ' because MoveFirst runs on every pass. These are the creation time, reason code,
            ' transfer flag, user, first registration time and dummy. Differing values in later
            ' stored records are replaced by the first record's values.
            For i = 1 To NEAG66_vaSp.Sheets(0).RowCount
                'レコードセットを先頭に移動
                m_retNEAG66info.MoveFirst()
                '追加のSQL作成、実行していただきます。
                strSQL_INSERT = "INSERT INTO N9015_GENTEITBL (N9015_HOKENSYANO, N9015_CREDATE, N9015_RECKBN, N9015_RECSEQ, N9015_IDOYMD, N9015_IDOJIYUU, N9015_TEISEIYMD, N9015_TEISEIKBNCD, N9015_TEISEIKBNNM, N9015_NO, N9015_SVCESRCD, N9015_SVCESRCDNM, N9015_SISETUSZHKNNO, N9015_ITAKUTANICD, N9015_ITAKUTANINM, N9015_ITAKUSEIKYUCD, N9015_ITAKUSEIKYUNM, N9015_ITAKUSYURUICD, N9015_ITAKUSYURUINM, N9015_ITAKUKEISANCD, N9015_ITAKUKEISANNM, N9015_SVCEKOCD, N9015_TEKISTRYM, N9015_TEKIENDYM, N9015_ITAKUWARIAI, N9015_ITAKUKINGAKU, N9015_TRANSKBN, N9015_TRANSDATE, N9015_SINSAYM, N9015_MEDIAKBN, N9015_SYSUSERID, N9015_SYSREGDATE, N9015_SYSUPDDATE, N9015_DUMMY) VALUES("


                '保険者番号
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_HOKENSYANO").Value) & "',"
                '作成日時
                strSQL_INSERT = strSQL_INSERT & "'" & m_retNEAG66info.Fields("N9015_CREDATE").Value & "',"
                '入力区分
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_RECKBN").Value) & "',"
                '連番
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG00.FormatDate(i, "0000") & "',"
                '異動年月日
                strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 1)) & "',"
                '異動事由コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_IDOJIYUU").Value) & "',"
                '訂正年月日
                strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 2)) & "',"
                '訂正区分コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 3), 1)) & "',"
                '訂正区分名
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 3), 2)) & "',"
                '証記載保険者番号
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 4)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEAG66_GetMatrixValue(i, 4)) & "',"
                End If
                'サービス種類コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 5), 1)) & "',"
                'サービス種類名
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(NEA_GetValue(NEAG66_GetMatrixValue(i, 5), 2)) & "',"
                '指定事業者番号
                strSQL_INSERT = strSQL_INSERT & "null,"
                '委託単位コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '委託単位名
                strSQL_INSERT = strSQL_INSERT & "null,"
                '請求単位コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '請求単位名
                strSQL_INSERT = strSQL_INSERT & "null,"
                '種類コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '種類名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                '計算コード
                strSQL_INSERT = strSQL_INSERT & "null,"
                '計算名称
                strSQL_INSERT = strSQL_INSERT & "null,"
                'サービス項目コード
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_GetMatrixValue(i, 6) & "',"
                '適用開始年月
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 7)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 7)) & "',"
                End If
                '適用終了年月
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 8)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEA_FormatYMD(NEAG66_GetMatrixValue(i, 8)) & "',"
                End If
                '委託割合
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 9)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_GetMatrixValue(i, 9) & "',"
                End If

                '委託金額
                If String.IsNullOrEmpty(NEAG66_GetMatrixValue(i, 10)) Then
                    strSQL_INSERT = strSQL_INSERT & "null,"
                Else
                    If String.Equals(NEAG66_GetMatrixValue(i, 10), g_strInit) Then
                        strSQL_INSERT = strSQL_INSERT & "'" & g_strInit & "',"
                    Else
                        dblValue = Val(NEAG66_GetMatrixValue(i, 10))
                        strSQL_INSERT = strSQL_INSERT & "'" & dblValue & "',"
                    End If
                End If

                '異動区分
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_TRANSKBN").Value) & "',"
                '異動日時
                strSQL_INSERT = strSQL_INSERT & "null,"
                '審査年月
                strSQL_INSERT = strSQL_INSERT & "null,"
                ' As in the other branch, this null fills N9015_MEDIAKBN.
                strSQL_INSERT = strSQL_INSERT & "null,"

                '利用者ＩＤ
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_SYSUSERID").Value) & "',"
                '初版登録年月日
                strSQL_INSERT = strSQL_INSERT & "#" & NEAG00.FormatDate(m_retNEAG66info.Fields("N9015_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                '最新更新年月日
                strSQL_INSERT = strSQL_INSERT & "#" & updateDate & "#,"
                'ダミー
                strSQL_INSERT = strSQL_INSERT & "'" & NEAG66_QuoteText(m_retNEAG66info.Fields("N9015_DUMMY").Value) & "')"

                g_objADOCn.Execute(strSQL_INSERT)
            Next
            g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' g_strChange is set to this form's name only after a successful save. Cancels and error
        ' paths leave it unchanged.
        g_strChange = "NEAG66"
        Me.Cursor = Cursors.Default

        ' Close raises FormClosed, which closes the recordset, disposes the form and shows NEAG00.
        Close()              '自画面クローズ
        NEAG00.Visible = True       'メニュー画面表示

        Exit Sub

' Rolls back only when a transaction was begun and not yet committed. The form stays open with its
' data, so the user can correct the rows and save again.
Form_cmdExec_err:
        Me.Cursor = Cursors.Default
        strMessage = "NEAG66(NEAG66_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Takes 1-based row and column numbers, matching the loops in the save, and returns the cell
    ''' text with surrounding spaces removed. Short parameters are enough because rows are capped at
    ''' 9999. On error it shows a message and returns Nothing.
    ''' </summary>
    Private Function NEAG66_GetMatrixValue(intRow As Short, intCol As Short) As String
        Dim strMessage As String

        On Error GoTo form_getMatrixValue_err
        NEAG66_GetMatrixValue = Trim(NEAG66_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)
        Exit Function

form_getMatrixValue_err:
        'エラー対応コード記述
        strMessage = "NEAG66(NEAG66_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        Call MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Function

    'SQL文字列リテラル内の単一引用符を重ねる
    Private Function NEAG66_QuoteText(ByVal value As Object) As String
        ' For example, A'B becomes A''B. Concatenating with an empty string turns Nothing into an
        ' empty result.
        Return Replace(CStr(value & ""), "'", "''")
    End Function

    ''' <summary>
    ''' Removes highlights from row 0 only, then InitControl cuts the sheet back to that one row
    ''' with empty text. Row 0 keeps its cell types, so it stays editable, and the active cell
    ''' returns to the top-left.
    ''' </summary>
    Private Sub NEAG66_cmdReset_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG66_cmdReset.Click
        Dim strMessage As String
        On Error GoTo Form_cmdReset_err

        For i As Integer = 0 To NEAG66_vaSp.Sheets(0).ColumnCount - 1
            NEAG66_vaSp.Sheets(0).Cells(0, i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Next

        NEAG66_InitControl()

        With NEAG66_vaSp.Sheets(0)
            '次の列へ
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            NEAG66_vaSp.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
        End With
        Exit Sub

Form_cmdReset_err:
        strMessage = "NEAG66(NEAG66_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Sets header text and widths for the ten columns and empties row 0. RowCount = 1 discards
    ''' every other row, and column 3 gets a header and width only for kind '2' or '3'.
    ''' </summary>
    Private Sub NEAG66_InitControl()
        With NEAG66_vaSp.Sheets(0)
            .RowCount = 1
            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Cells(0, 0).Text = ""

            .Columns(1).Width = 150
            .ColumnHeader.Cells(0, 1).Value = "訂正年月日"
            .Cells(0, 1).Text = ""

            .Columns(2).Width = 85
            .ColumnHeader.Cells(0, 2).Value = "訂正区分"
            .Cells(0, 2).Text = ""

            If String.Equals(m_strRecKbn, "2") Then
                .Columns(3).Width = 90
                .ColumnHeader.Cells(0, 3).Value = "証記載" & vbCrLf & "保険者番号"
            ElseIf String.Equals(m_strRecKbn, "3") Then
                .Columns(3).Width = 98
                .ColumnHeader.Cells(0, 3).Value = "事業所番号"
            End If

            .Cells(0, 3).Text = ""

            .Columns(4).Width = 140
            .ColumnHeader.Cells(0, 4).Value = "サービス種類"
            .Cells(0, 4).Text = ""

            .Columns(5).Width = 90
            .ColumnHeader.Cells(0, 5).Value = "サービス" & vbCrLf & _
                                            "項目コード"
            .Cells(0, 5).Text = ""

            .Columns(6).Width = 120
            .ColumnHeader.Cells(0, 6).Value = "適用開始年月"
            .Cells(0, 6).Text = ""

            .Columns(7).Width = 120
            .ColumnHeader.Cells(0, 7).Value = "適用終了年月"
            .Cells(0, 7).Text = ""

            .Columns(8).Width = 100
            .ColumnHeader.Cells(0, 8).Value = "委託割合"
            .Cells(0, 8).Text = ""

            .Columns(9).Width = 100
            .ColumnHeader.Cells(0, 9).Value = "委託金額"
            .Cells(0, 9).Text = ""

        End With
    End Sub

    ''' <summary>
    ''' Handles each cell move in two steps. The cell being left is expanded into its long display
    ''' form, and the cell being entered is shrunk to its short typing form. Users type compact
    ''' codes, but the cells keep the long form that validation expects.
    ''' </summary>
    Private Sub NEAG66_vaSp_LeaveCell(sender As Object, eventArgs As LeaveCellEventArgs) Handles NEAG66_vaSp.LeaveCell
        Dim strMsg As String = String.Empty
        Dim strMessage As String = String.Empty
        Dim tmpDate As String = String.Empty
        Dim tmpLeaveData As String = String.Empty
        Dim inputdata As Double
        Dim intCol As Integer = 0
        Dim intNewCol As Integer = 0
        Dim intRow As Integer = 0
        Dim intNewRow As Integer = 0

        On Error GoTo Form_LeaveCell_err

        intCol = eventArgs.Column
        intNewCol = eventArgs.NewColumn
        intRow = eventArgs.Row
        intNewRow = eventArgs.NewRow
        Select Case intCol
            Case 0, 1 '年月日
                With NEAG66_vaSp.Sheets(0)
                    ' Only a 7-character entry is expanded: a key character followed by a
                    ' two-digit year, month and day. With an era entry such as 'R:令和', 'R050401'
                    ' becomes 'R:令和05年04月01日'. The result is kept only when IsDate_Check accepts
                    ' it without its first two characters; otherwise the typed text stays.
                    If Len(.Cells(intRow, intCol).Text) = 7 Then

                        strMsg = .Cells(intRow, intCol).Text
                        g_arrNengou = Split(g_strNengou, "/")

                        For iCnt As Integer = 0 To UBound(g_arrNengou)

                            If Strings.Left(strMsg, 1) = Strings.Left(g_arrNengou(iCnt), 1) Then
                                tmpDate = g_arrNengou(iCnt) & Mid(strMsg, 2, 2) & "年" & Mid(strMsg, 4, 2) & "月" & Strings.Right(strMsg, 2) & "日"
                                If IsDate_Check(Strings.Right(tmpDate, Len(tmpDate) - 2)) Then
                                    .Cells(intRow, intCol).Text = tmpDate
                                    Exit For
                                End If
                            End If
                        Next

                    End If
                End With
            Case 6, 7 '年月
                With NEAG66_vaSp.Sheets(0)
                    ' Year and month work the same way with 5 characters. For example, 'R0504'
                    ' becomes 'R:令和05年04月'.
                    If Len(.Cells(intRow, intCol).Text) = 5 Then

                        strMsg = .Cells(intRow, intCol).Text
                        g_arrNengou = Split(g_strNengou, "/")

                        For iCnt As Integer = 0 To UBound(g_arrNengou)
                            If Strings.Left(strMsg, 1) = Strings.Left(g_arrNengou(iCnt), 1) Then
                                tmpDate = g_arrNengou(iCnt) & Mid(strMsg, 2, 2) & "年" & Mid(strMsg, 4, 2) & "月"
                                If IsDate_Check(Strings.Right(tmpDate, Len(tmpDate) - 2)) Then
                                    .Cells(intRow, intCol).Text = tmpDate
                                    Exit For
                                End If
                            End If
                        Next

                    End If
                End With
            Case 8
                With NEAG66_vaSp.Sheets(0)
                    ' Only numeric text is normalized whose character count equals its byte count
                    ' in the system's default encoding. That rules out text with characters that
                    ' take more than one byte there.
                    If IsNumeric(.Cells(intRow, intCol).Text) AndAlso Len(.Cells(intRow, intCol).Text) = System.Text.Encoding.Default.GetByteCount(.Cells(intRow, intCol).Text) Then
                        inputdata = Val(.Cells(intRow, intCol).Text)
                        tmpLeaveData = CStr(inputdata)
                        ' A whole number of up to three digits gets '.00', so '50' becomes
                        ' '50.00'. A value with a point and up to six characters is rewritten as
                        ' Val prints it, and one decimal digit is padded, so '012.5' becomes
                        ' '12.50'. Longer values stay as typed.
                        If InStr(tmpLeaveData, ".") = 0 Then
                            If Len(tmpLeaveData) <= 3 Then
                                tmpLeaveData = tmpLeaveData + ".00"
                                .Cells(intRow, intCol).Text = tmpLeaveData
                            End If
                        Else
                            If Len(tmpLeaveData) <= 6 Then
                                .Cells(intRow, intCol).Text = tmpLeaveData

                                If Len(tmpLeaveData) - InStr(tmpLeaveData, ".") = 1 AndAlso Len(tmpLeaveData) <= 5 Then
                                    .Cells(intRow, intCol).Text = tmpLeaveData & "0"
                                End If
                            End If
                        End If

                    End If
                End With
        End Select

        ' Entering a date cell shrinks the long form back to 7 characters. It reads the key at
        ' position 1 and the year, month and day at positions 5, 8 and 11, so 'R:令和05年04月01日'
        ' becomes 'R050401'. If the text is not a date, or the result is not 7 characters long,
        ' the cell text is put back unchanged.
        Select Case intNewCol
            Case 0, 1 '年月日

                With NEAG66_vaSp.Sheets(0)
                    If .Cells(intNewRow, intNewCol).Text <> "" Then
                        tmpDate = NEAG66_vaSp.Sheets(0).Cells(intNewRow, intNewCol).Text

                        If IsDate(NEAG00.FormatDate(Mid(.Cells(intNewRow, intNewCol).Text, 3, Len(.Cells(intNewRow, intNewCol).Text) - 1), "yyyy/MM/dd")) Then
                            strMsg = Strings.Left(.Cells(intNewRow, intNewCol).Text, 1) & Mid(.Cells(intNewRow, intNewCol).Text, 5, 2) & Mid(.Cells(intNewRow, intNewCol).Text, 8, 2) & Mid(.Cells(intNewRow, intNewCol).Text, 11, 2)
                            If Len(strMsg) = 7 Then
                                .Cells(intNewRow, intNewCol).Text = strMsg
                            Else
                                .Cells(intNewRow, intNewCol).Text = tmpDate
                            End If
                        Else
                            .Cells(intNewRow, intNewCol).Text = tmpDate
                        End If
                    End If
                End With

            ' Year-month cells shrink the same way to 5 characters, so 'R:令和05年04月' becomes
            ' 'R0504'.
            Case 6, 7 '年月

                With NEAG66_vaSp.Sheets(0)
                    If .Cells(intNewRow, intNewCol).Text <> "" Then
                        tmpDate = .Cells(intNewRow, intNewCol).Text
                        If IsDate(NEAG00.FormatDate(Mid(.Cells(intNewRow, intNewCol).Text, 3, Len(.Cells(intNewRow, intNewCol).Text) - 1), "yyyy/MM")) Then
                            strMsg = Strings.Left(.Cells(intNewRow, intNewCol).Text, 1) & Mid(.Cells(intNewRow, intNewCol).Text, 5, 2) & Mid(.Cells(intNewRow, intNewCol).Text, 8, 2)
                            If Len(strMsg) = 5 Then
                                .Cells(intNewRow, intNewCol).Text = strMsg
                            Else
                                .Cells(intNewRow, intNewCol).Text = tmpDate
                            End If
                        Else
                            .Cells(intNewRow, intNewCol).Text = tmpDate
                        End If
                    End If

                End With
        End Select
        Exit Sub

Form_LeaveCell_err:
        strMessage = "NEAG66(NEAG66_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    Public Function NEAG66_InputSpCheck_Proc(ByRef dicSpContent As Collections.Generic.Dictionary(Of Integer, String),
                                      ByRef strSpCode As String,
                                      ByRef strErrMsg As String) As Boolean
        ' Checks one row in column order and stops at the first failure. It puts the failing key
        ' (1 to 10, the grid column plus one) in strSpCode and a message in strErrMsg. Success
        ' sets strSpCode to 0.
        Dim blnCheckDate As Boolean
        Dim dateString As String

        Dim kigen1 As String = String.Empty
        Dim kigen2 As String = String.Empty

        ' Digits only. Used for the six-digit number of kind '2' and for the amount.
        Const strRegisterNo As String = "^[0-9]+$"
        ' Digits and capital letters except I, O and Q. Used for the ten-character office number
        ' and the four-character service item code.
        Const strUseridRegex As String = "^[0-9A-HJ-NPR-Z]+$"

        On Error GoTo Form_InputSpCheck_err

        '異動年月日
        If String.IsNullOrEmpty(dicSpContent(1)) Then
            strSpCode = 1
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        End If

        dateString = ""
        ' A date must be in the long form, with ':' exactly at position 2 and containing 年, 月 and
        ' 日. The text from position 3 then goes through FormatDate and IsDate. A short entry such
        ' as 'R050401' fails here because it has no ':'.
        If Not String.IsNullOrEmpty(dicSpContent(1)) Then
            If InStr(dicSpContent(1), ":") = 0 Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent(1), ":") <> 2 Or InStr(dicSpContent(1), "年") = 0 Or InStr(dicSpContent(1), "月") = 0 Or InStr(dicSpContent(1), "日") = 0 Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            dateString = NEAG00.FormatDate(Mid(dicSpContent(1), 3), "yyyy/MM/dd")
        End If

        blnCheckDate = IsDate(dateString)
        If blnCheckDate = False Then
            strSpCode = 1
            strErrMsg = "入力した異動年月日が日付形式ではありません。" & "もう一度入力してください。"
            Return False
        End If

        '訂正年月日
        If String.IsNullOrEmpty(dicSpContent(2)) Then
            strSpCode = 2
            strErrMsg = "訂正年月日が設定されていません。設定してください。"
            Return False
        End If

        dateString = ""
        If Not String.IsNullOrEmpty(dicSpContent(2)) Then
            If InStr(dicSpContent(2), ":") = 0 Then
                strSpCode = 2
                strErrMsg = "入力した訂正年月日が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent(2), ":") <> 2 Or InStr(dicSpContent(2), "年") = 0 Or InStr(dicSpContent(2), "月") = 0 Or InStr(dicSpContent(2), "日") = 0 Then
                strSpCode = 2
                strErrMsg = "入力した訂正年月日が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            dateString = NEAG00.FormatDate(Mid(dicSpContent(2), 3), "yyyy/MM/dd")
        End If

        blnCheckDate = IsDate(dateString)
        If blnCheckDate = False Then
            strSpCode = 2
            strErrMsg = "入力した訂正年月日が日付形式ではありません。" & "もう一度入力してください。"
            Return False
        End If

        '訂正区分
        If String.IsNullOrEmpty(dicSpContent(3)) Then
            strSpCode = 3
            strErrMsg = "訂正区分が設定されていません。設定してください。"
            Return False
        End If

        ' The combo text must equal a whole list entry, so a typed prefix that was not completed
        ' is rejected.
        If Array.LastIndexOf(arrTeiseikbn, dicSpContent(3)) < 0 Then
            strSpCode = 3
            strErrMsg = "訂正区分に誤りがあります。" & "もう一度入力してください。"
            Return False
        End If

        '証記録保険者番号（入力区分２のとき）
        If String.Equals(m_strRecKbn, "2") Then
            ' For kind '2' the number is optional, but when given it must be exactly six digits.
            If Not String.IsNullOrEmpty(dicSpContent(4)) Then
                If Not Regex.Match(dicSpContent(4), strRegisterNo).Success Then
                    strSpCode = 4
                    strErrMsg = "証記載保険者番号は数字以外の値が入力されています。" & "もう一度入力してください。"
                    Return False
                End If
                If Not Len(dicSpContent(4)) = 6 Then
                    strSpCode = 4
                    strErrMsg = "証記載保険者番号の桁数に誤りがあります。" & "もう一度入力してください。"
                    Return False
                End If
            End If
        ElseIf String.Equals(m_strRecKbn, "3") Then
            '事業所番号
            If String.IsNullOrEmpty(dicSpContent(4)) Then
                strSpCode = 4
                strErrMsg = "事業所番号が設定されていません。設定してください。"
                Return False
            End If

            ' For kind '3' the office number is required. It must use only the allowed letters and
            ' digits, be single-byte and be exactly ten characters long.
            If Not Regex.Match(dicSpContent(4), strUseridRegex).Success Then
                strSpCode = 4
                strErrMsg = "事業所番号に規定英数字以外の値が入力されています。" & "もう一度入力してください。"
                Return False
            End If

            If Not Len(dicSpContent(4)) = System.Text.Encoding.Default.GetByteCount(dicSpContent(4)) OrElse Not Len(dicSpContent(4)) = 10 Then
                strSpCode = 4
                strErrMsg = "事業所番号の桁数に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If
        End If

        'サービス種類
        If String.IsNullOrEmpty(dicSpContent(5)) Then
            strSpCode = 5
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            Return False
        End If

        If Array.LastIndexOf(arrSvcesr, dicSpContent(5)) < 0 Then
            strSpCode = 5
            strErrMsg = "サービス種類に誤りがあります。" & "もう一度入力してください。"
            Return False
        End If

        'サービス項目コード
        If String.IsNullOrEmpty(dicSpContent(6)) Then
            strSpCode = 6
            strErrMsg = "サービス項目コードが設定されていません。設定してください。"
            Return False
        End If

        ' The service item code is required, uses the same character set and must be exactly four
        ' single-byte characters.
        If Not Regex.Match(dicSpContent(6), strUseridRegex).Success Then
            strSpCode = 6
            strErrMsg = "サービス項目コードは規定英数字以外の値が入力されています。" & "もう一度入力してください。"
            Return False
        End If

        If Not Len(dicSpContent(6)) = System.Text.Encoding.Default.GetByteCount(dicSpContent(6)) OrElse Not Len(dicSpContent(6)) = 4 Then
            strSpCode = 6
            strErrMsg = "サービス項目コードの桁数に誤りがあります。" & "もう一度入力してください。"
            Return False
        End If

        '適用開始年月
        If Not String.IsNullOrEmpty(dicSpContent(7)) Then
            ' The start month is optional. When it is empty, kigen1 stays '' and the order check
            ' below cannot fail, because '' is never greater than another string.
            kigen1 = ""

            If InStr(dicSpContent(7), ":") = 0 Then
                strSpCode = 7
                strErrMsg = "入力した適用開始年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent(7), ":") <> 2 Or InStr(dicSpContent(7), "年") = 0 Or InStr(dicSpContent(7), "月") = 0 Then
                strSpCode = 7
                strErrMsg = "入力した適用開始年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            kigen1 = NEAG00.FormatDate(Mid(dicSpContent(7), 3), "yyyy/MM")
            blnCheckDate = IsDate(kigen1)
            If blnCheckDate = False Then
                strSpCode = 7
                strErrMsg = "入力した適用開始年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If
        End If

        '適用終了年月
        If Not String.IsNullOrEmpty(dicSpContent(8)) AndAlso Not String.Equals(dicSpContent(8), g_strInit) Then
            ' An end month that is empty or equal to g_strInit skips these checks.
            kigen2 = ""

            If InStr(dicSpContent(8), ":") = 0 Then
                strSpCode = 8
                strErrMsg = "入力した適用終了年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent(8), ":") <> 2 Or InStr(dicSpContent(8), "年") = 0 Or InStr(dicSpContent(8), "月") = 0 Then
                strSpCode = 8
                strErrMsg = "入力した適用終了年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            kigen2 = NEAG00.FormatDate(Mid(dicSpContent(8), 3), "yyyy/MM")
            blnCheckDate = IsDate(kigen2)
            If blnCheckDate = False Then
                strSpCode = 8
                strErrMsg = "入力した適用終了年月が日付形式ではありません。" & "もう一度入力してください。"
                Return False
            End If

            ' With '/' removed, both months are compared as strings. For equal-width yyyyMM values
            ' this matches date order, so a start of 202304 with an end of 202203 fails.
            kigen1 = Replace(kigen1, "/", "")
            kigen2 = Replace(kigen2, "/", "")

            If kigen1 > kigen2 Then
                strSpCode = 8
                strErrMsg = "適用開始年月と適用終了年月の前後関係に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If
        End If

        '委託割合
        If Not String.IsNullOrEmpty(dicSpContent(9)) AndAlso Not String.Equals(dicSpContent(9), g_strInit) Then
            ' The ratio must be single-byte numeric, above zero and have exactly two digits after
            ' the point, which is the shape LeaveCell produces. '50.00' passes; '50', '12.5' and
            ' '0.00' fail.
            If Not (IsNumeric(dicSpContent(9)) AndAlso Len(dicSpContent(9)) = System.Text.Encoding.Default.GetByteCount(dicSpContent(9))) OrElse Val(dicSpContent(9)) <= 0 Then
                strSpCode = 9
                strErrMsg = "委託割合に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent(9), ".") = 0 Then
                strSpCode = 9
                strErrMsg = "委託割合に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If

            If Not Len(dicSpContent(9)) - InStr(dicSpContent(9), ".") = 2 Then
                strSpCode = 9
                strErrMsg = "委託割合に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If
        End If

        '委託金額
        If Not String.IsNullOrEmpty(dicSpContent(10)) AndAlso Not String.Equals(dicSpContent(10), g_strInit) Then
            ' The amount must be digits only and at most six of them, so '999999' passes and
            ' '1000000' fails.
            If Not Regex.Match(dicSpContent(10), strRegisterNo).Success Then
                strSpCode = 10
                strErrMsg = "委託金額は数字以外の値が入力されています。" & "もう一度入力してください。"
                Return False
            End If

            If Len(dicSpContent(10)) > 6 Then
                strSpCode = 10
                strErrMsg = "委託金額に誤りがあります。" & "もう一度入力してください。"
                Return False
            End If
        End If

        strSpCode = 0
        strErrMsg = Nothing
        Return True

' A runtime error returns False with the error number and text as the message. strSpCode is left
' as it was.
Form_InputSpCheck_err:
        strErrMsg = CStr(Err.Number) & Err.Description
        Return False
    End Function

    ''' <summary>
    ''' Refreshes the status-bar clock. The date panel is rewritten only when the day changes; the
    ''' time panel is rewritten on every tick.
    ''' </summary>
    Private Sub Timer66_Tick(sender As Object, e As EventArgs) Handles Timer66.Tick
        If CDate(System.DateTime.Now).ToString("yyyy/MM/dd") <> Me._StatusBar1_Panel2.Text Then
            Me._StatusBar1_Panel2.Text = CDate(System.DateTime.Now).ToString("yyyy/MM/dd")
        End If
        Me._StatusBar1_Panel3.Text = CDate(System.DateTime.Now).ToString("HH:mm")
    End Sub

    ''' <summary>
    ''' Enter moves to the next column and wraps to the next row, and Shift+Enter moves back. The
    ''' same keys are mapped in the map used while a cell editor has focus, so they behave the same
    ''' while typing.
    ''' </summary>
    Private Sub NEAG66_EditEnter()
        Dim objInput As New InputMap

        objInput = NEAG66_vaSp.GetInputMap(InputMapMode.WhenFocused)
        '［Enter］キーでの移動方向を設定
        '・標準は下方向へと移動するようになっている

        objInput.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        objInput.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        objInput = NEAG66_vaSp.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        objInput.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        objInput.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        NEAG66_vaSp.Focus()
    End Sub

    ''' <summary>
    ''' Ctrl+C turns off automatic clipboard handling and copies the active sheet, headings
    ''' included, through ClipboardCopy. Ctrl+V turns automatic handling back on so the grid's own
    ''' paste runs.
    ''' </summary>
    Private Sub NEAG66_vaSp_KeyDown(sender As Object, e As KeyEventArgs) Handles NEAG66_vaSp.KeyDown
        '複写
        If e.KeyCode = Keys.C AndAlso e.Control = True Then
            NEAG66_vaSp.AutoClipboard = False
            NEAG66_vaSp_Sheet1.ClipboardCopy(ClipboardCopyOptions.ActiveSheetIncludeHeading)
        ElseIf e.KeyCode = Keys.V AndAlso e.Control = True Then
            NEAG66_vaSp.AutoClipboard = True
        End If
    End Sub

    ''' <summary>
    ''' Entering any cell turns automatic clipboard handling back on after Ctrl+C has turned it off.
    ''' </summary>
    Private Sub NEAG66_vaSp_EnterCell(sender As Object, e As EnterCellEventArgs) Handles NEAG66_vaSp.EnterCell
        NEAG66_vaSp.AutoClipboard = True
    End Sub
End Class
