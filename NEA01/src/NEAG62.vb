' Lets the user enter and edit rows of commission-change notification data in a grid and writes
' them to N9014_GENIDOTBL, in one of two layouts chosen by the record kind: "2" takes an optional
' six-digit insurer number in the third column, "3" a required ten-character office number. The
' caller must call NEAG62_SetParam before the form loads, because Load reads the record kind,
' creation date and transfer flag to set titles, cell types and whether stored rows are fetched
' into the grid. LeaveCell turns short typed dates into display form and shortens them again when
' a cell is re-entered. Exec checks each row with NEAG62_InputSpCheck_Proc, then deletes and
' re-inserts the rows inside one transaction. The recordset opened by Load stays open for Exec's
' edit path, which copies columns the grid does not show. Ending, closing or saving disposes the
' form and shows NEAG00 again.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Text.RegularExpressions

Friend Class NEAG62
    Inherits System.Windows.Forms.Form
	
	'処理名：保険者エントリー画面
	'
	'処理概要：原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報（NEAG62）
    '        ：原案作成委託料異動連絡票（事業所単位）情報（NEAG63）
	'作成日：2020/09/04
	
	'共有変数定義
	Dim m_strRecKbn As String
	''' <summary>
	''' Empty means a new entry. Otherwise it is the N9014_CREDATE of a stored set: Load fetches
	''' rows by it, and with transfer flag "0" Exec rewrites that same set.
	''' </summary>
	Dim m_strTblCreateDate As String
	''' <summary>
	''' Filled in Load from g_strHihknNo by taking ten characters from the second one, e.g.
	''' "A1234567890" gives "1234567890". Used as N9014_HOKENSYANO in every query and insert.
	''' </summary>
	Dim m_strHonkenId As String
    ''' <summary>
    ''' "1" means the grid rows are to be moved into the table as the new entered data, replacing
    ''' any rows with N9014_TRANSKBN '0'. "0" together with a creation date means an existing set is
    ''' being edited.
    ''' </summary>
    Dim m_strTranskbn As String
    ''' <summary>
    ''' Used only by Load. Exec declares its own local strSQL, which hides this field inside that
    ''' method.
    ''' </summary>
    Dim strSQL As String
    ''' <summary>
    ''' Holds the stored rows fetched in Load. It is left open and positioned at EOF, and Exec's
    ''' edit path rewinds it to read the columns it carries over.
    ''' </summary>
    Dim m_retNEAG62info As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Change-kind list entries begin with their code. Load matches stored codes against the first
    ''' character of each entry, and validation requires the cell text to equal one entry exactly,
    ''' e.g. "1:新規".
    ''' </summary>
    Dim arrIdokbn() As String
    ''' <summary>
    ''' Service-kind list entries. Load matches stored codes against the first two characters of
    ''' each entry, and validation also requires an exact match with an entry.
    ''' </summary>
    Dim arrSvcesr() As String
    Dim iCount As Integer
    ''' <summary>
    ''' Set to 1 by PreviewKeyDown when the last key was Shift+Tab and to 0 for any other key.
    ''' Advance reads it to decide which button gets focus.
    ''' </summary>
    Dim shiftKeyDownFlg As Integer = 0
	
    'Spread設定項目
    Dim txtIdoymdType As New FarPoint.Win.Spread.CellType.TextCellType
	''' <summary>
	''' Each column uses one cell-type instance for all its rows, so the MaxLength, list items and
	''' auto-complete settings made once in Load also apply to rows added later.
	''' </summary>
	Dim cmbIdokbnType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
	''' <summary>
	''' Only one of these two types is placed in column 2, depending on whether the record kind is
	''' "2" or "3".
	''' </summary>
	Dim txtKisaihknnoType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim txtJigyousyonoType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim cmbSvcesrType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
	Dim txtSvcekocdType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim txtTekistrymType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim txtTekiendymType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim txtItakuwariaiType As New FarPoint.Win.Spread.CellType.TextCellType
	Dim txtItakukingakuType As New FarPoint.Win.Spread.CellType.TextCellType
	
    Dim lActiveNum As Long
	
	''' <summary>
	''' Runs when the form closes, including the Close call at the end of a successful save. It
	''' disposes the form and shows NEAG00 again. An error is only reported in a message box.
	''' </summary>
	Private Sub NEAG62_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		On Error GoTo NEAG62_Unload_Error
		
        Me.Dispose()
        NEAG00.Visible = True
		
		Exit Sub
		
NEAG62_Unload_Error: 
		
        MsgBox("NEAG62(NEAG62_FormClosed)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	''' <summary>
	''' Appends one row and gives every cell its column's cell type. Only cells with a type set
	''' explicitly get the list, auto-complete and length limits, so without these lines the new row
	''' would be plain unrestricted text.
	''' </summary>
	Private Sub NEAG62_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG62_cmdAddLine.Click
		
		On Error GoTo NEAG62_cmdAddLine_Click_Error
        
		With NEAG62_vaSp.Sheets(0)

            ' At 9998 rows one more row is added, making 9999. At 9999 the message is shown and
            ' nothing is added.
            If NEAG62_vaSp.Sheets(0).RowCount < 9999 Then
                .RowCount = .RowCount + 1

                '追加行の各列にセルタイプを設定する
                .Cells(.RowCount - 1, 0).CellType = txtIdoymdType    'txtText型
                .Cells(.RowCount - 1, 1).CellType = cmbIdokbnType    'cmbCombo型
                ' Column 2 gets a type only for record kinds "2" and "3". Any other kind leaves
                ' the new cell with the sheet's default type.
                If (m_strRecKbn = "2") Then
                    .Cells(.RowCount - 1, 2).CellType = txtKisaihknnoType    'txtText型
                Else
                    If (m_strRecKbn = "3") Then
                        .Cells(.RowCount - 1, 2).CellType = txtJigyousyonoType    'txtText型
                    End If
                End If
                .Cells(.RowCount - 1, 3).CellType = cmbSvcesrType    'cmbCombo型
                .Cells(.RowCount - 1, 4).CellType = txtSvcekocdType    'txtText型
                .Cells(.RowCount - 1, 5).CellType = txtTekistrymType    'txtText型
                .Cells(.RowCount - 1, 6).CellType = txtTekiendymType    'txtText型
                .Cells(.RowCount - 1, 7).CellType = txtItakuwariaiType    'txtText型
                .Cells(.RowCount - 1, 8).CellType = txtItakukingakuType    'txtText型
            Else
                MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
            End If
        End With

		Exit Sub
		
NEAG62_cmdAddLine_Click_Error: 
		
        MsgBox("NEAG62(NEAG62_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	''' <summary>
	''' Deletes the active row after the user confirms. When only one row is left, the click does
	''' nothing and shows no message, so the grid never drops below one row.
	''' </summary>
	Private Sub NEAG62_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG62_cmdDelLine.Click
		
		On Error GoTo NEAG62_cmdDelLine_Click_Error
		
		With NEAG62_vaSp.Sheets(0)
			
			If .RowCount > 1 Then
				
				If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
					' Removes only the row at ActiveRowIndex, so a multi-row selection still loses
					' just one row per click.
					.Rows(.ActiveRowIndex).Remove()
				End If
				
			End If
			
		End With
		
		Exit Sub
		
NEAG62_cmdDelLine_Click_Error: 
				
        MsgBox("NEAG62(NEAG62_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	'NEAG62パラメータ設定
	Public Sub NEAG62_SetParam(ByVal strRecKbn As String, ByVal strCreateDate As String, ByVal strTranskbn As String)
		'レコード区分/作成日時/修正区分
		m_strRecKbn = strRecKbn
		' The three values are only stored here. Load reads all of them, so this call has to come
		' before the form is shown. strCreateDate is later parsed with NEAG00.FormatDate both for
		' the query and for the edit delete.
		m_strTblCreateDate = strCreateDate
		m_strTranskbn = strTranskbn
	End Sub
	
	''' <summary>
	''' Prepares the screen in order: centres the form, sets titles by record kind, resets the grid
	''' through NEAG62_InitControl, loads the two lists, sets up the cell types, and, when a
	''' creation date was given, fills the grid from the table. The error label and the no-rows case
	''' both run End, which stops the whole application, not just this form.
	''' </summary>
	Private Sub NEAG62_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ACSource1 As New System.Windows.Forms.AutoCompleteStringCollection
        Dim ACSource2 As New System.Windows.Forms.AutoCompleteStringCollection
		'項目設定
		Dim strErrNo As Integer
		Dim i As Integer
		Dim strErrMsg As String
        strErrMsg = ""
		'エラーコードの設定
		On Error GoTo NEAG62_Load_Error
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
        ' Mid takes ten characters from the second one, e.g. "A1234567890" gives "1234567890".
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)
		'画面印刷時に画面の後ろにある画面を印刷されないため
		'UPGRADE_WARNING: GetForegroundWindow より多くのコンテキストをサポートする新しい GetActiveWindow にアップグレードされました。
		lActiveNum = GetActiveWindow()
		'画面センタリング
		Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
		' Centring example: a 1920-pixel-wide screen and a 1000-pixel-wide form give Left = (1920
		' - 1000) / 2 = 460. Top is worked out the same way from the heights.
		Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
		' Record kinds other than "2" and "3" keep whatever title the designer set.
		If (m_strRecKbn = "2") Then
            NEAG62_Title.Text = "原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報"
            Me.Text = "原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報（NEAG62）"
		Else
			If (m_strRecKbn = "3") Then
                NEAG62_Title.Text = "原案作成委託料異動連絡票（事業所単位）情報"
                Me.Text = "原案作成委託料異動連絡票（事業所単位）情報（NEAG63）"
			End If
		End If
		
        _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")
		' Must run before the cell types are set up, because it cuts the sheet to one row and
		' clears it. The row-0 cell types are assigned after it.
		Call NEAG62_InitControl()
		'元号情報取得
        g_arrNengou = Split(g_strNengou, "/")
        'スプレッドのエンターキーのカーソル移動を設定する。
        NEAG62_EditEnter()
		
		'異動区分を取得する
        arrIdokbn = NEA_GetEntryDBInfo(24)
		'サービス種類を取得する
        arrSvcesr = NEA_GetEntryDBInfo(532)

        '異動年月日、異動区分、サービス種類、サービス項目コード、適用開始年月、適用終了年月、委託割合、委託金額
        txtIdoymdType.MaxLength = 13
        ' The auto-complete source holds the same entries as the list. Typing appends the rest of
        ' a matching entry, and Editable lets free text in, which validation then rejects unless
        ' it equals an entry exactly.
        ACSource1.AddRange(arrIdokbn)
        cmbIdokbnType.Items = arrIdokbn
        cmbIdokbnType.Editable = True
        cmbIdokbnType.AutoCompleteCustomSource = ACSource1
        cmbIdokbnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbIdokbnType.AutoCompleteSource = AutoCompleteSource.CustomSource
		cmbIdokbnType.MaxLength = 30
        If (m_strRecKbn = "2") Then
            ' These limits match the length checks in NEAG62_InputSpCheck_Proc: six digits for the
            ' insurer number and ten characters for the office number.
            txtKisaihknnoType.MaxLength = 6
        Else
            If (m_strRecKbn = "3") Then
                txtJigyousyonoType.MaxLength = 10
            End If
        End If
        ACSource2.AddRange(arrSvcesr)
        cmbSvcesrType.Items = arrSvcesr
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = ACSource2
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource
		cmbSvcesrType.MaxLength = 30
        ' Four characters for the service item code, the exact length validation demands.
        txtSvcekocdType.MaxLength = 4
        txtTekistrymType.MaxLength = 10
        txtTekiendymType.MaxLength = 10
        ' Six characters is enough for a ratio such as "100.00" and for the six-digit maximum that
        ' validation allows for the amount.
        txtItakuwariaiType.MaxLength = 6
        txtItakukingakuType.MaxLength = 6

        ' Only row 0 exists after InitControl. Rows added later get their types in cmdAddLine or
        ' in the loading loop below.
        With NEAG62_vaSp.Sheets(0)
            '異動年月日
            .Cells(0, 0).CellType = txtIdoymdType    'txtText型
            '異動区分
            .Cells(0, 1).CellType = cmbIdokbnType    'cmbCombo型
            If (m_strRecKbn = "2") Then
                .Cells(0, 2).CellType = txtKisaihknnoType    'txtText型
            Else
                If (m_strRecKbn = "3") Then
                    .Cells(0, 2).CellType = txtJigyousyonoType    'txtText型
                End If
            End If
            'サービス種類
            .Cells(0, 3).CellType = cmbSvcesrType    'cmbCombo型
            'サービス項目コード
            .Cells(0, 4).CellType = txtSvcekocdType    'txtText型
            '適用開始年月
            .Cells(0, 5).CellType = txtTekistrymType    'txtText型
            '適用終了年月
            .Cells(0, 6).CellType = txtTekiendymType    'txtText型
            '委託割合
            .Cells(0, 7).CellType = txtItakuwariaiType    'txtText型
            '委託金額 
            .Cells(0, 8).CellType = txtItakukingakuType    'txtText型
        End With

        '転入ファイルの場合直接登録する、かぎかっこの中身、日本語追加ばだめ。
        If m_strTblCreateDate <> "" Then

            ' Closing only when open avoids the error ADO raises when Close is called on a closed
            ' recordset.
            If m_retNEAG62info.State = ObjectStateEnum.adStateOpen Then m_retNEAG62info.Close()
            ' Selects the rows of one saved set by insurer, record kind and the #-delimited
            ' creation time, ordered by RECSEQ so the grid shows them in stored order. Exec later
            ' renumbers them from 1 in grid order.
            strSQL = "SELECT * FROM N9014_GENIDOTBL" & " WHERE N9014_HOKENSYANO='" & NEAG62_SqlText(m_strHonkenId) & "' AND " & "N9014_RECKBN='" & NEAG62_SqlText(m_strRecKbn) & "' AND N9014_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# ORDER BY N9014_RECSEQ"

            'レコード情報
            m_retNEAG62info = New ADODB.Recordset
            ' Execute returns a new recordset, which replaces the instance created on the line
            ' above.
            m_retNEAG62info = g_objADOCn.Execute(strSQL)

            ' An empty result shows the kind-specific message and then End stops the application,
            ' so the form never opens with an empty stored set.
            If m_retNEAG62info.RecordCount = 0 Then
                If (m_strRecKbn = "2") Then
                    MsgBox("原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & strErrNo & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                Else
                    If (m_strRecKbn = "3") Then
                        MsgBox("原案作成委託料異動連絡票（事業所単位）情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & strErrNo & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End If
                End If
                End
            End If

            ' Sizes the grid to the number of records. Each row's cell types are then set in the
            ' loop, because rows created here start without them.
            NEAG62_vaSp.Sheets(0).RowCount = m_retNEAG62info.RecordCount
            m_retNEAG62info.MoveFirst()

            For i = 0 To m_retNEAG62info.RecordCount - 1
                With NEAG62_vaSp.Sheets(0)
                    '異動年月日
                    .Cells(i, 0).CellType = txtIdoymdType    'txtText型
                    ' The stored date is converted for display by NEA_FormatGYMD. LeaveCell can
                    ' shorten and expand this form while editing.
                    .Cells(i, 0).Text = NEA_FormatGYMD(m_retNEAG62info("N9014_IDOYMD").Value)
                    '異動区分
                    .Cells(i, 1).CellType = cmbIdokbnType    'cmbCombo型
                    ' The stored change-kind code is compared with the first character of each
                    ' entry, e.g. code "1" matches "1:新規". The first match wins. If nothing
                    ' matches, the cell stays blank and validation will later report it as
                    ' missing.
                    For n As Integer = 0 To UBound(arrIdokbn)
                        If String.Equals(m_retNEAG62info("N9014_IDOKBNCD").Value.ToString, Microsoft.VisualBasic.Left(arrIdokbn(n), 1)) Then
                            .Cells(i, 1).Text = arrIdokbn(n)
                            Exit For
                        End If
                    Next
                    If (m_strRecKbn = "2") Then
                        '証記載保険者番号
                        .Cells(i, 2).CellType = txtKisaihknnoType    'txtText型
                    Else
                        If (m_strRecKbn = "3") Then
                            '事業所番号
                            .Cells(i, 2).CellType = txtJigyousyonoType    'txtText型
                        End If
                    End If
                    ' NULL columns leave the cell blank. Other values are trimmed of padding
                    ' before display.
                    If Not IsDBNull(m_retNEAG62info("N9014_NO").Value) Then
                        .Cells(i, 2).Text = Trim(m_retNEAG62info("N9014_NO").Value)
                    End If

                    'サービス種類
                    .Cells(i, 3).CellType = cmbSvcesrType    'cmbCombo型
                    ' Same lookup for the service kind, but on the first two characters, so a
                    ' two-character stored code selects the entry that starts with it.
                    For n As Integer = 0 To UBound(arrSvcesr)
                        If String.Equals(m_retNEAG62info("N9014_SVCESRCD").Value.ToString, Microsoft.VisualBasic.Left(arrSvcesr(n), 2)) Then
                            .Cells(i, 3).Text = arrSvcesr(n)
                            Exit For
                        End If
                    Next
                    'サービス項目コード
                    .Cells(i, 4).CellType = txtSvcekocdType    'txtText型
                    If Not IsDBNull(m_retNEAG62info("N9014_SVCEKOCD").Value) Then
                        .Cells(i, 4).Text = Trim(m_retNEAG62info("N9014_SVCEKOCD").Value)
                    End If

                    '適用開始年月
                    .Cells(i, 5).CellType = txtTekistrymType    'txtText型
                    If Not IsDBNull(m_retNEAG62info("N9014_TEKISTRYM").Value) Then
                        .Cells(i, 5).Text = NEA_FormatGYMD(m_retNEAG62info("N9014_TEKISTRYM").Value)
                    End If
                    '適用終了年月
                    .Cells(i, 6).CellType = txtTekiendymType    'txtText型
                    If Not IsDBNull(m_retNEAG62info("N9014_TEKIENDYM").Value) Then
                        .Cells(i, 6).Text = NEA_FormatGYMD(m_retNEAG62info("N9014_TEKIENDYM").Value)
                    End If
                    '委託割合
                    .Cells(i, 7).CellType = txtItakuwariaiType    'txtText型
                    If Not IsDBNull(m_retNEAG62info("N9014_ITAKUWARIAI").Value) Then
                        .Cells(i, 7).Text = Trim(m_retNEAG62info("N9014_ITAKUWARIAI").Value)
                    End If
                    '委託金額 
                    .Cells(i, 8).CellType = txtItakukingakuType    'txtText型
                    If Not IsDBNull(m_retNEAG62info("N9014_ITAKUKINGAKU").Value) Then
                        .Cells(i, 8).Text = Trim(m_retNEAG62info("N9014_ITAKUKINGAKU").Value)
                    End If

                    ' Advances inside the loop, so after the last row the recordset sits at EOF.
                    ' Exec rewinds it with MoveFirst before reading it.
                    m_retNEAG62info.MoveNext()
                End With
            Next
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
		
		Exit Sub
		
NEAG62_Load_Error: 
				
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
        ' Any failure while loading is fatal: the message is shown and End stops the application.
        strErrMsg = "NEAG62(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
		End
		
	End Sub	
	
    ''' <summary>
    ''' Fires when Tab or Shift+Tab would move past the grid's last or first cell. The active cell
    ''' is reset to the top-left and scrolled into view, then focus goes to the End button when
    ''' moving backwards or to the Add Line button otherwise.
    ''' </summary>
    Private Sub NEAG62_vaSp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG62_vaSp.Advance

        With NEAG62_vaSp.Sheets(0)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
            NEAG62_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With

        ' shiftKeyDownFlg was set by PreviewKeyDown, which runs before this event, so it tells the
        ' direction of the Tab that caused it.
        If shiftKeyDownFlg = 1 Then
            NEAG62_cmdEnd.Focus()
        Else
            NEAG62_cmdAddLine.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Records the Tab direction for Advance. Any other key, including plain Tab, resets the flag
    ''' to 0.
    ''' </summary>
    Private Sub NEAG62_vaSp_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles NEAG62_vaSp.PreviewKeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Tab AndAlso e.Shift Then
            shiftKeyDownFlg = 1
        Else
            shiftKeyDownFlg = 0
        End If
    End Sub

    ''' <summary>
    ''' Leaves without writing anything. The grid's contents are discarded and NEAG00 is shown
    ''' again.
    ''' </summary>
    Private Sub NEAG62_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG62_cmdEnd.Click
		
		On Error GoTo NEAG62_cmdEnd_Click_Error
		
        Me.Dispose()
        NEAG00.Visible = True
		
		Exit Sub
		
NEAG62_cmdEnd_Click_Error: 
				
        MsgBox("NEAG62(NEAG62_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	''' <summary>
	''' Saves the grid. In transfer mode it first asks before replacing existing entered rows. It
	''' then clears highlights and validates each row, stopping at the first bad row. Finally it
	''' deletes and inserts in one transaction, sets g_strChange and closes. Any runtime error rolls
	''' back an open transaction and keeps the form open with the grid as it was.
	''' </summary>
	Private Sub NEAG62_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG62_cmdExec.Click
		
        Dim strSQL As String
		Dim iRecCnt As Integer
		Dim strKomkuStr As String
		Dim strErrMsg As String
		Dim strKrkDate As Date
		Dim dblIdoSeq As Double
		Dim rsCheck As New ADODB.Recordset
        Dim strMsg As String
		Dim iMsgRes As Short
		Dim colSp As Integer
        Dim rowSp As Integer
        Dim delSql As String
        Dim dicSpContent As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
        Dim arrSpCode() As String
        Dim blnTrans As Boolean

        strKomkuStr = ""
        strErrMsg = ""

		On Error GoTo NEAG62_cmdExec_Click_Error
		
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Only in transfer mode: it looks for rows of this insurer and kind with N9014_TRANSKBN
        ' '0'. If any exist and the user answers No, the method returns before any validation or
        ' write.
        If String.Equals(m_strTranskbn, "1") Then   'ファイルの内容をテーブルに移送する場合
            rsCheck = CreateObject("ADODB.Recordset")
            ' strMsg holds the check query here, not a message.
            strMsg = "SELECT * FROM N9014_GENIDOTBL WHERE " & "N9014_HOKENSYANO='" & NEAG62_SqlText(Mid(g_strHihknNo, 2, 10)) & "' AND N9014_RECKBN='" & NEAG62_SqlText(m_strRecKbn) & "' AND N9014_TRANSKBN='0'"
            rsCheck.Open(strMsg, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If rsCheck.EOF Then
                rsCheck.Close()
            Else
                iMsgRes = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                rsCheck.Close()

                ' Declining restores the cursor and leaves the grid and the table untouched.
                If iMsgRes = MsgBoxResult.No Then
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If
            End If
        End If

        ' Resets every cell to white so that only the current validation failure ends up
        ' highlighted. Despite their names, colSp counts rows and rowSp counts columns, both from
        ' 1, hence the minus one.
        Dim iOldSps As Integer = NEAG62_vaSp.Sheets(0).RowCount()

        For colSp = 1 To iOldSps

            For rowSp = 1 To NEAG62_vaSp.Sheets(0).ColumnCount
                '背景色の初期化
                With NEAG62_vaSp.Sheets(0)
                    .Cells(colSp - 1, rowSp - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End With
            Next
        Next

        ' For each row, the dictionary gets keys 1 to ColumnCount, where key n holds the text of
        ' column n-1. NEAG62_InputSpCheck_Proc reads keys 1 to 9. The loop stops at the first row
        ' that fails.
        For colSp = 0 To NEAG62_vaSp.Sheets(0).RowCount() - 1
            dicSpContent.Clear()
            With NEAG62_vaSp.Sheets(0)
                For rowSp = 1 To NEAG62_vaSp.Sheets(0).ColumnCount
                    dicSpContent.Add(rowSp, .Cells(colSp, rowSp - 1).Text)
                Next
            End With
            ' On failure, strKomkuStr holds the 1-based column number(s) to highlight and
            ' strErrMsg the reason shown to the user.
            If NEAG62_InputSpCheck_Proc(dicSpContent, strKomkuStr, strErrMsg) = False Then
                MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
                'エラー色を表示する
                If strKomkuStr <> "0" Then
                    ' The column list is comma-separated, e.g. "8,9" from the new-entry rule
                    ' highlights cells 7 and 8 of the failing row, while "3" highlights only cell
                    ' 2.
                    arrSpCode = strKomkuStr.Split(","c)
                    For i As Integer = 0 To UBound(arrSpCode)
                        With NEAG62_vaSp.Sheets(0)
                            .Cells(colSp, CInt(arrSpCode(i)) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
                        End With
                    Next
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next


		'作成日時を初期化
		strKrkDate = NEAG00.FormatDate(Now, "yyyy/MM/dd HH:mm:ss")
		'処理モード（DB）
		'添付されていたレコードをテーブルにインサートする場合
        If m_strTranskbn = "1" OrElse String.Equals(m_strTblCreateDate, "") Then
            ' The delete and the inserts run in one transaction: a failing statement goes to the
            ' error label, which rolls it back and leaves the entered rows as they were.
            g_objADOCn.BeginTrans()
            ' blnTrans tells the error label that a transaction is open. This block runs in
            ' transfer mode or when no creation date was given. The edit block below needs flag
            ' "0" plus a date. Any other flag with a date writes nothing, yet the form still
            ' closes as after a save.
            blnTrans = True
            ' Only transfer mode deletes first, and only the rows with N9014_TRANSKBN '0' for this
            ' insurer and kind that the user agreed to replace. A new entry without a creation
            ' date just adds rows.
            If m_strTranskbn = "1" Then
                delSql = "DELETE FROM N9014_GENIDOTBL WHERE "
                delSql = delSql & "N9014_HOKENSYANO='" & NEAG62_SqlText(m_strHonkenId) & "'"
                delSql = delSql & " AND N9014_RECKBN= '" & NEAG62_SqlText(m_strRecKbn) & "'"
                delSql = delSql & " AND N9014_TRANSKBN= '0'"
                g_objADOCn.Execute(delSql)
            End If
            ' One INSERT per grid row. RECSEQ is built from the 1-based row index with
            ' NEAG00.FormatDate and the pattern "0000", so it follows grid order.
            For iRecCnt = 1 To NEAG62_vaSp.Sheets(0).RowCount
                '異動区分1桁、20200204
                strSQL = "INSERT INTO N9014_GENIDOTBL (N9014_HOKENSYANO, N9014_CREDATE, N9014_RECKBN, N9014_RECSEQ, N9014_IDOYMD, N9014_IDOKBNCD, N9014_IDOKBNNM, N9014_IDOJIYUU, N9014_NO, N9014_SVCESRCD, N9014_SVCESRCDNM, N9014_SISETUSZHKNNO, N9014_ITAKUTANICD, N9014_ITAKUTANINM, N9014_ITAKUSEIKYUCD, N9014_ITAKUSEIKYUNM, N9014_ITAKUSYURUICD, N9014_ITAKUSYURUINM, N9014_ITAKUKEISANCD, N9014_ITAKUKEISANNM, N9014_SVCEKOCD, N9014_TEKISTRYM, N9014_TEKIENDYM, N9014_ITAKUWARIAI, N9014_ITAKUKINGAKU, N9014_TRANSKBN, N9014_TRANSDATE, N9014_SINSAYM, N9014_MEDIAKBN, N9014_SYSUSERID, N9014_SYSREGDATE, N9014_SYSUPDDATE, N9014_DUMMY) VALUES("
                ' Every row of one save shares strKrkDate as its creation time, which is what lets
                ' Load fetch the set back as a unit.
                strSQL = strSQL & "'" & NEAG62_SqlText(m_strHonkenId) & "',"
                strSQL = strSQL & "#" & strKrkDate & "#,"
                strSQL = strSQL & "'" & NEAG62_SqlText(m_strRecKbn) & "',"
                strSQL = strSQL & "'" & NEAG00.FormatDate(iRecCnt, "0000") & "',"
                ' NEAG62_GetMatrixValue takes 1-based columns: 1 change date, 2 change kind, 3
                ' insurer or office number, 4 service kind, 5 item code, 6 start month, 7 end
                ' month, 8 ratio, 9 amount.
                strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 1)) & "',"
                ' The combo text is split by NEA_GetValue into part 1 for the code column and part
                ' 2 for the name column.
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 2), 1) & "',"
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 2), 2) & "',"
                ' New and transferred rows always get the fixed change reason '01'. The edit path
                ' instead copies the stored value.
                strSQL = strSQL & "'01',"
                ' An empty number becomes NULL. Only record kind "2" can reach here with it empty,
                ' because kind "3" requires it.
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 3)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 3)) & "',"
                End If
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 4), 1) & "',"
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 4), 2) & "',"
                ' Nine NULLs fill SISETUSZHKNNO through ITAKUKEISANNM, for which the grid has no
                ' input.
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                ' The item code is always quoted, since validation has already required a
                ' four-character value.
                strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 5)) & "',"
                '適用開始年月
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 6)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 6)) & "',"
                End If
                '適用終了年月
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 7)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 7)) & "',"
                End If
                '委託割合
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 8)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 8)) & "',"
                End If
                '委託金額
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 9)) Then
                    strSQL = strSQL & "null,"
                Else
                    ' The g_strInit value is stored unchanged. Any other amount goes through Val
                    ' and CStr, which drops leading zeros, e.g. "001200" becomes 1200 and is
                    ' stored as "1200".
                    If String.Equals(NEAG62_GetMatrixValue(iRecCnt, 9), g_strInit) Then
                        strSQL = strSQL & "'" & g_strInit & "',"
                    Else
                        dblIdoSeq = Val(NEAG62_GetMatrixValue(iRecCnt, 9))
                        strSQL = strSQL & "'" & CStr(dblIdoSeq) & "',"
                    End If
                End If
                '追加項目
                '取引区分
                strSQL = strSQL & "'0',"
                '取引原票作成日時()
                strSQL = strSQL & "null,"
                '審査年月
                strSQL = strSQL & "null,"
                '媒体区分
                strSQL = strSQL & "null,"
                'システムユーザーＩＤ
                strSQL = strSQL & "'NEA01',"
                ' Registration and update times both get the same save time as the creation time.
                strSQL = strSQL & "#" & strKrkDate & "#,"
                strSQL = strSQL & "#" & strKrkDate & "#,"
                strSQL = strSQL & "null)"

                g_objADOCn.Execute(strSQL)
            Next
            ' Committing only after every insert succeeded means the delete and all rows take
            ' effect together.
            g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' Editing a saved entry deletes the rows with its creation date and inserts the grid rows
        ' again under the same date, in one transaction: a failing statement goes to the error
        ' label, which rolls it back and leaves the stored entry as it was.
        If String.Equals(m_strTranskbn, "0") AndAlso Not String.Equals(m_strTblCreateDate, "") Then
            g_objADOCn.BeginTrans()
            blnTrans = True
            delSql = "DELETE FROM N9014_GENIDOTBL WHERE "
            delSql = delSql & "N9014_HOKENSYANO='" & NEAG62_SqlText(m_strHonkenId) & "'"
            delSql = delSql & " AND N9014_RECKBN= '" & NEAG62_SqlText(m_strRecKbn) & "'"
            delSql = delSql & " AND N9014_CREDATE=#" &  NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
            g_objADOCn.Execute(delSql)
            For iRecCnt = 1 To NEAG62_vaSp.Sheets(0).RowCount
                ' The recordset is rewound on every row, so the carried-over columns (insurer,
                ' creation time, kind, reason, flag, user, registration time, dummy) come from the
                ' first stored record for every grid row, whatever row it was loaded from.
                m_retNEAG62info.MoveFirst()
                '異動区分1桁、20200204
                strSQL = "INSERT INTO N9014_GENIDOTBL (N9014_HOKENSYANO, N9014_CREDATE, N9014_RECKBN, N9014_RECSEQ, N9014_IDOYMD, N9014_IDOKBNCD, N9014_IDOKBNNM, N9014_IDOJIYUU, N9014_NO, N9014_SVCESRCD, N9014_SVCESRCDNM, N9014_SISETUSZHKNNO, N9014_ITAKUTANICD, N9014_ITAKUTANINM, N9014_ITAKUSEIKYUCD, N9014_ITAKUSEIKYUNM, N9014_ITAKUSYURUICD, N9014_ITAKUSYURUINM, N9014_ITAKUKEISANCD, N9014_ITAKUKEISANNM, N9014_SVCEKOCD, N9014_TEKISTRYM, N9014_TEKIENDYM, N9014_ITAKUWARIAI, N9014_ITAKUKINGAKU, N9014_TRANSKBN, N9014_TRANSDATE, N9014_SINSAYM, N9014_MEDIAKBN, N9014_SYSUSERID, N9014_SYSREGDATE, N9014_SYSUPDDATE, N9014_DUMMY) VALUES("
				'HOKENSYANO
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_HOKENSYANO").Value) & "',"
                'CREDATE
                strSQL = strSQL & "'" & m_retNEAG62info("N9014_CREDATE").Value & "',"
                'レコード区分
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_RECKBN").Value) & "',"
                '更新SEQ
                strSQL = strSQL & "'" & NEAG00.FormatDate(iRecCnt, "0000") & "',"
                '異動年月日
                strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 1)) & "',"
                '異動区分
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 2), 1) & "',"
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 2), 2) & "',"
                '異動事由
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_IDOJIYUU").Value) & "',"
                '証記載保険者番号、事業所番号
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 3)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 3)) & "',"
                End If
                'サービス種類
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 4), 1) & "',"
                strSQL = strSQL & "'" & NEA_GetValue(NEAG62_GetMatrixValue(iRecCnt, 4), 2) & "',"
                ' The same nine NULL columns as in the new-entry insert.
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                strSQL = strSQL & "null,"
                'サービス項目コード
                strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 5)) & "',"
                '適用開始年月
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 6)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 6)) & "',"
                End If
                '適用終了年月
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 7)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEA_FormatYMD(NEAG62_GetMatrixValue(iRecCnt, 7)) & "',"
                End If
                '委託割合
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 8)) Then
                    strSQL = strSQL & "null,"
                Else
                    strSQL = strSQL & "'" & NEAG62_SqlText(NEAG62_GetMatrixValue(iRecCnt, 8)) & "',"
                End If
                '委託金額
                If String.IsNullOrEmpty(NEAG62_GetMatrixValue(iRecCnt, 9)) Then
                    strSQL = strSQL & "null,"
                Else
                    If String.Equals(NEAG62_GetMatrixValue(iRecCnt, 9), g_strInit) Then
                        strSQL = strSQL & "'" & g_strInit & "',"
                    Else
                        dblIdoSeq = Val(NEAG62_GetMatrixValue(iRecCnt, 9))
                        strSQL = strSQL & "'" & CStr(dblIdoSeq) & "',"
                    End If
                End If
                '修正区分
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_TRANSKBN").Value) & "',"
                '取時設定項目
                strSQL = strSQL & "null,"
                '審査年月
                strSQL = strSQL & "null,"
                '媒体区分
                strSQL = strSQL & "null,"
                'システムユーザーＩＤ
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_SYSUSERID").Value) & "',"
                'システム登録年月日
                strSQL = strSQL & "#" & NEAG00.FormatDate(m_retNEAG62info("N9014_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                'システム更新年月日
                strSQL = strSQL & "#" & strKrkDate & "#,"
                'ダミー
                strSQL = strSQL & "'" & NEAG62_SqlText(m_retNEAG62info("N9014_DUMMY").Value) & "')"
                ' The creation time copied from the stored record keeps the rewritten rows under
                ' the same N9014_CREDATE, so Load can still find them as one set.
                g_objADOCn.Execute(strSQL)
            Next
            g_objADOCn.CommitTrans()
            blnTrans = False
        End If

        ' Reached only after the writes (or when neither block applied). Cancelling or a
        ' validation failure returns earlier, leaving g_strChange unchanged.
        g_strChange = "NEAG62"
		Me.Cursor = System.Windows.Forms.Cursors.Default
		' Close raises FormClosed, which disposes the form and shows NEAG00.
		Call Close()
		NEAG00.Visible = True
		
		Exit Sub
		
NEAG62_cmdExec_Click_Error: 

        Me.Cursor = System.Windows.Forms.Cursors.Default

        strErrMsg = "NEAG62(NEAG62_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        ' Rolls back only if BeginTrans was reached. Errors before it, such as in the check query,
        ' skip the rollback. In both cases the form stays open with the user's rows intact.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	''' <summary>
	''' Converts 1-based row and column numbers to the sheet's 0-based cells and returns the trimmed
	''' text. On error it reports the problem and returns Nothing, which the callers' IsNullOrEmpty
	''' tests treat as empty.
	''' </summary>
	Private Function NEAG62_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
		
		On Error GoTo NEAG62_GetMatrixValue_Error
		
		NEAG62_GetMatrixValue = Trim(NEAG62_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)
		
		Exit Function
		
NEAG62_GetMatrixValue_Error: 
		
        MsgBox("NEAG62(NEAG62_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Function
	
	'SQL文字列リテラル用に単一引用符を二重化する
	Private Function NEAG62_SqlText(ByVal objValue As Object) As String
		' Nothing and DBNull become an empty string. Otherwise each single quote is doubled so the
		' value can sit inside a quoted SQL literal, e.g. "a'b" becomes "a''b".
		If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
		Return Replace(CStr(objValue), "'", "''")
	End Function
	
	''' <summary>
	''' Clears the entry back to one empty row and puts the cursor on its first cell. Only row 0 has
	''' its highlight reset here, because InitControl throws away every other row.
	''' </summary>
	Private Sub NEAG62_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG62_cmdReset.Click
		
		On Error GoTo NEAG62_cmdReset_Click_Error
		
		Dim i As Integer
		
		For i = 0 To NEAG62_vaSp.Sheets(0).ColumnCount - 1
			NEAG62_vaSp.Sheets(0).Cells(0, i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		Next 
		
		Call NEAG62_InitControl()
		
		With NEAG62_vaSp.Sheets(0)
			.ActiveRowIndex = 0
			.ActiveColumnIndex = 0
			.SetActiveCell(0, 0)
			NEAG62_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
		End With
		
		Exit Sub
		
NEAG62_cmdReset_Click_Error: 
		
        MsgBox("NEAG62(NEAG62_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
	
	''' <summary>
	''' Sets column widths and header captions, cuts the sheet to one row and clears that row's
	''' text. Column 2's header and width depend on the record kind, and kinds other than "2" and
	''' "3" leave it as designed.
	''' </summary>
	Private Sub NEAG62_InitControl()
		'画面コントロールの初期化
        Dim iRowCount As Integer = 1
		
		With NEAG62_vaSp.Sheets(0)
			' Lowering RowCount to 1 discards every other row with its contents. Row 0 keeps its
			' cell types.
			.RowCount = iRowCount
            '異動年月日
            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
			.Cells(0, 0).Text = ""
            '異動区分
            .Columns(1).Width = 85
            .ColumnHeader.Cells(0, 1).Value = "異動区分"
			.Cells(0, 1).Text = ""
            '証記載保険者番号、事業所番号
            If (m_strRecKbn = "2") Then
                .Columns(2).Width = 90
                .ColumnHeader.Cells(0, 2).Value = "証記載" + vbCrLf + "保険者番号"
            Else
                If (m_strRecKbn = "3") Then
                    .Columns(2).Width = 98
                    .ColumnHeader.Cells(0, 2).Value = "事業所番号"
                End If
            End If
            .Cells(0, 2).Text = ""
            'サービス種類
            .Columns(3).Width = 140
            .ColumnHeader.Cells(0, 3).Value = "サービス種類"
			.Cells(0, 3).Text = ""
            'サービス項目コード
            .Columns(4).Width = 90
            .ColumnHeader.Cells(0, 4).Value = "サービス" + vbCrLf + "項目コード"
			.Cells(0, 4).Text = ""
            '適用開始年月
            .Columns(5).Width = 120
            .ColumnHeader.Cells(0, 5).Value = "適用開始年月"
			.Cells(0, 5).Text = ""
            '適用終了年月
            .Columns(6).Width = 120
            .ColumnHeader.Cells(0, 6).Value = "適用終了年月"
			.Cells(0, 6).Text = ""
            '委託割合
            .Columns(7).Width = 100
            .ColumnHeader.Cells(0, 7).Value = "委託割合"
			.Cells(0, 7).Text = ""
            '委託金額
            .Columns(8).Width = 100
            .ColumnHeader.Cells(0, 8).Value = "委託金額"
            .Cells(0, 8).Text = ""


		End With
		
	End Sub
	
	''' <summary>
	''' Acts on both ends of a cell move. The cell being left is expanded from short typed digits
	''' into display text, and the cell being entered is shortened back so the user edits the
	''' compact form. Only date columns 0, 5, 6 and the ratio column 7 are affected.
	''' </summary>
	Private Sub NEAG62_vaSp_LeaveCell(ByVal sender As Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG62_vaSp.LeaveCell
		
		Dim strErrMsg As String = String.Empty
		Dim strDate As String = String.Empty
		Dim strCalc As String = String.Empty
        Dim dblValue As Double
		Dim lngCol As Integer = 0
        Dim lngNewCol As Integer = 0
        Dim lngRow As Integer = 0
        Dim lngNewRow As Integer = 0
        Dim i As Integer
		
		On Error GoTo NEAG62_vaSp_LeaveCell_Error
		
		lngCol = eventArgs.Column
        lngNewCol = eventArgs.NewColumn
        lngRow = eventArgs.Row
        lngNewRow = eventArgs.NewRow

        Select Case lngCol

            Case 0
                With NEAG62_vaSp.Sheets(0)
                    ' A seven-character entry is read as era letter plus two-digit year, month and
                    ' day. For an era entry written here as "E:xy", "E020904" becomes
                    ' "E:xy02年09月04日". The text minus its first two characters goes to
                    ' IsDate_Check. The first era entry whose initial matches and whose check
                    ' passes wins; otherwise the text stays as typed.
                    If Len(.Cells(lngRow, lngCol).Text) = 7 Then
                        strDate = .Cells(lngRow, lngCol).Text
                        g_arrNengou = Split(g_strNengou, "/")
                        For i = 0 To UBound(g_arrNengou)
                            If Strings.Left(strDate, 1) = Strings.Left(g_arrNengou(i), 1) Then
                                strCalc = g_arrNengou(i) & Mid(strDate, 2, 2) & "年" & Mid(strDate, 4, 2) & "月" & Strings.Right(strDate, 2) & "日"
                                If IsDate_Check(Strings.Right(strCalc, Len(strCalc) - 2)) Then
                                    .Cells(lngRow, lngCol).Text = strCalc
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End With

            Case 5, 6
                With NEAG62_vaSp.Sheets(0)
                    ' The month columns use five characters: "E0209" becomes "E:xy02年09月" with the
                    ' same era lookup and check.
                    If Len(.Cells(lngRow, lngCol).Text) = 5 Then
                        strDate = .Cells(lngRow, lngCol).Text
                        g_arrNengou = Split(g_strNengou, "/")
                        For i = 0 To UBound(g_arrNengou)
                            If Strings.Left(strDate, 1) = Strings.Left(g_arrNengou(i), 1) Then
                                strCalc = g_arrNengou(i) & Mid(strDate, 2, 2) & "年" & Mid(strDate, 4, 2) & "月"
                                If IsDate_Check(Strings.Right(strCalc, Len(strCalc) - 2)) Then
                                    .Cells(lngRow, lngCol).Text = strCalc
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End With

            Case 7
                With NEAG62_vaSp.Sheets(0)
                    ' Pads the ratio to two decimals when it is numeric and single-byte under the
                    ' default encoding. Examples: "5" gives "5.00", "100" gives "100.00", "12.5"
                    ' gives "12.50", "0.5" gives "0.50", "05" gives "5.00". "1000" is left alone,
                    ' and "12.345" stays with three decimals, which validation then rejects.
                    If IsNumeric(.Cells(lngRow, lngCol).Text) = True Then
                        If Len(.Cells(lngRow, lngCol).Text) = System.Text.Encoding.Default.GetByteCount(.Cells(lngRow, lngCol).Text) Then
                            dblValue = Val(.Cells(lngRow, lngCol).Text)
                            strCalc = CStr(dblValue)
                            If InStr(strCalc, ".") = 0 Then
                                If Len(strCalc) > 3 Then
                                    'Do Nothing
                                Else
                                    strCalc = strCalc & ".00"
                                    .Cells(lngRow, lngCol).Text = strCalc
                                End If
                            Else
                                ' A value with a decimal point longer than six characters is not
                                ' rewritten. A value of five characters or fewer with one decimal
                                ' gets a trailing zero, so "100.5" becomes "100.50" but "1000.5"
                                ' stays as it is.
                                If Len(strCalc) > 6 Then
                                    'Do Nothing
                                Else
                                    .Cells(lngRow, lngCol).Text = strCalc
                                    If Len(strCalc) - InStr(strCalc, ".") = 1 Then
                                        If Len(strCalc) > 5 Then
                                            'Do Nothing
                                        Else
                                            .Cells(lngRow, lngCol).Text = strCalc & "0"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End With

        End Select

        ' When entering a date cell, the display form is shortened back if the part after the
        ' first two characters converts to a date. It keeps the first character plus characters
        ' 5–6, 8–9 and 11–12, e.g. "E:xy02年09月04日" becomes "E020904". If the result is not seven
        ' characters long, the original text is put back.
        Select Case lngNewCol
            Case 0
                With NEAG62_vaSp.Sheets(0)
                    If .Cells(lngNewRow, lngNewCol).Text <> "" Then
                        strDate = NEAG62_vaSp.Sheets(0).Cells(lngNewRow, lngNewCol).Text
                        If IsDate(NEAG00.FormatDate(Mid(.Cells(lngNewRow, lngNewCol).Text, 3, Len(.Cells(lngNewRow, lngNewCol).Text) - 1), "yyyy/MM/dd")) Then
                            strCalc = Strings.Left(.Cells(lngNewRow, lngNewCol).Text, 1) & Mid(.Cells(lngNewRow, lngNewCol).Text, 5, 2) & Mid(.Cells(lngNewRow, lngNewCol).Text, 8, 2) & Mid(.Cells(lngNewRow, lngNewCol).Text, 11, 2)
                            If Len(strCalc) = 7 Then
                                .Cells(lngNewRow, lngNewCol).Text = strCalc
                            Else
                                .Cells(lngNewRow, lngNewCol).Text = strDate
                            End If
                        Else
                            .Cells(lngNewRow, lngNewCol).Text = strDate
                        End If
                    End If
                End With

            Case 5, 6
                With NEAG62_vaSp.Sheets(0)
                    If .Cells(lngNewRow, lngNewCol).Text <> "" Then
                        strDate = .Cells(lngNewRow, lngNewCol).Text
                        ' Same shortening for year-month cells, keeping characters 1, 5–6 and 8–9:
                        ' "E:xy02年09月" becomes "E0209", which must be exactly five characters.
                        If IsDate(NEAG00.FormatDate(Mid(.Cells(lngNewRow, lngNewCol).Text, 3, Len(.Cells(lngNewRow, lngNewCol).Text) - 1), "yyyy/MM")) Then
                            strCalc = Strings.Left(.Cells(lngNewRow, lngNewCol).Text, 1) & Mid(.Cells(lngNewRow, lngNewCol).Text, 5, 2) & Mid(.Cells(lngNewRow, lngNewCol).Text, 8, 2)
                            If Len(strCalc) = 5 Then
                                .Cells(lngNewRow, lngNewCol).Text = strCalc
                            Else
                                .Cells(lngNewRow, lngNewCol).Text = strDate
                            End If
                        Else
                            .Cells(lngNewRow, lngNewCol).Text = strDate
                        End If
                    End If
                End With
        End Select

		Exit Sub
		
NEAG62_vaSp_LeaveCell_Error: 
		
        strErrMsg = "NEAG62(NEAG62_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Checks one row's values, keyed 1 to 9 by column. It returns False at the first failed rule,
    ''' setting strSpCode to the column number(s) and strErrMsg to the reason, and returns True with
    ''' "0" when every rule passes. The order of the checks decides which error the user sees. A
    ''' runtime error, such as a missing key, returns False with the error number and description as
    ''' the message.
    ''' </summary>
    Function NEAG62_InputSpCheck_Proc(ByRef dicSpContent As Dictionary(Of Integer, String), ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean
        Dim strDate As String
        Dim strEDate As String = String.Empty
        Dim strKDate As String = String.Empty
        Dim blSw As Boolean

        'エラーコードの設定
        On Error GoTo NEAG62_InputSpCheck_Proc_Error

        ' The change date is required. It must have ":" as its second character and contain 年, 月
        ' and 日. The text from the third character on is converted by NEAG00.FormatDate and must
        ' pass IsDate.
        If String.IsNullOrEmpty(dicSpContent(1)) Then
            strSpCode = "1"
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            NEAG62_InputSpCheck_Proc = False
            Exit Function
        Else
            strDate = ""

            If Not String.IsNullOrEmpty(dicSpContent(1)) Then
                If InStr(dicSpContent(1), ":") = 0 Then
                    strSpCode = "1"
                    strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                Else
                    If InStr(dicSpContent(1), ":") <> 2 Or InStr(dicSpContent(1), "年") = 0 Or _
                        InStr(dicSpContent(1), "月") = 0 Or _
                        InStr(dicSpContent(1), "日") = 0 Then
                        strSpCode = "1"
                        strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                        NEAG62_InputSpCheck_Proc = False
                        Exit Function
                    Else
                        strDate = NEAG00.FormatDate(Mid(dicSpContent(1), 3), "yyyy/MM/dd")
                    End If
                End If
            End If

            blSw = IsDate(strDate)

            If blSw = False Then
                strSpCode = "1"
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        '存在チェック  
        If String.IsNullOrEmpty(dicSpContent(2)) Then
            strSpCode = "2"
            strErrMsg = "異動区分が設定されていません。設定してください。"
            NEAG62_InputSpCheck_Proc = False
            Exit Function
            'マスタチェック
        Else
            ' An exact match against the list is required, so a partly typed entry such as "1"
            ' fails even though its code would be found.
            If Array.LastIndexOf(arrIdokbn, dicSpContent(2)) < 0 Then
                strSpCode = "2"
                strErrMsg = "異動区分に誤りがあります。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        ' For kind "2" the insurer number may be left empty. If given, it must be exactly six
        ' ASCII digits, so "12345" fails the length check and full-width digits fail the pattern.
        If String.Equals(m_strRecKbn, "2") Then
            '証記載保険者
            '分散ファイル／半角数字、存在チェック
            If Not String.IsNullOrEmpty(dicSpContent(3)) Then
                '半角数字チェック
                If Regex.Match(dicSpContent(3), "^[0-9]+$").Success = False Then
                    strSpCode = "3"
                    strErrMsg = "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
                '桁数チェック
                If Len(dicSpContent(3)) <> 6 Then
                    strSpCode = "3"
                    strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
            End If
        Else

            If String.Equals(m_strRecKbn, "3") Then
                '事業所
                '存在チェック
                If String.IsNullOrEmpty(dicSpContent(3)) Then
                    strSpCode = "3"
                    strErrMsg = "事業所番号が設定されていません。設定してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
                ' Office numbers allow digits and upper-case letters except I, O and Q, and must
                ' be exactly ten single-byte characters. For kind "3" the office number is
                ' required.
                If Regex.Match(dicSpContent(3), "^[0-9A-HJ-NPR-Z]+$").Success = False Then
                    strSpCode = "3"
                    strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
                '桁数チェック
                If Len(dicSpContent(3)) <> System.Text.Encoding.Default.GetByteCount(dicSpContent(3)) OrElse Len(dicSpContent(3)) <> 10 Then
                    strSpCode = "3"
                    strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
            End If

        End If


        ' The service kind is required and must equal a list entry exactly.
        If String.IsNullOrEmpty(dicSpContent(4)) Then
            strSpCode = "4"
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            NEAG62_InputSpCheck_Proc = False
            Exit Function
        Else
            If Array.LastIndexOf(arrSvcesr, dicSpContent(4)) < 0 Then
                strSpCode = "4"
                strErrMsg = "サービス種類に誤りがあります。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If


        'サービス項目コード
        If String.IsNullOrEmpty(dicSpContent(5)) Then
            strSpCode = "5"
            strErrMsg = "サービス項目コードが設定されていません。設定してください。"
            NEAG62_InputSpCheck_Proc = False
            Exit Function
        Else
            '規定英数字チェック
            If Regex.Match(dicSpContent(5), "^[0-9A-HJ-NPR-Z]+$").Success = False Then
                strSpCode = "5"
                strErrMsg = "サービス項目コードは規定英数字以外の値が入力されています。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
            '桁数チェック
            If Len(dicSpContent(5)) <> System.Text.Encoding.Default.GetByteCount(dicSpContent(5)) OrElse Len(dicSpContent(5)) <> 4 Then
                strSpCode = "5"
                strErrMsg = "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        ''適用開始年月
        '新規の場合、必須
        If String.Equals(dicSpContent(2), "1:新規") = True Then
            ' The start month is required only when the change kind is "1:新規". For other kinds it
            ' may be empty, but if present its format is checked below.
            If String.IsNullOrEmpty(dicSpContent(6)) Then
                strSpCode = "6"
                strErrMsg = "適用開始年月が設定されていません。設定してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        strKDate = ""

        If Not String.IsNullOrEmpty(dicSpContent(6)) Then
            If InStr(dicSpContent(6), ":") = 0 Then
                strSpCode = "6"
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            Else
                If InStr(dicSpContent(6), ":") <> 2 Or InStr(dicSpContent(6), "年") = 0 Or _
                    InStr(dicSpContent(6), "月") = 0 Then
                    strSpCode = "6"
                    strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                Else
                    ' The month text from the third character on is converted with the "yyyy/MM"
                    ' pattern and must pass IsDate. The result is kept for the order check against
                    ' the end month.
                    strKDate = NEAG00.FormatDate(Mid(dicSpContent(6), 3), "yyyy/MM")
                End If
            End If

            blSw = IsDate(strKDate)

            If blSw = False Then
                strSpCode = "6"
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If

        ''適用終了年月、日付チェック
        '終了の場合、必須
        If String.Equals(dicSpContent(2), "3:終了") = True Then
            ' The end month is required only for the change kind "3:終了".
            If String.IsNullOrEmpty(dicSpContent(7)) Then
                strSpCode = "7"
                strErrMsg = "適用終了年月が設定されていません。設定してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        If Not String.IsNullOrEmpty(dicSpContent(7)) Then
            ' The g_strInit value is accepted as it is for the end month, skipping both the format
            ' check and the order check.
            If Not String.Equals(dicSpContent(7), g_strInit) Then
                strEDate = ""
                If InStr(dicSpContent(7), ":") = 0 Then
                    strSpCode = "7"
                    strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                Else
                    If InStr(dicSpContent(7), ":") <> 2 Or InStr(dicSpContent(7), "年") = 0 Or _
                        InStr(dicSpContent(7), "月") = 0 Then
                        strSpCode = "7"
                        strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                        NEAG62_InputSpCheck_Proc = False
                        Exit Function
                    Else
                        strEDate = NEAG00.FormatDate(Mid(dicSpContent(7), 3), "yyyy/MM")
                    End If
                End If

                blSw = IsDate(strEDate)

                If blSw = False Then
                    strSpCode = "7"
                    strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If

                ' Removing the slashes lets plain string comparison order the months. If both come
                ' back as yyyy/MM, "2021/04" versus "2020/09" compares "202104" with "202009". An
                ' empty start month gives "", which never exceeds the end month, so the order
                ' check passes.
                strKDate = Replace(strKDate, "/", "")
                strEDate = Replace(strEDate, "/", "")
                If strKDate > strEDate Then
                    strSpCode = "7"
                    strErrMsg = "適用開始年月と適用終了年月の前後関係に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
            End If
        End If


        '委託割合
        If Not String.IsNullOrEmpty(dicSpContent(8)) Then
            If Not String.Equals(dicSpContent(8), g_strInit) Then
                ' Unless it equals g_strInit, a ratio must be numeric, single-byte, greater than
                ' zero, and have exactly two digits after the point. "5.00" passes, while "0.00",
                ' "5", "5.0" and "12.345" fail. LeaveCell's padding normally turns "5" into "5.00"
                ' before this runs.
                If Not (IsNumeric(dicSpContent(8)) AndAlso Len(dicSpContent(8)) = System.Text.Encoding.Default.GetByteCount(dicSpContent(8))) OrElse Val(dicSpContent(8)) <= 0 Then
                    strSpCode = "8"
                    strErrMsg = "委託割合に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
                'ピリオド
                If InStr(dicSpContent(8), ".") = 0 Then
                    strSpCode = "8"
                    strErrMsg = "委託割合に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                    '小数2位である
                Else
                    If Len(dicSpContent(8)) - InStr(dicSpContent(8), ".") <> 2 Then
                        strSpCode = "8"
                        strErrMsg = "委託割合に誤りがあります。もう一度入力してください。"
                        NEAG62_InputSpCheck_Proc = False
                        Exit Function
                    End If
                End If
            End If
        End If

        ''委託金額
        If Not String.IsNullOrEmpty(dicSpContent(9)) Then
            If Not String.Equals(dicSpContent(9), g_strInit) Then
                '半角数字チェック
                If Regex.Match(dicSpContent(9), "^[0-9]+$").Success = False Then
                    strSpCode = "9"
                    strErrMsg = "委託金額は数字以外の値が入力されています。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
                '桁数チェック
                If Len(dicSpContent(9)) > 6 Then
                    strSpCode = "9"
                    strErrMsg = "委託金額に誤りがあります。もう一度入力してください。"
                    NEAG62_InputSpCheck_Proc = False
                    Exit Function
                End If
            End If
        End If

        ' A new-kind row needs at least one of ratio or amount. Both columns are reported together
        ' as "8,9" so both get highlighted.
        If String.Equals(dicSpContent(2), "1:新規") Then
            If String.IsNullOrEmpty(dicSpContent(8)) AndAlso String.IsNullOrEmpty(dicSpContent(9)) Then
                strSpCode = String.Format("{0},{1}", 8, 9)
                strErrMsg = "委託割合または委託金額のどちらかを設定してください。"
                NEAG62_InputSpCheck_Proc = False
                Exit Function
            End If
        End If
        '正常終了
        strSpCode = "0"
        strErrMsg = vbNullString
        NEAG62_InputSpCheck_Proc = True
        Exit Function

NEAG62_InputSpCheck_Proc_Error:
        strErrMsg = Err.Number & Err.Description
        NEAG62_InputSpCheck_Proc = False
        Exit Function

    End Function
    
    ''' <summary>
    ''' Keeps the status bar current. The date is rewritten only when the day has changed, and the
    ''' time is rewritten on every tick.
    ''' </summary>
    Private Sub Timer62_Tick(sender As Object, e As EventArgs) Handles Timer62.Tick
        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If

        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

    End Sub

    ''' <summary>
    ''' Makes Enter move to the next column and Shift+Enter to the previous one, wrapping to the
    ''' next or previous row at the row's ends. Both input-map modes are set so the keys work while
    ''' a cell editor has focus and while the grid itself has focus.
    ''' </summary>
    Private Sub NEAG62_EditEnter()
        Dim nInputMap1 As FarPoint.Win.Spread.InputMap

        nInputMap1 = New FarPoint.Win.Spread.InputMap
        ' The map returned by GetInputMap replaces the newly created one, so the Put calls change
        ' the grid's own key bindings.
        nInputMap1 = NEAG62_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        nInputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        nInputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

        nInputMap1 = NEAG62_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        nInputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        nInputMap1.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

        ' Gives the grid focus during Load so typing can begin in the first cell.
        NEAG62_vaSp.Focus()
    End Sub

    Private Sub NEAG62_vaSp_KeyDown(sender As Object, e As KeyEventArgs) Handles NEAG62_vaSp.KeyDown
        ' With AutoClipboard off, only this explicit copy runs, placing the selection on the
        ' clipboard as text. Ctrl+V and EnterCell switch it back on so pasting uses the grid's own
        ' handling.
        If e.KeyCode = Keys.C AndAlso e.Control Then
            '　Spreadのコピーを使用する
            NEAG62_vaSp.AutoClipboard = False
            NEAG62_vaSp_Sheet1.ClipboardCopy(FarPoint.Win.Spread.ClipboardCopyOptions.AsString)
        ElseIf e.KeyCode = Keys.V AndAlso e.Control Then
            '　Spreadのペーストを使用する
            NEAG62_vaSp.AutoClipboard = True
        End If
    End Sub
    Private Sub NEAG62_vaSp_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles NEAG62_vaSp.EnterCell
        '　Spreadのペーストを使用する
        NEAG62_vaSp.AutoClipboard = True
    End Sub
End Class
