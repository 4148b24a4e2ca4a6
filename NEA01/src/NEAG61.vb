' Edits, in a FarPoint Spread grid, the change-notification rows stored in N9014_GENIDOTBL for the
' insured number held in NEA_Comn.g_strHihknNo, then saves them back. The caller passes a create
' date and a transaction kind through NEAG61_SetParam before the form loads. Load builds one
' shared cell type per column from six master lists and, when a create date was given, fills the
' grid from the stored rows. Exec checks each row with NEAG61_InputSpCheck_Proc, deletes the old
' rows and inserts the grid inside one transaction, then closes. LeaveCell switches the date
' column between a compact 7-character entry and its expanded form, and closing always makes
' NEAG00 visible again.
Imports FarPoint.Win.Spread
Imports ADODB
Imports FarPoint.Win.Spread.CellType

Friend Class NEAG61
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Create date handed in by NEAG61_SetParam. When it is not empty, Load fetches the set stored
    ''' under it, and Exec (with transaction kind "0") deletes and reinserts that same set; when it
    ''' is empty the grid starts blank.
    ''' </summary>
    Private m_strTblCreateDate As String
    ''' <summary>
    ''' Set in Load from characters 2 to 11 of NEA_Comn.g_strHihknNo; used as the N9014_HOKENSYANO
    ''' key in the load query, in both deletes and in the inserts of the first save branch.
    ''' </summary>
    Private m_strHonkenId As String
    ''' <summary>
    ''' Transaction kind from NEAG61_SetParam. "1" makes Exec warn about existing rows with
    ''' N9014_TRANSKBN '0' and replace them; "0" with a create date replaces the loaded set.
    ''' </summary>
    Private m_strTranskbn As String
    ''' <summary>
    ''' Used only by Load; Exec declares a local strSql, which hides this field because Visual Basic
    ''' names ignore case.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Recordset filled by Load and left open. The "0" save branch moves back to its first record
    ''' to copy the columns the grid does not show, so that branch depends on Load having filled it.
    ''' </summary>
    Private m_retNEAG61info As New Recordset
    ''' <summary>
    ''' Master entries for the change-kind column. Load matches a stored code against each entry's
    ''' first character; the row check requires the cell text to equal an entry exactly; the insert
    ''' splits the text into code and name.
    ''' </summary>
    Private arrIdokbn() As String
    ''' <summary>
    ''' Master entries for the service-type column; Load matches stored codes against the first two
    ''' characters of each entry rather than one.
    ''' </summary>
    Private arrSvcesr() As String
    Private arrItakutani() As String
    Private arrItakuseikyu() As String
    Private arrItakusyurui() As String
    Private arrItakukeisan() As String
    Private iCount As Integer
    ''' <summary>
    ''' Set to 1 by PreviewKeyDown when the last key the grid saw was Shift+Tab, otherwise 0; the
    ''' Advance handler reads it to decide where focus leaves the grid.
    ''' </summary>
    Private shiftKeyDownFlg As Integer = 0
    ''' <summary>
    ''' Each cell type below is one instance shared by every cell in its column, so the settings
    ''' Load puts on it apply to loaded rows and to rows AddLine appends later alike.
    ''' </summary>
    Dim txtIdoymdType As New FarPoint.Win.Spread.CellType.TextCellType
    Dim cmbIdokbnType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim txtJigyousyonoType As New FarPoint.Win.Spread.CellType.TextCellType
    Dim cmbSvcesrType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim txtSisetuszhknnoType As New FarPoint.Win.Spread.CellType.TextCellType
    Dim cmbItakutaniType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim cmbItakuseikyuType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim cmbItakusyuruiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim cmbItakukeisanType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Dim lActiveNum As Long

    ''' <summary>
    ''' NEAG61_FormClosed
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs each time the form closes, including after Exec calls Close. Disposing releases the
        ' grid and its cell types; the base screen NEAG00 is then made visible again so the user
        ' returns to it.
        On Error GoTo ErrorHandler

        Call Me.Dispose()
        'ベースとなる画面を表示する
        NEAG00.Visible = True

        Exit Sub

ErrorHandler:
        Dim strMessage As String = "NEAG61(NEAG61_FormClosed)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
                                & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' NEAG61_cmdAddLine_Click
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_cmdAddLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG61_cmdAddLine.Click
        On Error GoTo ErrorHandler
        ' Appends one row, up to a limit of 9999 rows; after the increment the new row sits at
        ' index RowCount - 1.
        If Me.NEAG61_vaSp.Sheets(0).RowCount < 9999 Then
            With Me.NEAG61_vaSp.Sheets(0)
                .RowCount += 1
                ' Gives each cell of the new row the shared type for its column, so it gets the
                ' same combo lists and length limits as the loaded rows. Example: with 3 rows,
                ' RowCount becomes 4 and the types go on row index 3.
                .Cells(.RowCount - 1, 0).CellType = txtIdoymdType
                .Cells(.RowCount - 1, 1).CellType = cmbIdokbnType
                .Cells(.RowCount - 1, 2).CellType = txtJigyousyonoType
                .Cells(.RowCount - 1, 3).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 4).CellType = txtSisetuszhknnoType
                .Cells(.RowCount - 1, 5).CellType = cmbItakutaniType
                .Cells(.RowCount - 1, 6).CellType = cmbItakuseikyuType
                .Cells(.RowCount - 1, 7).CellType = cmbItakusyuruiType
                .Cells(.RowCount - 1, 8).CellType = cmbItakukeisanType
            End With
        Else
            ' Shown instead of adding when the grid already holds 9999 rows.
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If

        Exit Sub

ErrorHandler:
        Dim strMessage As String = "NEAG61(NEAG61_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
                                & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' NEAG61_cmdDelLine_Click
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_cmdDelLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG61_cmdDelLine.Click
        On Error GoTo ErrorHandler

        With Me.NEAG61_vaSp.Sheets(0)
            ' The last remaining row is never removed, so deleting cannot leave the grid empty.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    ' Removes only the row holding the active cell, not every selected row, after
                    ' the user confirms.
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With

        Exit Sub

ErrorHandler:
        Dim strMessage As String = "NEAG61(NEAG61_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
                                & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' NEAG61_SetParam
    ''' </summary>
    ''' <param name="strCreateDate"></param>
    ''' <param name="strTranskbn"></param>
    Public Sub NEAG61_SetParam(ByVal strCreateDate As String, ByVal strTranskbn As String)
        ' Has to run before the form loads: Load reads the create date to decide whether to fetch
        ' stored rows, and Exec reads both values to choose which save branch runs.
        m_strTblCreateDate = strCreateDate
        m_strTranskbn = strTranskbn
    End Sub

    ''' <summary>
    ''' NEAG61_Load
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_Load(eventSender As Object, eventArgs As EventArgs) Handles Me.Load

        Dim strMessage As String
        Dim idx As Integer

        ' 自動完成
        Dim autoCompleteIdokbn As New AutoCompleteStringCollection() ' 異動区分; 

        Dim autoCompleteSvcesr As New AutoCompleteStringCollection() ' サービス種類; 
        Dim autoCompleteItakutani As New AutoCompleteStringCollection() ' 委託料設定単位; 
        Dim autoCompleteItakuseikyu As New AutoCompleteStringCollection() ' 原案作成委託料請求先; 
        Dim autoCompleteItakusyurui As New AutoCompleteStringCollection() ' 委託料種類; 
        Dim autoCompleteItakukeisan As New AutoCompleteStringCollection() ' 委託料計算端数処理方法; 

        Dim Index As Integer

        ' From here any error shows a message and then runs End, which stops the whole application
        ' rather than only closing this form.
        On Error GoTo LoadError

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Takes 10 characters starting at the second; for "X1234567890" the key is "1234567890". A
        ' shorter number yields whatever characters remain.
        m_strHonkenId = Mid(NEA_Comn.g_strHihknNo, 2, 10)

        lActiveNum = NEA_Comn.GetActiveWindow()

        ' Centres the form on the primary screen; the division gives a Double that is rounded into
        ' the integer position, e.g. (1920 - 1000) / 2 = 460.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' Status bar date and time at load; Timer61_Tick keeps them current afterwards.
        _StatusBar1_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
        _StatusBar1_Panel3.Text = Date.Now.ToString("HH:mm")

        '画面初期化
        Call NEAG61_InitControl()

        ' Splits the era list on "/"; LeaveCell splits it again itself before expanding a date.
        NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")

        ' Remaps Enter in the grid and gives the grid focus before the lists are loaded.
        Call NEAG61_EditEnter()

        ''異動区分マスタ
        arrIdokbn = NEA_Comn.NEA_GetEntryDBInfo("24")
        'サービス種類
        arrSvcesr = NEA_Comn.NEA_GetEntryDBInfo("532")
        ''委託料設定単位
        arrItakutani = NEA_Comn.NEA_GetEntryDBInfo("528")
        ''原案作成委託料請求先マスタ
        arrItakuseikyu = NEA_Comn.NEA_GetEntryDBInfo("529")
        ''委託料種類マスタ
        arrItakusyurui = NEA_Comn.NEA_GetEntryDBInfo("530")
        ''委託料計算端数処理方法マスタ
        arrItakukeisan = NEA_Comn.NEA_GetEntryDBInfo("531")

        ' 異動年月日に対するエントリー制御を行う
        txtIdoymdType.MaxLength = 13
        ' 異動区分に対するエントリー制御を行う
        autoCompleteIdokbn.AddRange(arrIdokbn)
        ' The same array feeds the drop-down items, the autocomplete source and the membership
        ' check in NEAG61_InputSpCheck_Proc, so typed text passes only if it matches an entry in
        ' full.
        cmbIdokbnType.Items = arrIdokbn
        cmbIdokbnType.Editable = True
        cmbIdokbnType.AutoCompleteCustomSource = autoCompleteIdokbn
        ' Editable lets the user type instead of picking; Append completes typed text inline with
        ' the first matching entry from the custom source.
        cmbIdokbnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbIdokbnType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Caps typed text at 30 characters.
        cmbIdokbnType.MaxLength = 30

        ' 事業所番号に対するエントリー制御を行う
        txtJigyousyonoType.MaxLength = 10
        ' サービス種類に対するエントリー制御を行う
        autoCompleteSvcesr.AddRange(arrSvcesr)
        ' Service-type column set up the same way, from the list whose codes Load matches by two
        ' characters.
        cmbSvcesrType.Items = arrSvcesr
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = autoCompleteSvcesr
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbSvcesrType.MaxLength = 30

        ' 施設所在保険者番号に対するエントリー制御を行う
        txtSisetuszhknnoType.MaxLength = 6
        ' 委託料設定単位に対するエントリー制御を行う
        autoCompleteItakutani.AddRange(arrItakutani)
        ' Fee setting unit column; optional unless the change kind is "1:新規", but any text given
        ' must be in this list.
        cmbItakutaniType.Items = arrItakutani
        cmbItakutaniType.Editable = True
        cmbItakutaniType.AutoCompleteCustomSource = autoCompleteItakutani
        cmbItakutaniType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakutaniType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakutaniType.MaxLength = 30
        ' 原案作成委託料請求先に対するエントリー制御を行う
        autoCompleteItakuseikyu.AddRange(arrItakuseikyu)
        ' Billing destination column, with the same optional-unless-"1:新規" rule.
        cmbItakuseikyuType.Items = arrItakuseikyu
        cmbItakuseikyuType.Editable = True
        cmbItakuseikyuType.AutoCompleteCustomSource = autoCompleteItakuseikyu
        cmbItakuseikyuType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakuseikyuType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakuseikyuType.MaxLength = 30
        ' 委託料種類に対するエントリー制御を行う
        autoCompleteItakusyurui.AddRange(arrItakusyurui)
        ' Fee type column, with the same optional-unless-"1:新規" rule.
        cmbItakusyuruiType.Items = arrItakusyurui
        cmbItakusyuruiType.Editable = True
        cmbItakusyuruiType.AutoCompleteCustomSource = autoCompleteItakusyurui
        cmbItakusyuruiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakusyuruiType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakusyuruiType.MaxLength = 30
        ' 委託料計算端数処理方法に対するエントリー制御を行う
        autoCompleteItakukeisan.AddRange(arrItakukeisan)
        ' Rounding method column; never required, and NEA_Comn.g_strInit is accepted here besides
        ' the list entries.
        cmbItakukeisanType.Items = arrItakukeisan
        cmbItakukeisanType.Editable = True
        cmbItakukeisanType.AutoCompleteCustomSource = autoCompleteItakukeisan
        cmbItakukeisanType.AutoCompleteMode = AutoCompleteMode.Append
        cmbItakukeisanType.AutoCompleteSource = AutoCompleteSource.CustomSource
        cmbItakukeisanType.MaxLength = 30
        ' InitControl left a single row, so row 0 gets its types here; when stored rows load, the
        ' sheet is resized and every row receives its types again in the loop below.
        With Me.NEAG61_vaSp.Sheets(0)
            .Cells(0, 0).CellType = txtIdoymdType
            .Cells(0, 1).CellType = cmbIdokbnType
            .Cells(0, 2).CellType = txtJigyousyonoType
            .Cells(0, 3).CellType = cmbSvcesrType
            .Cells(0, 4).CellType = txtSisetuszhknnoType
            .Cells(0, 5).CellType = cmbItakutaniType
            .Cells(0, 6).CellType = cmbItakuseikyuType
            .Cells(0, 7).CellType = cmbItakusyuruiType
            .Cells(0, 8).CellType = cmbItakukeisanType
        End With
        ' Stored rows are loaded only when a create date was passed in; otherwise the user starts
        ' from the one empty row.
        If m_strTblCreateDate <> "" Then
            ' Closes any recordset left open before it is replaced.
            If m_retNEAG61info.State = ObjectStateEnum.adStateOpen Then m_retNEAG61info.Close()
            ' Selects this insured's rows with record kind '1' under the given create date,
            ' ordered by N9014_RECSEQ so grid order follows the stored sequence. The create date
            ' is reformatted and placed between # signs as a date literal.
            strSQL = "SELECT * FROM N9014_GENIDOTBL WHERE N9014_HOKENSYANO=" & NEAG61_SqlQuote(m_strHonkenId) & " AND N9014_RECKBN='1'" & " AND N9014_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#" & " ORDER BY N9014_RECSEQ"
            m_retNEAG61info = New Recordset
            ' The recordset returned by Execute replaces the empty one created just above.
            m_retNEAG61info = NEA_Comn.g_objADOCn.Execute(strSQL)
            ' No matching rows is treated as fatal: the message is shown and End stops the
            ' application.
            If m_retNEAG61info.RecordCount = 0 Then
                MsgBox("原案作成委託料異動連絡票（基本）情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & idx & vbCrLf & " Reason=" & strMessage, MsgBoxStyle.Critical, Me.Text)
                End
            End If
            ' Sizes the grid to the record count so grid row Index holds the record at position
            ' Index.
            Me.NEAG61_vaSp.Sheets(0).RowCount = m_retNEAG61info.RecordCount
            m_retNEAG61info.MoveFirst()
            ' Walks the records in order; MoveNext at the end of each pass keeps the record and
            ' grid row in step.
            For Index = 0 To m_retNEAG61info.RecordCount - 1
                'ActiveSheetを取得する
                With Me.NEAG61_vaSp.Sheets(0)
                    '異動年月日
                    .Cells(Index, 0).CellType = txtIdoymdType
                    .Cells(Index, 0).Text = NEA_Comn.NEA_FormatGYMD(m_retNEAG61info.Fields("N9014_IDOYMD").Value)
                    ''異動区分
                    .Cells(Index, 1).CellType = cmbIdokbnType
                    ' Finds the entry whose first character equals the stored code and shows the
                    ' whole entry; the first match wins, and no match leaves the cell blank.
                    For idoKbnInd = 0 To UBound(arrIdokbn)
                        If m_retNEAG61info.Fields("N9014_IDOKBNCD").Value.ToString = Strings.Left(arrIdokbn(idoKbnInd), 1) Then
                            .Cells(Index, 1).Text = arrIdokbn(idoKbnInd)
                            Exit For
                        End If
                    Next
                    '事業所番号
                    .Cells(Index, 2).CellType = txtJigyousyonoType
                    ' A null office number leaves the cell empty; otherwise surrounding spaces are
                    ' trimmed before display.
                    If IsDBNull(m_retNEAG61info.Fields("N9014_NO").Value) = False Then
                        .Cells(Index, 2).Text = Trim(m_retNEAG61info.Fields("N9014_NO").Value)
                    End If
                    'サービス種類
                    .Cells(Index, 3).CellType = cmbSvcesrType
                    For cnt = 0 To UBound(arrSvcesr)
                        ' Service codes are compared with the first two characters of each entry,
                        ' e.g. a stored "11" selects the first entry that starts with "11".
                        If m_retNEAG61info.Fields("N9014_SVCESRCD").Value.ToString = Strings.Left(arrSvcesr(cnt), 2) Then
                            .Cells(Index, 3).Text = arrSvcesr(cnt)
                            Exit For
                        End If
                    Next
                    ''施設所在保険者番号
                    .Cells(Index, 4).CellType = txtSisetuszhknnoType
                    If IsDBNull(m_retNEAG61info.Fields("N9014_SISETUSZHKNNO").Value) = False Then
                        .Cells(Index, 4).Text = Trim(m_retNEAG61info.Fields("N9014_SISETUSZHKNNO").Value)
                    End If
                    '委託料設定単位
                    .Cells(Index, 5).CellType = cmbItakutaniType
                    ' The four fee columns may be null in storage; null leaves the cell blank
                    ' instead of searching the list.
                    If IsDBNull(m_retNEAG61info.Fields("N9014_ITAKUTANICD").Value) = False Then
                        For cnt = 0 To UBound(arrItakutani)
                            If m_retNEAG61info.Fields("N9014_ITAKUTANICD").Value.ToString = Strings.Left(arrItakutani(cnt), 1) Then
                                .Cells(Index, 5).Text = arrItakutani(cnt)
                                Exit For
                            End If
                        Next
                    End If
                    '原案作成委託料請求先
                    .Cells(Index, 6).CellType = cmbItakuseikyuType
                    If IsDBNull(m_retNEAG61info.Fields("N9014_ITAKUSEIKYUCD").Value) = False Then
                        For cnt = 0 To UBound(arrItakuseikyu)
                            If m_retNEAG61info.Fields("N9014_ITAKUSEIKYUCD").Value.ToString = Strings.Left(arrItakuseikyu(cnt), 1) Then
                                .Cells(Index, 6).Text = arrItakuseikyu(cnt)
                                Exit For
                            End If
                        Next
                    End If
                    '委託料種類
                    .Cells(Index, 7).CellType = cmbItakusyuruiType
                    If IsDBNull(m_retNEAG61info.Fields("N9014_ITAKUSYURUICD").Value) = False Then
                        For cnt = 0 To UBound(arrItakusyurui)
                            If m_retNEAG61info.Fields("N9014_ITAKUSYURUICD").Value.ToString = Strings.Left(arrItakusyurui(cnt), 1) Then
                                .Cells(Index, 7).Text = arrItakusyurui(cnt)
                                Exit For
                            End If
                        Next
                    End If
                    '委託料計算端数処理方法
                    .Cells(Index, 8).CellType = cmbItakukeisanType
                    If IsDBNull(m_retNEAG61info.Fields("N9014_ITAKUKEISANCD").Value) = False Then
                        ' A stored value equal to NEA_Comn.g_strInit is shown as it is rather than
                        ' looked up; the check and the insert treat that value the same way, so it
                        ' survives a save unchanged.
                        If m_retNEAG61info.Fields("N9014_ITAKUKEISANCD").Value.ToString = NEA_Comn.g_strInit Then
                            .Cells(Index, 8).Text = NEA_Comn.g_strInit
                        Else
                            For cnt = 0 To UBound(arrItakukeisan)
                                If m_retNEAG61info.Fields("N9014_ITAKUKEISANCD").Value.ToString = Strings.Left(arrItakukeisan(cnt), 1) Then
                                    .Cells(Index, 8).Text = arrItakukeisan(cnt)
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                    ' Advances to the record for the next grid row.
                    m_retNEAG61info.MoveNext()
                End With
            Next Index
        End If
        ' Restores the cursor on the normal path; the error path restores it as well.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

LoadError:
        ' Any error during loading shows the failing code and reason, and the End that follows
        ' stops the application.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        strMessage = "NEAG61(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
             & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
        End
    End Sub

    ''' <summary>
    ''' NEAG61_vaSp_Advance
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub NEAG61_vaSp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG61_vaSp.Advance

        ' Handles the grid's Advance event: the active cell goes back to the top-left and is
        ' scrolled into view, then focus moves out of the grid.
        With Me.NEAG61_vaSp.Sheets(0)
            .ActiveRowIndex = 0 ' RowIndex
            .ActiveColumnIndex = 0 ' ColumnIndex
            .SetActiveCell(0, 0)
            Me.NEAG61_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With


        ' Shift+Tab (as recorded by PreviewKeyDown) sends focus to the End button; any other key
        ' sends it to the add-row button.
        If shiftKeyDownFlg = 1 Then
            Me.NEAG61_cmdEnd.Focus()
        Else
            Me.NEAG61_cmdAddLine.Focus()
        End If

    End Sub

    Private Sub NEAG61_vaSp_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles NEAG61_vaSp.PreviewKeyDown
        ' PreviewKeyDown runs before the grid acts on the key, so the flag already describes the
        ' key that leads to Advance; every other key resets it to 0.
        If e.KeyCode = System.Windows.Forms.Keys.Tab AndAlso e.Shift = True Then
            shiftKeyDownFlg = 1
        Else
            shiftKeyDownFlg = 0
        End If
    End Sub

    ''' <summary>
    ''' NEAG61_cmdEnd_Click
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_cmdEnd_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG61_cmdEnd.Click
        ' Leaves without saving: the form is disposed and the base screen NEAG00 is shown again.
        On Error GoTo ErrorHandler

        Call Me.Dispose()
        'ベースとなる画面を表示する
        NEAG00.Visible = True

        Exit Sub

ErrorHandler:
        Dim strMessage As String = "NEAG61(NEAG61_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
                                & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' NEAG61_cmdExec_Click
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_cmdExec_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles NEAG61_cmdExec.Click
        ' Local SQL text for this method; it hides the strSQL field of the same name.
        Dim strSql As String
        ' Receives the 1-based column number of the failing cell from NEAG61_InputSpCheck_Proc, or
        ' "0" after a row passes.
        Dim strSvcesrcd As String = ""
        Dim retRoireki As New ADODB.Recordset
        Dim iResult As Short
        Dim strErrMsg As String = ""

        Dim arrColNum() As String
        Dim i As Integer
        Dim createDt As Date
        Dim row, col As Integer
        ' Holds one row at a time, keyed by 1-based column number: key 1 is the date column (index
        ' 0), key 9 the rounding-method column (index 8).
        Dim InValue As Dictionary(Of Integer, String)
        InValue = New Dictionary(Of Integer, String)
        ' True only while a transaction is open, so ErrorHandler rolls back only when there is
        ' something to roll back.
        Dim blnTrans As Boolean

        strErrMsg = ""
        On Error GoTo ErrorHandler
        Me.Cursor = Cursors.WaitCursor

        '「原案作成委託料異動連絡票（基本）情報」から処理に入った場合の重複チェック
        If m_strTranskbn = "1" Then
            ' For kind "1", looks for stored rows of this insured with record kind '1' and
            ' transaction kind '0', the same rows the first save branch deletes, and asks whether
            ' to replace them; answering No leaves the database and the grid untouched.
            retRoireki = CreateObject("ADODB.Recordset")
            strSql = "SELECT * FROM N9014_GENIDOTBL " _
                & "WHERE N9014_HOKENSYANO=" & NEAG61_SqlQuote(Mid(NEA_Comn.g_strHihknNo, 2, 10)) & " " & "AND N9014_RECKBN='1' AND N9014_TRANSKBN='0'"
            retRoireki.Open(strSql, NEA_Comn.g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' EOF immediately after opening means no such rows exist, so saving goes ahead without
            ' asking.
            If retRoireki.EOF Then
                retRoireki.Close()
            Else
                ' The answer is held in a Short and compared with MsgBoxResult.No below.
                iResult = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                retRoireki.Close()
                If iResult = MsgBoxResult.No Then
                    'キャンセルの場合
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        'エラー背景色クリア
        For row = 1 To Me.NEAG61_vaSp.Sheets(0).RowCount
            ' The loops count from 1, so each cell index is one less; every cell is set back to
            ' white so only the current failure stays highlighted.
            For col = 1 To Me.NEAG61_vaSp.Sheets(0).ColumnCount
                With Me.NEAG61_vaSp.Sheets(0)
                    .Cells(row - 1, col - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next
        Next
        ' 項目チェック
        For row = 0 To Me.NEAG61_vaSp.Sheets(0).RowCount - 1
            ' Rebuilt for each row, so the check never sees values from a previous row.
            InValue.Clear()
            With Me.NEAG61_vaSp.Sheets(0)
                For col = 1 To Me.NEAG61_vaSp.Sheets(0).ColumnCount
                    ' パラメータにセット
                    InValue.Add(col, .Cells(row, col - 1).Text)
                Next
            End With
            'チェック
            If NEAG61_InputSpCheck_Proc(InValue, strSvcesrcd, strErrMsg) = False Then
                ' Checking stops at the first row that fails; later rows are not checked and
                ' nothing is written to the database.
                MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
                '項目に背景色を設定
                If strSvcesrcd <> "0" Then
                    arrColNum = strSvcesrcd.Split(",")
                    For i = 0 To UBound(arrColNum)
                        With Me.NEAG61_vaSp.Sheets(0)
                            ' Paints the failing cell with a highlight colour so the user can find
                            ' it.
                            .Cells(row, CInt(arrColNum(i)) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                        End With
                    Next
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next

        '異動年月日
        createDt = NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss")
        ' 処理区分=更新のとき
        If m_strTranskbn = "1" OrElse String.Equals(m_strTblCreateDate, "") Then
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ErrorHandler, which rolls it back and leaves the entered rows as they were.
            NEA_Comn.g_objADOCn.BeginTrans()
            ' Marks the transaction as open so ErrorHandler knows to call RollbackTrans.
            blnTrans = True
            ' DBの入力にかかわらず過去作成された内容を削除。
            If m_strTranskbn = "1" Then
                'N9014_GENIDOTBL (原案作成委託料異動連絡票（基本）情報 テーブル）

                strSql = "DELETE FROM N9014_GENIDOTBL WHERE "
                ' Targets only rows with transaction kind '0'; rows of this insured with any other
                ' kind stay in place.
                strSql = strSql & "N9014_HOKENSYANO=" & NEAG61_SqlQuote(m_strHonkenId)
                strSql = strSql & " AND N9014_RECKBN= '1'"
                strSql = strSql & " AND N9014_TRANSKBN= '0'"

                ' Runs inside the transaction, so a later failing insert brings these rows back on
                ' rollback.
                NEA_Comn.g_objADOCn.Execute(strSql)
            End If
            ' One INSERT per grid row; rowCnt is 1-based, as NEAG61_GetMatrixValue expects. The
            ' values appended below must follow the column list one for one, so every optional
            ' code/name pair adds two values whether or not it is empty.
            For rowCnt = 1 To Me.NEAG61_vaSp.Sheets(0).RowCount
                strSql = "INSERT INTO N9014_GENIDOTBL (N9014_HOKENSYANO, " _
                & "N9014_CREDATE, " _
                & "N9014_RECKBN, " _
                & "N9014_RECSEQ, " _
                & "N9014_IDOYMD, " _
                & "N9014_IDOKBNCD, " _
                & "N9014_IDOKBNNM, " _
                & "N9014_IDOJIYUU, " _
                & "N9014_NO, " _
                & "N9014_SVCESRCD, " _
                & "N9014_SVCESRCDNM, " _
                & "N9014_SISETUSZHKNNO, " _
                & "N9014_ITAKUTANICD, " _
                & "N9014_ITAKUTANINM, " _
                & "N9014_ITAKUSEIKYUCD, " _
                & "N9014_ITAKUSEIKYUNM, " _
                & "N9014_ITAKUSYURUICD, " _
                & "N9014_ITAKUSYURUINM, " _
                & "N9014_ITAKUKEISANCD, " _
                & "N9014_ITAKUKEISANNM, " _
                & "N9014_SVCEKOCD, " _
                & "N9014_TEKISTRYM, " _
                & "N9014_TEKIENDYM, " _
                & "N9014_ITAKUWARIAI, " _
                & "N9014_ITAKUKINGAKU, " _
                & "N9014_TRANSKBN, " _
                & "N9014_TRANSDATE, " _
                & "N9014_SINSAYM, " _
                & "N9014_MEDIAKBN, " _
                & "N9014_SYSUSERID, " _
                & "N9014_SYSREGDATE, " _
                & "N9014_SYSUPDDATE, " _
                & "N9014_DUMMY) " _
                & "VALUES("
                '保険者番号
                strSql = strSql + NEAG61_SqlQuote(m_strHonkenId) & ","
                '登録日時
                strSql = strSql + "#" & createDt & "#,"
                '「0」＝実績連絡票　「1」＝異動連絡票
                strSql = strSql + "'1',"
                'レコード連番（異動年月日順にレコード連番を採番する。）
                strSql = strSql & NEAG61_SqlQuote(NEAG00.FormatDate(CStr(rowCnt), "0000")) & ","
                '異動年月日
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_FormatYMD(NEAG61_GetMatrixValue(rowCnt, 1))) & ","
                '異動区分コード
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 2), 1)) & ","
                '異動区分名称
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 2), 2)) & ","
                '異動事由コード
                strSql = strSql & "'" & "01" & "',"
                '事業所番号
                strSql = strSql & NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 3)) & ","
                'サービス種類コード
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 4), 1)) & ","
                'サービス種類名称
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 4), 2)) & ","
                '施設所在保険者番号
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 5)) Then
                    ' An empty facility insurer number is stored as null instead of an empty
                    ' string.
                    strSql = strSql + "null,"
                Else
                    strSql = strSql + NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 5)) & ","
                End If
                '委託料設定単位コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 6)) Then
                    ' Empty fee-unit cell: both the code and the name columns get null, keeping
                    ' the value count aligned with the column list.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    ' NEA_Comn.NEA_GetValue splits the combo text; part 1 goes into the code
                    ' column and part 2 into the name column.
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 6), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 6), 2)) & ","
                End If
                '原案作成委託料請求先コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 7)) Then
                    ' Billing destination empty: null for both code and name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 7), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 7), 2)) & ","
                End If
                '委託料種類コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 8)) Then
                    ' Fee type empty: null for both code and name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 8), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 8), 2)) & ","
                End If
                '委託料計算端数処理方法コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 9)) Then
                    ' Rounding method empty: null for both code and name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    ' The NEA_Comn.g_strInit value is stored as the code with a null name, the
                    ' form Load expects when it shows that value back.
                    If String.Equals(NEAG61_GetMatrixValue(rowCnt, 9), NEA_Comn.g_strInit) Then
                        strSql = strSql & NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 9)) & ","
                        strSql = strSql + "null,"
                    Else
                        strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 9), 1)) & ","
                        strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 9), 2)) & ","
                    End If
                End If
                'サービスコード（市町村特別給付の場合、必須）
                strSql = strSql + "null,"
                '適用開始年月（月単位）;
                strSql = strSql + "null,"
                '適用終了年月（月単位）;
                strSql = strSql + "null,"
                '委託料算定割合（10分の1単位で百分率）;
                strSql = strSql + "null,"
                '委託料額;
                strSql = strSql + "null,"
                'トランザクション区分;0:情報提示時、1:登録更新時
                strSql = strSql + "'0',"
                'トランザクション処理日時;0:情報提示時、1:登録更新時
                strSql = strSql + "null,"
                '審査年月（年月単位）;
                strSql = strSql + "null,"
                '記録メディア区分
                strSql = strSql + "null,"
                '作成システム
                strSql = strSql + "'NEA01',"
                'システム登録日時;
                strSql = strSql + "#" & createDt & "#,"
                'システム更新日時;
                strSql = strSql + "#" & createDt & "#,"
                'ダミー項目9桁;
                strSql = strSql + "null)"

                ' Stops at the first statement that fails; ErrorHandler undoes the statements
                ' already run, including the delete.
                NEA_Comn.g_objADOCn.Execute(strSql)
            Next
            ' Commits only after every row is inserted; clearing the flag keeps a later error from
            ' attempting a rollback of a finished transaction.
            NEA_Comn.g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' Replaces the set that was loaded. It deletes only rows with the loaded create date, then
        ' reinserts the grid under that same create date, so the set reopens the same way next
        ' time. If the transaction kind is "0" and no create date was given, the first branch runs
        ' instead. Any other combination writes nothing but still reaches the close below.
        ' The delete and the inserts run in one transaction: a failing statement goes to
        ' ErrorHandler, which rolls it back and leaves the stored set as it was.
        If m_strTranskbn = "0" AndAlso Not String.Equals(m_strTblCreateDate, "") Then
            ' Opens the transaction for the update branch; blnTrans is set right after so
            ' ErrorHandler can undo it.
            NEA_Comn.g_objADOCn.BeginTrans()
            blnTrans = True

            '既存登録データは無論を削除。
            'N9014_GENIDOTBL (原案作成委託料異動連絡票（基本）情報 テーブル)
            strSql = "DELETE FROM N9014_GENIDOTBL WHERE "
            strSql = strSql & "N9014_HOKENSYANO=" & NEAG61_SqlQuote(m_strHonkenId)
            strSql = strSql & " AND N9014_RECKBN= '1'"
            strSql = strSql & " AND N9014_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
            ' Removes the rows Load fetched: same insured, record kind '1' and the same create
            ' date.
            NEA_Comn.g_objADOCn.Execute(strSql)

            ' Inserts one row per grid line, numbering the sequence from 1 again, so deleted grid
            ' rows leave no gaps.
            For rowCnt = 1 To Me.NEAG61_vaSp.Sheets(0).RowCount
                ' Moves to the first loaded record on every pass, so each reinserted row copies
                ' the first record's insured number, create date, record kind, reason code,
                ' transaction kind, user ID, registration date and dummy field, while the shown
                ' columns come from the grid.
                m_retNEAG61info.MoveFirst()
                strSql = "INSERT INTO N9014_GENIDOTBL (N9014_HOKENSYANO, " _
                        & "N9014_CREDATE, " _
                        & "N9014_RECKBN, " _
                         & "N9014_RECSEQ, " _
                         & "N9014_IDOYMD, " _
                         & "N9014_IDOKBNCD, " _
                         & "N9014_IDOKBNNM, " _
                         & "N9014_IDOJIYUU, " _
                         & "N9014_NO, " _
                         & "N9014_SVCESRCD, " _
                         & "N9014_SVCESRCDNM, " _
                         & "N9014_SISETUSZHKNNO, " _
                         & "N9014_ITAKUTANICD, " _
                         & "N9014_ITAKUTANINM, " _
                         & "N9014_ITAKUSEIKYUCD, " _
                         & "N9014_ITAKUSEIKYUNM, " _
                         & "N9014_ITAKUSYURUICD, " _
                         & "N9014_ITAKUSYURUINM, " _
                         & "N9014_ITAKUKEISANCD, " _
                         & "N9014_ITAKUKEISANNM, " _
                         & "N9014_SVCEKOCD, " _
                         & "N9014_TEKISTRYM, " _
                         & "N9014_TEKIENDYM, " _
                         & "N9014_ITAKUWARIAI, " _
                         & "N9014_ITAKUKINGAKU, " _
                         & "N9014_TRANSKBN, " _
                         & "N9014_TRANSDATE, " _
                         & "N9014_SINSAYM, " _
                         & "N9014_MEDIAKBN, " _
                         & "N9014_SYSUSERID, " _
                         & "N9014_SYSREGDATE, " _
                         & "N9014_SYSUPDDATE, " _
                         & "N9014_DUMMY) " _
                         & "VALUES("
                '保険者番号
                strSql = strSql + NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_HOKENSYANO").Value) & ","
                '登録日時
                strSql = strSql + NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_CREDATE").Value) & ","
                '「0」＝実績連絡票　「1」＝異動連絡票
                strSql = strSql + NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_RECKBN").Value) & ","
                'レコード連番（異動年月日順にレコード連番を採番する。）
                strSql = strSql & NEAG61_SqlQuote(NEAG00.FormatDate(CStr(rowCnt), "0000")) & ","
                '異動年月日
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_FormatYMD(NEAG61_GetMatrixValue(rowCnt, 1))) & ","
                '異動区分コード
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 2), 1)) & ","
                '異動区分名称
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 2), 2)) & ","
                '異動事由コード
                strSql = strSql + NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_IDOJIYUU").Value) & ","
                '事業所番号
                strSql = strSql & NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 3)) & ","
                'サービス種類コード
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 4), 1)) & ","
                'サービス種類名称
                strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 4), 2)) & ","
                '施設所在保険者番号
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 5)) Then
                    ' Empty facility insurer number becomes null, as in the first branch.
                    strSql = strSql + "null,"
                Else
                    strSql = strSql + NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 5)) & ","
                End If
                '委託料設定単位コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 6)) Then
                    ' Empty fee unit: null code and null name, keeping the value count aligned.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    ' Code and name come from parts 1 and 2 of the combo text, the same split the
                    ' first branch uses.
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 6), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 6), 2)) & ","
                End If
                '原案作成委託料請求先コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 7)) Then
                    ' Empty billing destination: null code and null name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 7), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 7), 2)) & ","
                End If
                '委託料種類コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 8)) Then
                    ' Empty fee type: null code and null name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 8), 1)) & ","
                    strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 8), 2)) & ","
                End If
                '委託料計算端数処理方法コードと名称
                If String.IsNullOrEmpty(NEAG61_GetMatrixValue(rowCnt, 9)) Then
                    ' Empty rounding method: null code and null name.
                    strSql = strSql + "null,"
                    strSql = strSql + "null,"
                Else
                    ' NEA_Comn.g_strInit is stored as the code with a null name here as well,
                    ' matching Load.
                    If String.Equals(NEAG61_GetMatrixValue(rowCnt, 9), NEA_Comn.g_strInit) Then
                        strSql = strSql & NEAG61_SqlQuote(NEAG61_GetMatrixValue(rowCnt, 9)) & ","
                        strSql = strSql + "null,"
                    Else
                        strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 9), 1)) & ","
                        strSql = strSql & NEAG61_SqlQuote(NEA_Comn.NEA_GetValue(NEAG61_GetMatrixValue(rowCnt, 9), 2)) & ","
                    End If
                End If
                'サービスコード（市町村特別給付の場合、必須）
                strSql = strSql + "null,"
                '適用開始年月（月単位）;
                strSql = strSql + "null,"
                '適用終了年月（月単位）;
                strSql = strSql + "null,"
                '委託料算定割合（10分の1単位で百分率）;
                strSql = strSql + "null,"
                '委託料額;
                strSql = strSql + "null,"
                'トランザクション区分;0:情報提示時、1:登録更新時
                strSql = strSql + NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_TRANSKBN").Value) & ","
                'トランザクション処理日時;0:情報提示時、1:登録更新時
                strSql = strSql + "null,"
                '審査年月（年月単位）;
                strSql = strSql + "null,"
                '記録メディア区分
                strSql = strSql + "null,"
                '作成システム
                strSql = strSql & NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_SYSUSERID").Value) & ","
                'システム登録日時;
                strSql = strSql & "#" & NEAG00.FormatDate(m_retNEAG61info.Fields("N9014_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                'システム更新日時;
                strSql = strSql + "#" & createDt & "#,"
                'ダミー項目9桁;
                strSql = strSql & NEAG61_SqlQuote(m_retNEAG61info.Fields("N9014_DUMMY").Value) & ")"

                ' Executes each insert inside the open transaction; a failure jumps to
                ' ErrorHandler, which rolls back the delete too.
                NEA_Comn.g_objADOCn.Execute(strSql)
            Next
            ' Commits the replaced set and clears the flag.
            NEA_Comn.g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' Records in the shared NEA_Comn.g_strChange that this screen saved, once either branch
        ' (or neither) has finished.
        NEA_Comn.g_strChange = "NEAG61"

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Close raises FormClosed, which disposes the form and shows NEAG00; the line after sets
        ' NEAG00 visible once more.
        Call Me.Close()
        'ベースとなる画面を表示する
        NEAG00.Visible = True

        Exit Sub

ErrorHandler:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        strErrMsg = "NEAG61(NEAG61_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
         & vbCrLf & " Reason=" & Err.Description
        ' Clears the flag before rolling back, so the rollback is attempted once per failure.
        If blnTrans Then
            blnTrans = False
            NEA_Comn.g_objADOCn.RollbackTrans()
        End If

        ' The form stays open with the grid as entered, so the user can correct it and save again.
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Function NEAG61_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String

        ' Reads a cell by 1-based row and column and trims it; (2, 1) reads row index 1, column
        ' index 0. On error it shows a message and returns Nothing, which the String.IsNullOrEmpty
        ' tests in Exec treat as empty.
        On Error GoTo ErrorHandler
        NEAG61_GetMatrixValue = Trim(NEAG61_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)

        Exit Function

ErrorHandler:
        Dim strErrMsg As String
        strErrMsg = "NEAG61(NEAG61_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
         & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Function

    ' 値をSQL文字列リテラルとして引用符で囲む
    Private Function NEAG61_SqlQuote(ByVal value As Object) As String
        ' Wraps any value in single quotes and doubles each embedded quote, e.g. ab'c becomes
        ' 'ab''c'; Nothing gives '', so an empty cell is stored as an empty string unless the
        ' caller writes null itself.
        Return "'" & ("" & value).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' NEAG61_cmdReset_Click
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    Private Sub NEAG61_cmdReset_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG61_cmdReset.Click

        ' Clears highlights on row 0 only; InitControl then cuts the grid back to that one row and
        ' empties it, discarding any other rows.
        On Error GoTo ErrorHandler
        'エラー背景色クリア
        For idx1 = 0 To Me.NEAG61_vaSp.Sheets(0).ColumnCount - 1
            Me.NEAG61_vaSp.Sheets(0).Cells(0, idx1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Next

        ' Restores the single empty row and the column headers; the cell types set by Load stay on
        ' row 0.
        Call NEAG61_InitControl()

        With Me.NEAG61_vaSp.Sheets(0)
            ' Puts the active cell at the top-left and scrolls it into view, ready for new input.
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            Me.NEAG61_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With

        Exit Sub

ErrorHandler:
        Dim strMessage As String = "NEAG61(NEAG61_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
                                & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' NEAG61_InitControl
    ''' </summary>
    Private Sub NEAG61_InitControl()
        ' Setting RowCount to 1 drops every other row; widths and header texts are set, and row
        ' 0's text is cleared while its cell types are left as they are.
        With NEAG61_vaSp.Sheets(0)
            '行数クリア
            .RowCount = 1
            '[異動年月日]項目幅設定処理 
            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Cells(0, 0).Text = ""

            '[異動区分]項目幅設定処理 
            .Columns(1).Width = 85
            .ColumnHeader.Cells(0, 1).Value = "異動区分"
            .Cells(0, 1).Text = ""

            '[事業所番号]項目幅設定処理 
            .Columns(2).Width = 98
            .ColumnHeader.Cells(0, 2).Value = "事業所番号"
            .Cells(0, 2).Text = ""

            '[サービス種類]項目幅設定処理 
            .Columns(3).Width = 140
            .ColumnHeader.Cells(0, 3).Value = "サービス種類"
            .Cells(0, 3).Text = ""

            '[施設所在保険者番号]項目幅設定処理 
            .Columns(4).Width = 90
            ' vbCrLf splits this header over two lines so the narrow column can still show it.
            .ColumnHeader.Cells(0, 4).Value = "施設所在" & vbCrLf & "保険者番号"
            .Cells(0, 4).Text = ""

            '[委託料設定単位]項目幅設定処理 
            .Columns(5).Width = 233
            .ColumnHeader.Cells(0, 5).Value = "委託料設定単位"
            .Cells(0, 5).Text = ""

            '[原案作成委託料請求先]項目幅設定処理 
            .Columns(6).Width = 200
            .ColumnHeader.Cells(0, 6).Value = "原案作成委託料請求先"
            .Cells(0, 6).Text = ""

            '[委託料種類]項目幅設定処理 
            .Columns(7).Width = 100
            .ColumnHeader.Cells(0, 7).Value = "委託料種類"
            .Cells(0, 7).Text = ""

            '[委託料計算端数処理方法]項目幅設定処理 
            .Columns(8).Width = 115
            ' Two-line header for the rounding-method column, same as the facility insurer header.
            .ColumnHeader.Cells(0, 8).Value = "委託料計算" & vbCrLf & "端数処理方法"
            .Cells(0, 8).Text = ""

        End With

    End Sub

    Private Sub NEAG61_vaSp_LeaveCell(ByVal sender As Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG61_vaSp.LeaveCell

        Dim strDate As String = String.Empty
        Dim strErrMsg As String = String.Empty
        Dim strFormat As String = String.Empty
        Dim intColNum As Integer = 0
        Dim intNewColNum As Integer = 0
        Dim intRowNum As Integer = 0
        Dim intNewRowNum As Integer = 0
        Dim Index As Integer

        On Error GoTo ErrorHandler

        ' Column and Row describe the cell being left; NewColumn and NewRow the cell being
        ' entered. Both blocks below can run on one move, e.g. moving down the date column expands
        ' the old row and shortens the new one.
        intColNum = eventArgs.Column
        intNewColNum = eventArgs.NewColumn
        intRowNum = eventArgs.Row
        intNewRowNum = eventArgs.NewRow

        ' Leaving the date column with exactly 7 characters expands the entry: character 1 picks
        ' the era entry with the same first character, characters 2-3 are the year, 4-5 the month
        ' and 6-7 the day, joined with 年, 月 and 日.
        If intColNum = 0 Then
            With Me.NEAG61_vaSp.Sheets(0)
                If Len(.Cells(intRowNum, intColNum).Text) = 7 Then
                    strDate = .Cells(intRowNum, intColNum).Text
                    ' Splits the era list again here, so the expansion uses the current value of
                    ' NEA_Comn.g_strNengou.
                    NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
                    For Index = 0 To UBound(NEA_Comn.g_arrNengou)
                        If Strings.Left(strDate, 1) = Strings.Left(NEA_Comn.g_arrNengou(Index), 1) Then
                            strFormat = NEA_Comn.g_arrNengou(Index) & Mid(strDate, 2, 2) & "年" & Mid(strDate, 4, 2) & "月" & Strings.Right(strDate, 2) & "日"
                            ' The expanded text is tried without its first two characters; only an
                            ' era whose result passes NEA_Comn.IsDate_Check is written back, and
                            ' if none does the 7 characters stay as typed.
                            If NEA_Comn.IsDate_Check(Strings.Right(strFormat, Len(strFormat) - 2)) Then
                                .Cells(intRowNum, intColNum).Text = strFormat
                                Exit For
                            End If
                        End If
                    Next
                End If
            End With
        End If

        ' Entering a filled date cell turns the expanded text back into 7 characters for editing,
        ' when the text from character 3 on formats to a date.
        If intNewColNum = 0 Then
            With Me.NEAG61_vaSp.Sheets(0)
                If .Cells(intNewRowNum, intNewColNum).Text <> "" Then
                    strFormat = Me.NEAG61_vaSp.Sheets(0).Cells(intNewRowNum, intNewColNum).Text
                    ''西暦表示ならば７桁変換
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(intNewRowNum, intNewColNum).Text, 3, Len(.Cells(intNewRowNum, intNewColNum).Text) - 1), "yyyy/MM/dd")) Then
                        ' Keeps character 1 and the two-character runs starting at positions 5, 8
                        ' and 11. For text laid out as a prefix, a colon, two era characters and
                        ' 05年04月01日, that yields the prefix followed by 050401.
                        strDate = Strings.Left(.Cells(intNewRowNum, intNewColNum).Text, 1) & Mid(.Cells(intNewRowNum, intNewColNum).Text, 5, 2) _
                            & Mid(.Cells(intNewRowNum, intNewColNum).Text, 8, 2) & Mid(.Cells(intNewRowNum, intNewColNum).Text, 11, 2)
                        ' Anything that does not come out at exactly 7 characters is put back
                        ' unchanged, so odd layouts are never truncated.
                        If Len(strDate) = 7 Then
                            .Cells(intNewRowNum, intNewColNum).Text = strDate
                        Else
                            .Cells(intNewRowNum, intNewColNum).Text = strFormat
                        End If
                    Else
                        .Cells(intNewRowNum, intNewColNum).Text = strFormat
                    End If
                End If
            End With
        End If


        Exit Sub

ErrorHandler:
        strErrMsg = "NEAG61(NEAG61_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
         & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '項目チェック
    Public Function NEAG61_InputSpCheck_Proc(ByRef dicSpContent As Dictionary(Of Integer, String), ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean
        Dim tmpIdoymd As String = ""

        ' Each check returns False at the first failure, with strSpCode set to the 1-based column
        ' number Exec highlights and strErrMsg set to the message shown; the checks run in column
        ' order.
        On Error GoTo ErrorHandler
        '異動年月日 チェック 13/9修正
        If String.IsNullOrEmpty(dicSpContent.Item(1)) Then
            strSpCode = 1
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        End If
        '異動年月日
        If Not String.IsNullOrEmpty(dicSpContent.Item(1)) Then
            ' A date without a colon is rejected outright.
            If InStr(dicSpContent.Item(1), ":") = 0 Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            Else
                ' The colon must be the second character, and 年, 月 and 日 must all appear;
                ' otherwise the text is not taken as an expanded date.
                If InStr(dicSpContent.Item(1), ":") <> 2 Or _
                    InStr(dicSpContent.Item(1), "年") = 0 Or InStr(dicSpContent.Item(1), "月") = 0 Or _
                    InStr(dicSpContent.Item(1), "日") = 0 Then
                    strSpCode = 1
                    strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                    Return False
                End If
            End If
            ' Formats the text from the third character on as yyyy/MM/dd; IsDate below rejects
            ' what does not come out as a real date.
            tmpIdoymd = NEAG00.FormatDate(Mid(dicSpContent.Item(1), 3), "yyyy/MM/dd")
        End If
        If Not IsDate(tmpIdoymd) Then
            strSpCode = 1
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        End If

        '異動区分
        If String.IsNullOrEmpty(dicSpContent.Item(2)) Then
            strSpCode = 2
            strErrMsg = "異動区分が設定されていません。設定してください。"
            Return False
        End If
        ' The change kind must equal a list entry in full, so typing only its code fails; the
        ' required-field checks below depend on this text.
        If Not Array.IndexOf(arrIdokbn, dicSpContent.Item(2)) >= 0 Then
            strSpCode = 2
            strErrMsg = "異動区分に誤りがあります。もう一度入力してください。"
            Return False
        End If
        '事業所番号
        If String.IsNullOrEmpty(dicSpContent.Item(3)) Then
            strSpCode = 3
            strErrMsg = "事業所番号が設定されていません。設定してください。"
            Return False
        End If
        ' Allows only digits and uppercase letters other than I, O and Q: the pattern covers A-H,
        ' J-N, P and R-Z.
        If System.Text.RegularExpressions.Regex.Match(dicSpContent.Item(3), "^[0-9A-HJ-NPR-Z]+$").Success = False Then
            strSpCode = 3
            strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            Return False
        End If
        '文字数チェック(半角10文字)
        If Len(dicSpContent.Item(3)) <> System.Text.Encoding.Default.GetByteCount(dicSpContent.Item(3)) OrElse Len(dicSpContent.Item(3)) <> 10 Then
            strSpCode = 3
            strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If
        'サービス種類
        If String.IsNullOrEmpty(dicSpContent.Item(4)) Then
            strSpCode = 4
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            Return False
        End If
        If Not Array.IndexOf(arrSvcesr, dicSpContent.Item(4)) >= 0 Then
            strSpCode = 4
            strErrMsg = "サービス種類に誤りがあります。もう一度入力してください。"
            Return False
        End If
        '施設所在保険者番号 必須
        If String.Equals(dicSpContent.Item(2), "1:新規") AndAlso String.IsNullOrEmpty(dicSpContent.Item(5)) Then
            strSpCode = 5
            strErrMsg = "施設所在保険者番号が設定されていません。設定してください。"
            Return False
        End If
        '数字チェック(半角6文字」)
        If Not String.IsNullOrEmpty(dicSpContent.Item(5)) Then
            ' When given, the facility insurer number must be all digits and exactly 6 long;
            ' "12345" fails the length test.
            If System.Text.RegularExpressions.Regex.Match(dicSpContent.Item(5), "^[0-9]+$").Success = False Then
                strSpCode = 5
                strErrMsg = "施設所在保険者番号は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
            '文字数チェック(6文字)
            If Len(dicSpContent.Item(5)) <> 6 Then
                strSpCode = 5
                strErrMsg = "施設所在保険者番号の桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If
        '委託料設定単位 必須
        If String.Equals(dicSpContent.Item(2), "1:新規") AndAlso String.IsNullOrEmpty(dicSpContent.Item(6)) Then
            strSpCode = 6
            strErrMsg = "委託料設定単位が設定されていません。設定してください。"
            Return False
        End If
        '委託料設定単位チェック
        If Not String.IsNullOrEmpty(dicSpContent.Item(6)) Then
            ' A fee unit, if given, must equal a list entry exactly.
            If Not Array.IndexOf(arrItakutani, dicSpContent.Item(6)) >= 0 Then
                strSpCode = 6
                strErrMsg = "委託料設定単位に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If
        '原案作成委託料請求先 必須
        If String.Equals(dicSpContent.Item(2), "1:新規") AndAlso String.IsNullOrEmpty(dicSpContent.Item(7)) Then
            strSpCode = 7
            strErrMsg = "原案作成委託料請求先が設定されていません。設定してください。"
            Return False
        End If
        '原案作成委託料請求先チェック
        If Not String.IsNullOrEmpty(dicSpContent.Item(7)) Then
            ' A billing destination, if given, must equal a list entry exactly.
            If Not Array.IndexOf(arrItakuseikyu, dicSpContent.Item(7)) >= 0 Then
                strSpCode = 7
                strErrMsg = "原案作成委託料請求先に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '委託料種類 必須
        If String.Equals(dicSpContent.Item(2), "1:新規") AndAlso String.IsNullOrEmpty(dicSpContent.Item(8)) Then
            strSpCode = 8
            strErrMsg = "委託料種類が設定されていません。設定してください。"
            Return False
        End If
        '委託料種類チェック
        If Not String.IsNullOrEmpty(dicSpContent.Item(8)) Then
            ' A fee type, if given, must equal a list entry exactly.
            If Not Array.IndexOf(arrItakusyurui, dicSpContent.Item(8)) >= 0 Then
                strSpCode = 8
                strErrMsg = "委託料種類に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '委託料端数処理method
        If Not String.IsNullOrEmpty(dicSpContent.Item(9)) AndAlso Not String.Equals(dicSpContent.Item(9), NEA_Comn.g_strInit) Then
            If Not Array.IndexOf(arrItakukeisan, dicSpContent.Item(9)) >= 0 Then
                strSpCode = 9
                strErrMsg = "委託料計算端数処理方法に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        ' Success: "0" tells Exec to highlight nothing, and the message is cleared.
        strSpCode = 0
        strErrMsg = Nothing
        Return True

ErrorHandler:
        ' An unexpected error fails the row with the error number and description; strSpCode keeps
        ' whatever value the caller passed in.
        strErrMsg = Err.Number & Err.Description
        Return False

    End Function

    Private Sub Timer61_Tick(sender As System.Object, e As System.EventArgs) Handles Timer61.Tick

        '日付が変わっていたら
        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

    End Sub
    '入力ガイド
    Private Sub NEAG61_EditEnter()
        ' The new InputMap is immediately replaced by the grid's own map, so the keys below change
        ' the grid's live bindings.
        Dim spInputMap As New InputMap
        Dim k As Keystroke
        spInputMap = NEAG61_vaSp.GetInputMap(InputMapMode.WhenFocused)

        ' Enter moves to the next column and wraps to the start of the next row; Shift+Enter moves
        ' back the same way.
        k = New Keystroke(Keys.Enter, Keys.None)
        spInputMap.Put(k, SpreadActions.MoveToNextColumnWrap)
        k = New Keystroke(Keys.Enter, Keys.Shift)
        spInputMap.Put(k, SpreadActions.MoveToPreviousColumnWrap)

        ' The same bindings go into the map used while a child of the grid, such as a cell editor,
        ' has focus, so Enter behaves alike during editing.
        spInputMap = NEAG61_vaSp.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        k = New Keystroke(Keys.Enter, Keys.None)
        spInputMap.Put(k, SpreadActions.MoveToNextColumnWrap)
        k = New Keystroke(Keys.Enter, Keys.Shift)
        spInputMap.Put(k, SpreadActions.MoveToPreviousColumnWrap)

        ' Gives the grid focus so typing starts in the grid.
        NEAG61_vaSp.Focus()
    End Sub

    Private Sub NEAG61_vaSp_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles NEAG61_vaSp.KeyDown

        ' Ctrl+C turns off automatic clipboard handling and copies the selection as plain text
        ' through the sheet; Ctrl+V turns it back on so the grid pastes by itself.
        If e.KeyCode = Keys.C AndAlso e.Control Then
            NEAG61_vaSp.AutoClipboard = False
            Me.NEAG61_vaSp_Sheet1.ClipboardCopy(ClipboardCopyOptions.AsString)
        ElseIf e.KeyCode = Keys.V AndAlso e.Control Then
            NEAG61_vaSp.AutoClipboard = True
        End If
    End Sub
    Private Sub NEAG61_vaSp_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles NEAG61_vaSp.EnterCell
        ' Entering any cell turns automatic clipboard handling back on after a Ctrl+C turned it
        ' off.
        NEAG61_vaSp.AutoClipboard = True
    End Sub
End Class
