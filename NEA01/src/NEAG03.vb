' Drives an entry form for a set of re-examination request rows kept in the N9002_SAISINTBL table:
' a header filing date split over era, year, month and day combos, a three-way filer option, and
' an eleven-column FarPoint Spread sheet of detail rows. The creation date and send flag stored by
' NEAG03_SetCreateDate before loading decide whether Load reads an existing set into g_N9002Tbl
' and the sheet, or starts a blank entry dated today. While the user edits, the LeaveCell and
' KeyPress handlers fill names from the HCAD and HCAJ lookups, convert the service month between a
' five-character code and era display text, and complete combo cells from two-character codes. The
' execute button checks the header and every row, then deletes and reinserts the set in one
' transaction whose path depends on the creation date and send flag. Closing the form makes NEAG00
' visible again.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Friend Class NEAG03
#Region "内部変数"
	'テーブル作成日時
	Private m_strTblCreateDate As String
	'保険者番号
	Private m_strHonkenId As String
	''' <summary>
	''' Send flag of the selected set, stored by NEAG03_SetCreateDate; on save "1" replaces the
	''' insurer's unsent rows and "0" rewrites the loaded set, while any other value writes nothing
	''' unless the creation date is empty.
	''' </summary>
	Private m_strTranskbn As String
	'申立対象項目、申立理由、サービス種類の選択肢
	Private arrSvcekocd() As String
	''' <summary>
	''' The first two characters of each choice act as its code: Load and KeyPress compare stored or
	''' typed codes against exactly that prefix.
	''' </summary>
	Private arrSaisin() As String
	Private arrSvcesr() As String
	'入力中のコード
	Dim strCode As String
	''' <summary>
	''' strCode above is a buffer of up to three typed characters, built by KeyPress and cleared by
	''' LeaveCell when a combo column is left; iCount counts KeyPress events so that handler can
	''' skip alternate presses when the cell already has text.
	''' </summary>
	Dim iCount As Integer
	''' <summary>
	''' These three cell types are replaced by new instances in Load, which also gives them their
	''' item lists; rows added later by the Add Line button reuse the same instances for columns 6,
	''' 8 and 9.
	''' </summary>
	Private cmbSvcesrType As New ComboBoxCellType
	Private cmbSvcekocdType As New ComboBoxCellType
	Private cmbSaisinType As New ComboBoxCellType
	''' <summary>
	''' Holds the value GetActiveWindow returned when the form loaded.
	''' </summary>
	Private lActiveNum As Long
#End Region
	Private Sub NEAG03_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo ErrorHandler

        ' Runs for every close, including those requested by the end and execute buttons, so
        ' NEAG00 is shown again whichever way this form goes away.
        NEAG00.Visible = True

        Exit Sub
ErrorHandler: 
        Dim strErrMessage As String

        strErrMessage = "NEA03(Form_Unload関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDGG.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Key code 13 is Enter: each header control's KeyDown hands focus to the next in the chain
		' era, year, month, day, first filer option, sheet.
		If KeyCode = 13 Then
			NEAG03_cboSaRuYMDYY.Focus()
		Else
			' Only the era combo stores non-Enter key codes, in g_intKeyCd.
			g_intKeyCd = KeyCode
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cboSaRuYMDGG.TextChanged
		' Every text change is passed to NEA_Comn.Proc_Change together with the combo itself.
		NEA_Comn.Proc_Change(NEAG03_cboSaRuYMDGG)
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDGG.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Selecting the whole text after each key release makes the next keystroke replace it; the
		' era combo does this from one character, while the year, month and day combos wait for
		' two.
		If Len(NEAG03_cboSaRuYMDGG.Text) > 0 Then
			NEAG03_cboSaRuYMDGG.SelectionStart = 0
			NEAG03_cboSaRuYMDGG.SelectionLength = Len(NEAG03_cboSaRuYMDGG.Text)
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDYY.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Then
			NEAG03_cboSaRuYMDMM.Focus()
		Else
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDMM.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Then
			NEAG03_cboSaRuYMDDD.Focus()
		Else
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDDD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDDD.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Then
			NEAG03_optJigyosyo.Focus()
		Else
		End If
	End Sub
	
	Private Sub NEAG03_optJigyosyo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_optJigyosyo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If KeyCode = 13 Then
			' Enter on the first option moves into the sheet, where the key map set by
			' NEAG03_EditEnter governs Enter.
			NEAG03_vaSp.Focus()
		Else
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' From the second character on the entry is selected, so a two-digit value can be typed
		' and a third keystroke starts a new value instead of extending it.
		If Len(NEAG03_cboSaRuYMDYY.Text) > 1 Then
			NEAG03_cboSaRuYMDYY.SelectionStart = 0
			NEAG03_cboSaRuYMDYY.SelectionLength = Len(NEAG03_cboSaRuYMDYY.Text)
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG03_cboSaRuYMDMM.Text) > 1 Then
			NEAG03_cboSaRuYMDMM.SelectionStart = 0
			NEAG03_cboSaRuYMDMM.SelectionLength = Len(NEAG03_cboSaRuYMDMM.Text)
		End If
	End Sub
	
	Private Sub NEAG03_cboSaRuYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG03_cboSaRuYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG03_cboSaRuYMDDD.Text) > 1 Then
			NEAG03_cboSaRuYMDDD.SelectionStart = 0
			NEAG03_cboSaRuYMDDD.SelectionLength = Len(NEAG03_cboSaRuYMDDD.Text)
		End If
	End Sub
	
	'**************************************************************************************************
	'       機能                  : Spreadに空行を１行追加する
	'       引数          A       :
	'       返り値                :
	'       機能説明              : Add Lineボタンをクリックする場合処理を行う
	'**************************************************************************************************
	Private Sub NEAG03_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cmdAddLine.Click
		On Error GoTo ErrorHandler
        ' Rows are only appended at the end, never inserted at the active row, and each new row
        ' gets the shared combo cell types on the service type, target item and reason columns so
        ' it behaves like the rows set up in Load.
        With NEAG03_vaSp.Sheets(0)
            ' The sheet is capped at 9999 rows; at the cap the button only shows a message.
            If .RowCount < 9999 Then
                .RowCount = .RowCount + 1
                .Cells(.RowCount - 1, 6).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 8).CellType = cmbSvcekocdType
                .Cells(.RowCount - 1, 9).CellType = cmbSaisinType
            Else
                MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
            End If
        End With
		
		Exit Sub
ErrorHandler: 
		Dim strErrMessage As String
		strErrMessage = "NEA03(NEAG03_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

		MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
	End Sub
	
	'**************************************************************************************************
	'       機能                  : Spreadの現在選択した行を削除する
	'       引数          A       :
	'       返り値                :
	'       機能説明              : DelLineボタンをクリックする場合処理を行う
	'**************************************************************************************************
	Private Sub NEAG03_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cmdDelLine.Click
		On Error GoTo ErrorHandler
		Dim strErrMessage As String
		
		With NEAG03_vaSp.Sheets(0)
			' With one row nothing happens and no question is asked, so the sheet always keeps at
			' least one row; otherwise the row of the active cell is removed after a Yes.
			If .RowCount > 1 Then
				If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
					.Rows(.ActiveRowIndex).Remove()
				End If
			End If
		End With
		
		Exit Sub
ErrorHandler: 
		strErrMessage = "NEA03(NEAG03_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		
		MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
	End Sub
	
	'**************************************************************************************************
	'       機能                  : テーブル作成日時を設定する
	'       引数          A       :
	'       返り値                :
	'       機能説明              : 一覧から選択されたデータのテーブル作成日時と送信区分を保持する
	'**************************************************************************************************
	Public Sub NEAG03_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
		On Error GoTo ErrorHandler
		Dim strErrMessage As String
		
		' Only stores the two values. Load reads the creation date, so it has to be set before
		' loading for an existing set to be shown, and the execute button reads both again when
		' choosing how to save.
		m_strTblCreateDate = strCreateDate
		m_strTranskbn = strTranskbn
		Exit Sub
ErrorHandler: 
		strErrMessage = "NEA03(NEAG03_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		
		MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
	End Sub
	
	'**************************************************************************************************
	'       機能                  : 各コントロールを初期化する
	'       引数          A       :
	'       返り値                :
	'       機能説明              :
	'**************************************************************************************************
	Private Sub NEAG03_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim iRet As Integer
		Dim i As Integer
		Dim strErrMessage As String
		Dim KtaiArray() As Object
		Dim SvcekocdTxt As String = ""
		Dim SaisinTxt As String = ""
		Dim SvcesrTxt As String = ""
		Dim SaRuDate() As String
		Dim strToday As String
		Dim SaRuDate2() As String
		Dim int1 As Integer
		On Error GoTo ErrorHandler
		
		' Characters 2 to 11 of g_strHihknNo form the insurer number used as the key when this
		' form reads, deletes and inserts rows.
		m_strHonkenId = Mid(g_strHihknNo, 2, 10)
		strErrMessage = ""
		strCode = ""
		lActiveNum = GetActiveWindow
		
		'位置の設定
		Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
		Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
		
		'システム時間の表示
		_StatusBar1_Panel2.Text = System.DateTime.Now.ToString("yyyy/MM/dd")
		_StatusBar1_Panel3.Text = System.DateTime.Now.ToString("HH:mm")
		
		'申立て年度の設定
		g_arrNengou = Split(g_strNengou, "/")
		' g_strNengou is a slash-separated list of era entries; its parts become the era combo's
		' items in order, and the same array is matched against whenever dates are converted
		' later.
		For i = 0 To UBound(g_arrNengou)
			NEAG03_cboSaRuYMDGG.Items.Add(g_arrNengou(i))
		Next i
		NEA_DateLoad(NEAG03_cboSaRuYMDYY, NEAG03_cboSaRuYMDMM, NEAG03_cboSaRuYMDDD)
		
		'Spreadの追加の初期化
		With NEAG03_vaSp.Sheets(0)
			'カラム数
			.ColumnCount = 11
			'1
			.Columns(0).Width = 95
			.ColumnHeader.Cells(0, 0).Value = "事業所番号"
			'2
			.Columns(1).Width = 175
			.ColumnHeader.Cells(0, 1).Value = "事業所名"
			'3
			.Columns(2).Width = 138
			.ColumnHeader.Cells(0, 2).Value = "証記載保険者番号"
			'4
			.Columns(3).Width = 113
			.ColumnHeader.Cells(0, 3).Value = "被保険者番号"
			'5
			.Columns(4).Width = 179
			.ColumnHeader.Cells(0, 4).Value = "被保険者氏名"
			'6
			.Columns(5).Width = 145
			.ColumnHeader.Cells(0, 5).Value = "サービス提供年月"
			'7
			.Columns(6).Width = 153
			.ColumnHeader.Cells(0, 6).Value = "サービス種類"
			'8
			.Columns(7).Width = 120
			.ColumnHeader.Cells(0, 7).Value = "サービス項目"
			'9
			.Columns(8).Width = 180
			.ColumnHeader.Cells(0, 8).Value = "申立対象項目"
			'10
			.Columns(9).Width = 445
			.ColumnHeader.Cells(0, 9).Value = "申立理由"
			'11
			.Columns(10).Width = 98
			.ColumnHeader.Cells(0, 10).Value = "申立単位数"
		End With

		'リストテーブルから選択の参照値を取得する
		Call NEAG03_EditEnter()
		' NEA_GetEntryDBInfo is called with 4, 500 and 501 for the service type, target item and
		' reason choices; each list is also joined into one tab-separated string, so items A and B
		' give A, a tab, then B.
		arrSvcesr = NEA_GetEntryDBInfo(4)
		For i = 0 To UBound(arrSvcesr)
			If Len(SvcesrTxt) <> 0 Then
				SvcesrTxt = SvcesrTxt & vbTab & arrSvcesr(i)
			Else
				SvcesrTxt = arrSvcesr(i)
			End If
		Next 
		arrSvcekocd = NEA_GetEntryDBInfo(500)
		For i = 0 To UBound(arrSvcekocd)
			If Len(SvcekocdTxt) <> 0 Then
				SvcekocdTxt = SvcekocdTxt & vbTab & arrSvcekocd(i)
			Else
				SvcekocdTxt = arrSvcekocd(i)
			End If
		Next 
		arrSaisin = NEA_GetEntryDBInfo(501)
		For i = 0 To UBound(arrSaisin)
			If Len(SaisinTxt) <> 0 Then
				SaisinTxt = SaisinTxt & vbTab & arrSaisin(i)
			Else
				SaisinTxt = arrSaisin(i)
			End If
		Next 
		'Comboboxタイプ１
		cmbSvcesrType = New ComboBoxCellType()
		'Comboboxタイプ2
		cmbSvcekocdType = New ComboBoxCellType()
		'Comboboxタイプ3
		cmbSaisinType = New ComboBoxCellType()
		cmbSvcesrType.AutoSearch = FarPoint.Win.AutoSearch.None
		cmbSvcekocdType.AutoSearch = FarPoint.Win.AutoSearch.None
		cmbSaisinType.AutoSearch = FarPoint.Win.AutoSearch.None
		cmbSvcesrType.Items = arrSvcesr
		cmbSvcekocdType.Items = arrSvcekocd
		cmbSaisinType.Items = arrSaisin
		' Row 0 gets the combo types here; the existing-data path below sets them again on each
		' row it fills.
		NEAG03_vaSp.Sheets(0).Cells(0, 6).CellType = cmbSvcesrType
		NEAG03_vaSp.Sheets(0).Cells(0, 8).CellType = cmbSvcekocdType
		NEAG03_vaSp.Sheets(0).Cells(0, 9).CellType = cmbSaisinType
		
		'テーブル作成日時がある場合、既存データを表示する
		If m_strTblCreateDate <> "" Then
			'データベース「N9002_SAISINTBL」からレコードを取得する
			If Not (NEAP01_GetN9002Info_proc(m_strHonkenId, NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss"), iRet, strErrMessage)) Then
				MsgBox("介護給付費再審査申立書情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & iRet & vbCrLf & " Reason=" & strErrMessage, MsgBoxStyle.Critical, Me.Text)
				End
			End If
			'申立年月日
			NEAG03_cboSaRuYMDGG.Text = NEAG03_GetGMousi("1")
			NEAG03_cboSaRuYMDYY.Text = NEAG03_GetGMousi("2")
			NEAG03_cboSaRuYMDMM.Text = NEAG03_GetGMousi("3")
			NEAG03_cboSaRuYMDDD.Text = NEAG03_GetGMousi("4")
			'主体選択区分
			Call NEAG03_GetSOptValue()
			' 申立てデータの設定
			NEAG03_vaSp.Sheets(0).RowCount = UBound(g_N9002Tbl) + 1
			For i = 0 To UBound(g_N9002Tbl)
				'事業所番号
				NEAG03_vaSp.Sheets(0).Cells(i, 0).Text = g_N9002Tbl(i).strTblJNo
				'事業所名
				NEAG03_vaSp.Sheets(0).Cells(i, 1).Text = Trim(g_N9002Tbl(i).strTblJName)
				'証記載保険者番号 
				NEAG03_vaSp.Sheets(0).Cells(i, 2).Text = g_N9002Tbl(i).strTblKSHNo
				'被保険者番号 
				NEAG03_vaSp.Sheets(0).Cells(i, 3).Text = g_N9002Tbl(i).strTblHHNo
				'被保険者氏名 
				NEAG03_vaSp.Sheets(0).Cells(i, 4).Text = Trim(g_N9002Tbl(i).strTblHHName)
				'サービス提供年月
				NEAG03_vaSp.Sheets(0).Cells(i, 5).Text = NEAG3_FormatGYMD(g_N9002Tbl(i).strTblSTKYM)
				'サービス種類
				NEAG03_vaSp.Sheets(0).Cells(i, 6).CellType = cmbSvcesrType
				' The cell is cleared first so a stored code with no matching choice leaves it
				' blank; a code matches when it equals a choice's first two characters, and the
				' first match wins.
				NEAG03_vaSp.Sheets(0).Cells(i, 6).Text = ""
				For int1 = 0 To UBound(arrSvcesr)
					If g_N9002Tbl(i).strTblSSRCD = arrSvcesr(int1).Substring(0, 2) Then
						NEAG03_vaSp.Sheets(0).Cells(i, 6).Text = arrSvcesr(int1)
						Exit For
					End If
				Next
				'サービス項目
				NEAG03_vaSp.Sheets(0).Cells(i, 7).Text = g_N9002Tbl(i).strTblSKOCD
				'申立対象項目
				NEAG03_vaSp.Sheets(0).Cells(i, 8).CellType = cmbSvcekocdType
				NEAG03_vaSp.Sheets(0).Cells(i, 8).Text = ""
				For int1 = 0 To UBound(arrSvcekocd)
					If g_N9002Tbl(i).strTblSSTSYOU = arrSvcekocd(int1).Substring(0, 2) Then
						NEAG03_vaSp.Sheets(0).Cells(i, 8).Text = arrSvcekocd(int1)
						Exit For
					End If
				Next
				'申立理由
				NEAG03_vaSp.Sheets(0).Cells(i, 9).CellType = cmbSaisinType
				' The reason is shown as code, a colon, then name, trimmed; it is not looked up in
				' arrSaisin, so the text appears even when no choice carries it.
				NEAG03_vaSp.Sheets(0).Cells(i, 9).Text = Trim(g_N9002Tbl(i).strTblSSRYUCD & ":" & g_N9002Tbl(i).strTblSSRYUCDNM)
				'申立単位数
				NEAG03_vaSp.Sheets(0).Cells(i, 10).Text = g_N9002Tbl(i).logTblTANNISU
			Next 
		Else
			' 新規入力
			KtaiArray = New Object(0) {}
			' CStr(Now) split on slashes supplies the month as element 1 and the day as the first
			' two characters of element 2, which relies on the system date text putting month and
			' day second and third between slashes.
			SaRuDate = Split(CStr(Now), "/")
			strToday = NEAG00.FormatDate((Now).ToString("yyyy/MM/dd"), "ggge年m月d日")
			SaRuDate2 = Split(strToday, "年")
			'申立て日付の年月日
			For i = 0 To UBound(g_arrNengou)
				' The era combo takes the first entry ending with the first two characters of
				' today's era text; the year is what follows those two characters up to 年, taken
				' by Mid from position 3.
				If g_arrNengou(i).EndsWith(Mid(strToday, 1, 2)) Then
					NEAG03_cboSaRuYMDGG.Text = g_arrNengou(i)
					Exit For
				End If
			Next 
			NEAG03_cboSaRuYMDYY.Text = Mid(SaRuDate2(0), 3)
			NEAG03_cboSaRuYMDMM.Text = SaRuDate(1)
			NEAG03_cboSaRuYMDDD.Text = Strings.Left(SaRuDate(2), 2)
			'主体選択区分の初期化
			NEAG03_optHoken.Checked = True
		End If
		
		Exit Sub
ErrorHandler: 
		' Any other load error also ends the application after its message.
		strErrMessage = "NEAG03(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		
		MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
        End
    End Sub
	
	''' <summary>
	''' When navigation passes the sheet's end, the active cell returns to the top-left cell, the
	''' sheet scrolls to show it, and focus moves to the Add Line button.
	''' </summary>
	Private Sub NEAG03_vaSp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG03_vaSp.Advance
		With NEAG03_vaSp.Sheets(0)
			.ActiveRowIndex = 0
			.ActiveColumnIndex = 0
			NEAG03_vaSp.ActiveSheet.SetActiveCell(0, 0)
			NEAG03_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
		End With
		NEAG03_cmdAddLine.Focus()
	End Sub
	
	'**************************************************************************************************
	'       機能                  : 終了処理を行う
	'       引数          A       :
	'       返り値                :
	'       機能説明              : 「終了」ボタンをクリックする場合処理を行う
	'**************************************************************************************************
	Private Sub NEAG03_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cmdEnd.Click
		On Error GoTo ErrorHandler
		
		' Close raises FormClosed, which also shows NEAG00.
		Me.Close()
		NEAG00.Visible = True
		Exit Sub
ErrorHandler: 
		Dim strErrMessage As String
		
		strErrMessage = "NEA03(NEAG03_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		
		MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
	End Sub
	
	'**************************************************************************************************
	'       機能                  : 入力内容をチェックし、データベースを更新する
	'       引数          A       :
	'       返り値                :
	'       機能説明              : 「実行」ボタンをクリックする場合処理を行う
	'**************************************************************************************************
	Private Sub NEAG03_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cmdExec.Click
		Dim i As Short
		Dim strErrMessage As String
		Dim blnCheck As Boolean
		Dim row As Integer
		Dim col As Integer
        Dim rsSaisntblRead As New ADODB.Recordset
        On Error GoTo ErrorHandler
        Dim datSysDate As Date
        Dim SQLWork As String
		Dim strJigyosyoNoChk As String
		Dim strHknNoChk As String
		Dim strHKNameChk As String
		Dim strYMDChk As String
		Dim strSvcesrChk As String
		Dim strSvcekocdChk As String
		Dim strSaisinChk As String
		Dim strTaniChk As String
		Dim strColNum As String
		Dim btn As Short
		Dim blnTrans As Boolean
		
		strErrMessage = ""
		strColNum = ""
		
		' For a set that was already sent, saving deletes every unsent row stored for this
		' insurer, so the user is asked first when such rows exist; No leaves the form open with
		' nothing changed.
		If m_strTranskbn = "1" Then
			Dim strBuffer As String
			
			rsSaisntblRead = CreateObject("ADODB.Recordset")
			
			strBuffer = "SELECT * FROM N9002_SAISINTBL WHERE N9002_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "' AND N9002_TRANSKBN='0'"
			rsSaisntblRead.Open(strBuffer, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If rsSaisntblRead.EOF Then
				rsSaisntblRead.Close()
			Else
				btn = CShort(MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text))
				' The recordset is closed before acting on the answer so neither outcome leaves it
				' open.
				rsSaisntblRead.Close()
				If btn = MsgBoxResult.No Then
					Exit Sub
				End If
			End If
		End If
		
		Dim strTanniSu As String
		'マウスカーソルを砂時計に設定
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		'申立て年月を初期化する
		NEAG03_cboSaRuYMDGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		NEAG03_cboSaRuYMDYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		NEAG03_cboSaRuYMDMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		NEAG03_cboSaRuYMDDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		'Spreadの背景色を初期化する
		For row = 1 To NEAG03_vaSp.Sheets(0).RowCount
			For col = 1 To 11
				With NEAG03_vaSp.Sheets(0)
					If col = 2 Or col = 5 Then
					Else
						.Cells(row - 1, col - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
					End If
				End With
			Next col
		Next row
		' 申立て年月チェック
		blnCheck = NEA_Comn.NEAP01_InputYMDCheck_Proc(NEAG03_cboSaRuYMDGG.Text, NEAG03_cboSaRuYMDYY.Text, NEAG03_cboSaRuYMDMM.Text, NEAG03_cboSaRuYMDDD.Text, strErrMessage)
		If Not blnCheck Then
			MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMessage, MsgBoxStyle.Exclamation, Me.Text)
			NEAG03_cboSaRuYMDGG.Focus()
			' A date failure marks all four date combos with the same highlight value used for
			' failing sheet cells.
			NEAG03_cboSaRuYMDGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
			NEAG03_cboSaRuYMDYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
			NEAG03_cboSaRuYMDMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
			NEAG03_cboSaRuYMDDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		' 主体選択チェック
		strHknNoChk = CStr(NEAG03_optJigyosyo.Checked)
		strJigyosyoNoChk = CStr(NEAG03_optHoken.Checked)
		strHKNameChk = CStr(NEAG03_optKouhi.Checked)
		blnCheck = NEA_Comn.NEAP01_InputOptCheck_Proc(strHknNoChk, strJigyosyoNoChk, strHKNameChk, strErrMessage)
		If Not blnCheck Then
			MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMessage, MsgBoxStyle.Exclamation, Me.Text)
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		' 明細情報チェック
		For row = 0 To NEAG03_vaSp.Sheets(0).RowCount - 1
			With NEAG03_vaSp.Sheets(0)
				strJigyosyoNoChk = .Cells(row, 0).Text ' 事業所番号
				strHknNoChk = .Cells(row, 2).Text ' 証記載保険者番号
				strHKNameChk = .Cells(row, 3).Text ' 被保険者番号
                strYMDChk = .Cells(row, 5).Text ' サービス提供年月
				strSvcesrChk = .Cells(row, 6).Text ' サービス種類
				strSvcekocdChk = .Cells(row, 7).Text ' サービス項目
				strSaisinChk = .Cells(row, 8).Text ' 申立対象項目
				strTaniChk = .Cells(row, 9).Text ' 申立理由
				strTanniSu = .Cells(row, 10).Text ' 申立単位数
			End With
			blnCheck = NEA_Comn.NEAP01_InputSpCheck_Proc(strJigyosyoNoChk, strHknNoChk, strHKNameChk, strYMDChk, strSvcesrChk, strSvcekocdChk, strSaisinChk, strTaniChk, strTanniSu, strColNum, strErrMessage)
			If Not blnCheck Then
				MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMessage, MsgBoxStyle.Exclamation, Me.Text)
				If strColNum <> "0" Then
					With NEAG03_vaSp.Sheets(0)
						.Cells(row, CInt(strColNum) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					End With
				End If
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next row
		' データベース「N9002_SAISINTBL」にレコードを更新する
        datSysDate = CDate(NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss"))
        ' An empty creation date means a new entry and send flag 1 means a sent set is being
        ' entered again; both go down this path and write rows with send flag 0 and a null send
        ' date.
        If m_strTblCreateDate = "" Or m_strTranskbn = "1" Then
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ErrorHandler, which rolls it back and leaves the unsent rows as they were.
            g_objADOCn.BeginTrans()
            blnTrans = True
            '再送信の場合、元々のデータを削除する
            If m_strTranskbn = "1" Then
                'データベース「N9002_SAISINTBL」からレコードを削除する
                SQLWork = "delete from N9002_SAISINTBL where "
                SQLWork = SQLWork & "N9002_HOKENSYANO='" & m_strHonkenId & "'"
                SQLWork = SQLWork & " and N9002_TRANSKBN= '0'"
                g_objADOCn.Execute(SQLWork)
            End If
            ' データベース「N9002_SAISINTBL」にレコードを追加する
            For i = 1 To NEAG03_vaSp.Sheets(0).RowCount
                ' Values follow this column order. Sheet text passes through NEAG03_SqlText so
                ' embedded quotes are doubled; dates sit between # marks; the filing date comes
                ' from NEAG03_GetMousi and the service month from NEAG3_FormatYMD; combo text is
                ' split by NEA_GetValue into part 1 for the code column and part 2 for the name
                ' column; the service item name is always empty; the unit count is unquoted
                ' through CInt, so an empty or non-numeric count raises an error that the handler
                ' turns into a rollback.
                SQLWork = "insert into N9002_SAISINTBL (" & "N9002_HOKENSYANO" & "," & "N9002_CREDATE" & "," & "N9002_RECSEQ" & "," & "N9002_MOUSITATEYMD" & "," & "N9002_MOUSITATEKBN" & "," & "N9002_JIGYOSYONO" & "," & "N9002_JIGYOSYONAME" & "," & "N9002_KISAIHKNNO" & "," & "N9002_HIHKNNO" & "," & "N9002_HIHKNNAME" & "," & "N9002_SVCETEIKYOYM" & "," & "N9002_SVCESRCD" & "," & "N9002_SVCESRNM" & "," & "N9002_SVCEKOCD" & "," & "N9002_SVCEKONM" & "," & "N9002_TANNISU" & "," & "N9002_SAISINTAISYOU" & "," & "N9002_SAISINTAISYOUNM" & "," & "N9002_SAISINRIYUCD" & "," & "N9002_SAISINRIYUCDNM" & "," & "N9002_TRANSKBN" & "," & "N9002_TRANSDATE" & "," & "N9002_SINSAYM" & "," & "N9002_MEDIAKBN" & "," & "N9002_SYSUSERID" & "," & "N9002_SYSREGDATE" & "," & "N9002_SYSUPDDATE" & "," & "N9002_DUMMY" & ") values("

                '保険者番号
                SQLWork = SQLWork & "'" & m_strHonkenId & "',"
                '作成日時 
                SQLWork = SQLWork & "#" & datSysDate & "#,"
                '連番
                SQLWork = SQLWork & "'" & NEAG00.FormatDate(CStr(i), "0000") & "',"
                '申立日付
                SQLWork = SQLWork & "'" & NEAG03_GetMousi(NEA_GetValue(NEAG03_cboSaRuYMDGG.Text, 2), NEAG03_cboSaRuYMDYY.Text, NEAG03_cboSaRuYMDMM.Text, NEAG03_cboSaRuYMDDD.Text) & "',"
                '申立者区分
                SQLWork = SQLWork & "'" & NEAG03_GetOptValue & "',"
                '事業所番号
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 1)) & "',"
                '事業所名
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 2)) & "',"
                '証記載保険者番号
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 3)) & "',"
                '被保険者番号
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 4)) & "',"
                '被保険者氏名
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 5)) & "',"
                'サービス提供年月
                SQLWork = SQLWork & "'" & NEAG3_FormatYMD(NEAG03_GetMatrixValue(i, 6)) & "',"
                'サービス種類
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 7), 1)) & "',"
                'サービス種類名
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 7), 2)) & "',"
                'サービス項目
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 8)) & "',"
                'サービス項目名
                SQLWork = SQLWork & "'" & "" & "',"
                '申立単位数
                SQLWork = SQLWork & "" & CInt(NEAG03_GetMatrixValue(i, 11)) & ","
                '申立対象項目
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 9), 1)) & "',"
                '申立対象項目名
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 9), 2)) & "',"
                '申立理由コード
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 10), 1)) & "',"
                '申立理由名称
                SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 10), 2)) & "',"
                '送信区分
                SQLWork = SQLWork & "'0',"
                '送信日時
                SQLWork = SQLWork & "" & "null" & ","
                '審査年月
                SQLWork = SQLWork & "'" & "" & "',"
                '媒体区分
                SQLWork = SQLWork & "'" & "" & "',"
                'ユーザID
                SQLWork = SQLWork & "'NEA01',"
                '登録日時、更新日時
                SQLWork = SQLWork & "#" & datSysDate & "#,"
                ' Registration and update timestamps both take datSysDate for rows written on this
                ' path.
                SQLWork = SQLWork & "#" & datSysDate & "#,"
                'ダミー項目
                SQLWork = SQLWork & "'')"
                ' Each row is a separate INSERT inside the open transaction; a failure jumps to
                ' ErrorHandler before CommitTrans is reached.
                g_objADOCn.Execute(SQLWork)
            Next 
            g_objADOCn.CommitTrans()
            ' blnTrans is cleared right after the commit so a later error does not try to roll
            ' back with no transaction open.
            blnTrans = False
        Else
            ' The set is reinserted under the new datSysDate, so its creation date changes on
            ' every save. Callers holding the old value will no longer find it. The delete and the
            ' inserts run in one transaction: a failing statement goes to ErrorHandler, which
            ' rolls it back and leaves the stored set as it was.
            If m_strTranskbn = "0" Then
                g_objADOCn.BeginTrans()
                blnTrans = True
                'データベース「N9002_SAISINTBL」からレコードを削除する
                SQLWork = "delete from N9002_SAISINTBL where "
                ' Only the loaded set is removed, matched on insurer number and its creation date
                ' formatted to whole seconds, the same format Load used to read it.
                SQLWork = SQLWork & "N9002_HOKENSYANO='" & m_strHonkenId & "'" & " and N9002_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
                g_objADOCn.Execute(SQLWork)

                ' データベース「N9002_SAISINTBL」にレコードを追加する
                For i = 1 To NEAG03_vaSp.Sheets(0).RowCount
                    ' Same columns and sheet values as the other path; the send flag, send date,
                    ' review month, media type and registration date are instead copied from row 0
                    ' of g_N9002Tbl so the rewritten set keeps them, with an empty stored send
                    ' date written as null.
                    SQLWork = "insert into N9002_SAISINTBL (" & "N9002_HOKENSYANO" & "," & "N9002_CREDATE" & "," & "N9002_RECSEQ" & "," & "N9002_MOUSITATEYMD" & "," & "N9002_MOUSITATEKBN" & "," & "N9002_JIGYOSYONO" & "," & "N9002_JIGYOSYONAME" & "," & "N9002_KISAIHKNNO" & "," & "N9002_HIHKNNO" & "," & "N9002_HIHKNNAME" & "," & "N9002_SVCETEIKYOYM" & "," & "N9002_SVCESRCD" & "," & "N9002_SVCESRNM" & "," & "N9002_SVCEKOCD" & "," & "N9002_SVCEKONM" & "," & "N9002_TANNISU" & "," & "N9002_SAISINTAISYOU" & "," & "N9002_SAISINTAISYOUNM" & "," & "N9002_SAISINRIYUCD" & "," & "N9002_SAISINRIYUCDNM" & "," & "N9002_TRANSKBN" & "," & "N9002_TRANSDATE" & "," & "N9002_SINSAYM" & "," & "N9002_MEDIAKBN" & "," & "N9002_SYSUSERID" & "," & "N9002_SYSREGDATE" & "," & "N9002_SYSUPDDATE" & "," & "N9002_DUMMY" & ") values("

                    '保険者番号
                    SQLWork = SQLWork & "'" & m_strHonkenId & "',"
                    '作成日時 
                    SQLWork = SQLWork & "#" & datSysDate & "#,"
                    '連番
                    SQLWork = SQLWork & "'" & NEAG00.FormatDate(CStr(i), "0000") & "',"
                    '申立日付
                    SQLWork = SQLWork & "'" & NEAG03_GetMousi(NEA_GetValue(NEAG03_cboSaRuYMDGG.Text, 2), NEAG03_cboSaRuYMDYY.Text, NEAG03_cboSaRuYMDMM.Text, NEAG03_cboSaRuYMDDD.Text) & "',"
                    '申立者区分
                    SQLWork = SQLWork & "'" & NEAG03_GetOptValue & "',"
                    '事業所番号
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 1)) & "',"
                    '事業所名
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 2)) & "',"
                    '証記載保険者番号
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 3)) & "',"
                    '被保険者番号
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 4)) & "',"
                    '被保険者氏名
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 5)) & "',"
                    'サービス提供年月
                    SQLWork = SQLWork & "'" & NEAG3_FormatYMD(NEAG03_GetMatrixValue(i, 6)) & "',"
                    'サービス種類
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 7), 1)) & "',"
                    'サービス種類名
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 7), 2)) & "',"
                    'サービス項目
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEAG03_GetMatrixValue(i, 8)) & "',"
                    'サービス項目名
                    SQLWork = SQLWork & "'" & "" & "',"
                    '申立単位数
                    SQLWork = SQLWork & "" & CInt(NEAG03_GetMatrixValue(i, 11)) & ","
                    '申立対象項目
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 9), 1)) & "',"
                    '申立対象項目名
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 9), 2)) & "',"
                    '申立理由コード
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 10), 1)) & "',"
                    '申立理由名称
                    SQLWork = SQLWork & "'" & NEAG03_SqlText(NEA_GetValue(NEAG03_GetMatrixValue(i, 10), 2)) & "',"
                    '送信区分
                    SQLWork = SQLWork & "'" & g_N9002Tbl(0).strTblTransKBN & "',"
                    '送信日時
                    If g_N9002Tbl(0).strTblTransDate = "" Then
                        SQLWork = SQLWork & "null" & ","
                    Else
                        SQLWork = SQLWork & "#" & NEAG00.FormatDate(g_N9002Tbl(0).strTblTransDate, "yyyy/MM/dd HH:mm:ss") & "#" & ","
                    End If
                    '審査年月
                    SQLWork = SQLWork & "'" & g_N9002Tbl(0).strTblSinsaym & "',"
                    '媒体区分
                    SQLWork = SQLWork & "'" & g_N9002Tbl(0).strTblMediaKBN & "',"
                    'ユーザID
                    SQLWork = SQLWork & "'NEA01',"
                    '登録日時、更新日時
                    SQLWork = SQLWork & "#" & NEAG00.FormatDate(CStr(g_N9002Tbl(0).datTblSysRegDate), "yyyy/MM/dd HH:mm:ss") & "#" & ","
                    ' Only the update timestamp takes the new time; registration keeps the value
                    ' stored in row 0.
                    SQLWork = SQLWork & "#" & datSysDate & "#" & ","
                    'ダミー項目
                    SQLWork = SQLWork & "'')"
                    g_objADOCn.Execute(SQLWork)
                Next 
                g_objADOCn.CommitTrans()
                blnTrans = False
            End If
        End If
        ' Reached after either path and also when neither applied; NEAG03 is appended to
        ' g_strChange each time, so two saves append it twice.
        g_strChange = g_strChange & "NEAG03"
        'マウスカーソルを元に戻す
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Close()
        Exit Sub
ErrorHandler: 
        strErrMessage = "NEAG03(NEAG03_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        ' blnTrans is true only between BeginTrans and CommitTrans, so rollback runs only for
        ' errors inside the delete-and-insert block; errors from the resend check or validation
        ' arrive here with nothing to undo, and the form stays open for another try.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '**************************************************************************************************
    '       機能                  : SQL文字列リテラル用に値を変換する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              : 単一引用符を二重にする
    '**************************************************************************************************
    Private Function NEAG03_SqlText(ByVal strValue As String) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal: a'b becomes
        ' a''b.
        NEAG03_SqlText = Replace(strValue, "'", "''")
    End Function

    '**************************************************************************************************
    '       機能                  : Spreadのデータを取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
        ' Row and column are 1-based, so (1, 1) reads sheet cell (0, 0), and the text is trimmed;
        ' on error a message is shown and the function returns Nothing, which concatenates as
        ' empty text.
        On Error GoTo ErrorHandler
        '位置はScreen物理値
        '-------------------
        NEAG03_GetMatrixValue = Trim(NEAG03_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)
        Exit Function
ErrorHandler: 
        Dim strErrMessage As String
        strErrMessage = "NEA03(NEAG03_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 申立者区分を取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetOptValue() As Short
        On Error GoTo ErrorHandler
        ' Returns 1, 2 or 3 for the first, second or third filer option; with none checked it
        ' falls through and returns 0, the default for Short.
        If NEAG03_optJigyosyo.Checked = True Then
            Return 1
        ElseIf NEAG03_optHoken.Checked = True Then
            Return 2
        ElseIf NEAG03_optKouhi.Checked = True Then
            Return 3
        End If

        Exit Function
ErrorHandler:
        Dim strErrMessage As String

        strErrMessage = "NEA03(NEAG03_GetOptValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 主体選択コントロールの初期化
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Sub NEAG03_GetSOptValue()
        On Error GoTo ErrorHandler

        ' Mirrors NEAG03_GetOptValue using the filer category in row 0 of g_N9002Tbl; values other
        ' than 1 to 3 leave the options as they are.
        If g_N9002Tbl(0).strTblMousiKBN = 1 Then
            NEAG03_optJigyosyo.Checked = True
        ElseIf g_N9002Tbl(0).strTblMousiKBN = 2 Then
            NEAG03_optHoken.Checked = True
        ElseIf g_N9002Tbl(0).strTblMousiKBN = 3 Then
            NEAG03_optKouhi.Checked = True
        End If
        Exit Sub
ErrorHandler:
        Dim strErrMessage As String
        strErrMessage = "NEA03(NEAG03_GetSOptValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub
    '**************************************************************************************************
    '       機能                  : 申立て年月のデータを取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetMousi(ByRef strYmdgg As String, ByRef strYMDyy As String, ByRef strYMDmm As String, ByRef strYMDdd As String) As String
        Dim strdate As String
        Dim strMousiDate() As String
        Dim stryear As String
        On Error GoTo ErrorHandler
        ReDim strMousiDate(2)
        ' Joins era, year, month and day with slashes, lets NEAG00.FormatDate render them as
        ' yyyy/MM/dd, then removes the slashes to give a yyyyMMdd string for the filing date
        ' column; on error it returns Nothing after a message.
        strdate = NEAG00.FormatDate(strYmdgg & "/" & strYMDyy & "/" & strYMDmm & "/" & strYMDdd, "yyyy/MM/dd")
        strMousiDate = Split(strdate, "/")
        stryear = strMousiDate(0)
        strdate = stryear & strMousiDate(1) & strMousiDate(2)

        Return strdate
        Exit Function
ErrorHandler:
        Dim strErrMessage As String

        strErrMessage = "NEA03(NEAG03_GetMousi関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 申立て年月のデータを取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetGMousi(ByVal strCode As String) As String
        Dim i As Integer
        Dim stryearw As String
        Dim stryear As String
        Dim strMousiDate() As String
        Dim strGDNdate() As String
        Dim strDateWork As String
        On Error GoTo ErrorHandler
        If (g_N9002Tbl(0).strTblMousiYMD = "") = False Then
            ReDim strGDNdate(2)
            ' The stored filing date is read as yyyyMMdd: characters 1-4, 5-6 and 7-8 become year,
            ' month and day.
            strGDNdate(0) = Strings.Left(g_N9002Tbl(0).strTblMousiYMD, 4)
            strGDNdate(1) = Mid(g_N9002Tbl(0).strTblMousiYMD, 5, 2)
            strGDNdate(2) = Strings.Right(g_N9002Tbl(0).strTblMousiYMD, 2)
            ' The era-format text before 年 starts with the two-character era, followed by the year
            ' within that era.
            strDateWork = NEAG00.FormatDate(strGDNdate(0) & "/" & strGDNdate(1) & "/" & strGDNdate(2), "gggee年mm月dd日")
            strMousiDate = Split(strDateWork, "年")
            stryear = Strings.Left(strMousiDate(0), 2)
            stryearw = Mid(strMousiDate(0), 3)
            ' The two-character era is widened to the full combo entry whose last two characters
            ' match, so the era combo text equals one of its items; the loop keeps going, but once
            ' widened the value has four characters and cannot equal another two-character suffix.
            For i = 0 To UBound(g_arrNengou)
                If stryear = Strings.Right(g_arrNengou(i), 2) Then
                    stryear = Strings.Left(g_arrNengou(i), 2) & stryear
                End If
            Next i
            ' Codes 3 and 4 return month and day straight from the stored string, keeping leading
            ' zeros; any other code returns Nothing.
            If strCode = "1" Then
                NEAG03_GetGMousi = stryear
            ElseIf strCode = "2" Then
                NEAG03_GetGMousi = stryearw
            ElseIf strCode = "3" Then
                NEAG03_GetGMousi = strGDNdate(1)
            ElseIf strCode = "4" Then
                NEAG03_GetGMousi = strGDNdate(2)
            End If
        Else
            NEAG03_GetGMousi = ""
        End If
        Exit Function
ErrorHandler:
        Dim strErrMessage As String

        strErrMessage = "NEA03(NEAG03_GetGMousi関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 事業所名を取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetJname(ByVal strJNo As String) As String
        Dim iRet As Integer
        Dim strErrMessage As String = ""
        NEAG03_GetJname = ""
        On Error GoTo ErrorHandler

        'データベース「HCAD」に接続
        If Not (NEA_MdbConnection_HCAD("HCADaichou", iRet, strErrMessage)) Then
            MsgBox("事業所名情報取得でエラーが発生しました。" & vbCrLf & " Code=" & iRet & vbCrLf & " Reason=" & strErrMessage, MsgBoxStyle.Critical, Me.Text)
            Return ""
        End If

        '事業所名を取得
        If Not (NEAP01_D5211GetValue(strJNo, iRet, strErrMessage)) Then
            MsgBox("事業所名情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & iRet & vbCrLf & " Reason=" & strErrMessage, MsgBoxStyle.Critical, Me.Text)
            g_objADOCn_HCAD.Close()
            Exit Function
        Else
            'データベース「HCAD」へのアクセスをクローズ
            NEAG03_GetJname = Trim(g_D5211Tbl(0))
            g_objADOCn_HCAD.Close()
            g_objADOCn_HCAD = Nothing
        End If

        Exit Function
ErrorHandler:
        strErrMessage = "NEA03(NEAG03_GetJname関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 被保険者氏名を取得する。
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Function NEAG03_GetHname(ByVal strHNo As String) As String
        Dim iRet As Integer
        Dim strErrMessage As String = ""
        NEAG03_GetHname = ""
        On Error GoTo ErrorHandler

        'データベース「HCAJ」に接続
        If Not (NEA_MdbConnection_HCAJ("HCAJukyuusha", iRet, strErrMessage)) Then
            Return ""
        End If

        '被保険者氏名を取得
        If Not (NEAP01_D5311GetValue(strHNo, iRet, strErrMessage)) Then
            MsgBox("被保険者氏名情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & iRet & vbCrLf & " Reason=" & strErrMessage, MsgBoxStyle.Critical, Me.Text)
            g_objADOCn_HCAJ.Close()
            Exit Function
        Else
            'データベース「HCAJ」へのアクセスをクローズ
            NEAG03_GetHname = Trim(g_D5311Tbl(0))
            g_objADOCn_HCAJ.Close()
            g_objADOCn_HCAJ = Nothing
        End If

        Exit Function
ErrorHandler:
        strErrMessage = "NEA03(NEAG03_GetHname関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description

        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Function

    '**************************************************************************************************
    '       機能                  : 各コントロールを初期化する
    '       引数          A       :
    '       返り値                :
    '       機能説明              :
    '**************************************************************************************************
    Private Sub NEAG03_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG03_cmdReset.Click
        On Error GoTo ErrorHandler

        '申立日付の年月日
        NEAG03_cboSaRuYMDGG.Text = ""
        NEAG03_cboSaRuYMDYY.Text = ""
        NEAG03_cboSaRuYMDMM.Text = ""
        NEAG03_cboSaRuYMDDD.Text = ""
        NEAG03_optHoken.Checked = True

        With NEAG03_vaSp.Sheets(0)
            .ColumnCount = 11
            .RowCount = 1
            .Columns(0).Width = 95
            .Cells(0, 0).Text = ""
            .Columns(1).Width = 175
            .Cells(0, 1).Text = ""
            .Columns(2).Width = 138
            .Cells(0, 2).Text = ""
            .Columns(3).Width = 113
            .Cells(0, 3).Text = ""
            .Columns(4).Width = 179
            .Cells(0, 4).Text = ""
            .Columns(5).Width = 135
            .Cells(0, 5).Text = ""
            .Columns(6).Width = 153
            .Cells(0, 6).Text = ""
            .Columns(7).Width = 100
            .Cells(0, 7).Text = ""
            .Columns(8).Width = 180
            .Cells(0, 8).Text = ""
            .Columns(9).Width = 445
            .Cells(0, 9).Text = ""
            .Columns(10).Width = 98
            .Cells(0, 10).Text = ""
        End With
        Exit Sub
ErrorHandler:
        Dim strErrMessage As String
        strErrMessage = "NEA03(NEAG03_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '　　機能　　　　　　：　セルから移動する時、データの変換を行う
    '　　引数　　Ａ　　　：　
    '　　　　　　戻り値　：　
    '　　機能説明　　　　：　
    Private Sub NEAG03_vaSp_LeaveCell(ByVal sender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG03_vaSp.LeaveCell
        On Error GoTo ErrorHandler
        Dim strCd As String
        Dim strErrMessage As String
        Dim strChkDate As String
        Dim sGLDate As String
        Dim i As Integer
        '事業所名のロックを行う
        If eventArgs.NewColumn = 1 Then
            With NEAG03_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 1).Locked = True
            End With
        Else
            With NEAG03_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 1).Locked = False
            End With
        End If
        '被保険者氏名のロックを行う
        If eventArgs.NewColumn = 4 Then
            With NEAG03_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 4).Locked = True
            End With
        Else
            With NEAG03_vaSp.Sheets(0)
                .Cells(eventArgs.NewRow, 4).Locked = False
            End With
        End If

        '事業所名の自動設定
        If eventArgs.Column = 0 Then
            With NEAG03_vaSp.Sheets(0)
                strCd = .Cells(eventArgs.Row, 0).Text
            End With
            With NEAG03_vaSp.Sheets(0)
                .Cells(eventArgs.Row, 1).Text = NEAG03_GetJname(strCd)
            End With
        End If
        '被保険者氏名の自動設定
        If eventArgs.Column = 3 Then
            With NEAG03_vaSp.Sheets(0)
                strCd = .Cells(eventArgs.Row, 3).Text
                .Cells(eventArgs.Row, 4).Text = NEAG03_GetHname(strCd)
            End With
        End If
        'サービス提供年月の５桁入力を和暦表記に変換する
        If eventArgs.Column = 5 Then
            With NEAG03_vaSp.Sheets(0)
                If Len(.Cells(eventArgs.Row, 5).Text) = 5 Then
                    sGLDate = .Cells(eventArgs.Row, 5).Text
                    ' The era array is rebuilt from g_strNengou on each conversion.
                    g_arrNengou = Split(g_strNengou, "/")
                    For i = 0 To UBound(g_arrNengou)
                        If Strings.Left(sGLDate, 1) = Strings.Left(g_arrNengou(i), 1) Then
                            strChkDate = g_arrNengou(i) + Mid(sGLDate, 2, 2) + "年" + Mid(sGLDate, 4, 2) + "月"
                            If IsDate_Check(Strings.Right(strChkDate, Len(strChkDate) - 2)) Then
                                .Cells(eventArgs.Row, 5).Text = strChkDate
                                Exit For
                            End If
                        End If
                    Next i
                End If
            End With
        End If
        ' Entering a filled month cell turns display text back into the five-character form: with
        ' a four-character era entry, E03年05月 has the year at characters 5-6 and the month at 8-9,
        ' so it becomes its first character plus 03 and 05. Text that is not a date, or whose
        ' result is not five characters, is written back unchanged.
        If eventArgs.NewColumn = 5 Then
            With NEAG03_vaSp.Sheets(0)
                If NEAG03_vaSp.Sheets(0).Cells(eventArgs.NewRow, 5).Text = "" Then
                Else
                    'サービス提供年月
                    strChkDate = .Cells(eventArgs.NewRow, 5).Text
                    If IsDate(NEAG00.FormatDate(Mid(.Cells(eventArgs.NewRow, 5).Text, 3, Len(.Cells(eventArgs.NewRow, 5).Text) - 1), "yyyy/MM")) Then
                        sGLDate = Strings.Left(.Cells(eventArgs.NewRow, 5).Text, 1) + _
                                  Mid(.Cells(eventArgs.NewRow, 5).Text, 5, 2) + _
                                  Mid(.Cells(eventArgs.NewRow, 5).Text, 8, 2)
                        If Len(sGLDate) = 5 Then
                            .Cells(eventArgs.NewRow, 5).Text = sGLDate
                        Else
                            .Cells(eventArgs.NewRow, 5).Text = strChkDate
                        End If
                    Else
                        .Cells(eventArgs.NewRow, 5).Text = strChkDate
                    End If
                End If
            End With
        End If

        'サービス種類、申立対象項目、申立理由コードを切り替える
        If eventArgs.Column = 6 Or eventArgs.Column = 8 Or eventArgs.Column = 9 Then
            strCode = ""
        End If

        Exit Sub
ErrorHandler:
        strErrMessage = "NEA03(NEAG03_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub
	
	'**************************************************************************************************
	'       機能                  : SPREADオンキープレス処理を行う
	'       引数          A       :
	'       返り値                :
	'       機能説明              : 選択列にコードを入力する場合、先頭２桁が一致する
	'                               選択肢をセルに設定する
	'**************************************************************************************************
	Private Sub NEAG03_vaSp_KeyPress(ByVal sender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG03_vaSp.KeyPress
        On Error GoTo ErrorHandler

        Dim i As Integer
        Dim bCodeMatching As Boolean
        Dim strErrMessage As String

        bCodeMatching = False
        ' iCount counts every key press on the sheet; when the active cell already has text,
        ' even-numbered presses leave here, so only every other key reaches the matching below.
        iCount = iCount + 1
        If Trim(NEAG03_vaSp.Sheets(0).ActiveCell.Text) <> "" And iCount Mod 2 = 0 Then
            Exit Sub
        End If
        With NEAG03_vaSp.Sheets(0)
            If .ActiveColumnIndex = 6 Then
                ' strCode keeps at most three characters: once longer than two, only its last
                ' character survives before the new one is added. Typing 1, 2, 3, 4 gives 1, 12,
                ' 123, then 34; only the first two are compared, so 12 and 123 match the same
                ' choice and the fourth key starts a new code.
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If
                strCode = strCode & eventArgs.KeyChar
                ' Every choice is checked without stopping, so when several share the prefix the
                ' last one in the list is left in the cell.
                For i = 0 To UBound(arrSvcesr)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSvcesr(i), 2) Then
                        .Cells(.ActiveRowIndex, 6).Text = (arrSvcesr(i))
                        bCodeMatching = True
                    End If
                Next
                ' With no match the cell text is assigned to itself, keeping what was there.
                If bCodeMatching = False Then
                    .Cells(.ActiveRowIndex, 6).Text = .Cells(.ActiveRowIndex, 6).Text
                End If
            End If
        End With
        With NEAG03_vaSp.Sheets(0)
            ' Columns 8 and 9 repeat the same matching against the target item and reason lists
            ' with the shared strCode; only the block for the active column runs.
            If .ActiveColumnIndex = 8 Then
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If
                strCode = strCode & eventArgs.KeyChar
                For i = 0 To UBound(arrSvcekocd)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSvcekocd(i), 2) Then
                        .Cells(.ActiveRowIndex, 8).Text = (arrSvcekocd(i))
                        bCodeMatching = True
                    End If
                Next
                If bCodeMatching = False Then
                    .Cells(.ActiveRowIndex, 8).Text = .Cells(.ActiveRowIndex, 8).Text
                End If
            End If
        End With
        With NEAG03_vaSp.Sheets(0)
            If .ActiveColumnIndex = 9 Then
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If
                strCode = strCode & eventArgs.KeyChar
                For i = 0 To UBound(arrSaisin)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSaisin(i), 2) Then
                        .Cells(.ActiveRowIndex, 9).Text = (arrSaisin(i))
                        bCodeMatching = True
                    End If
                Next
                If bCodeMatching = False Then
                    .Cells(.ActiveRowIndex, 9).Text = .Cells(.ActiveRowIndex, 9).Text
                End If
            End If
        End With
        Exit Sub
ErrorHandler:
        strErrMessage = "NEA03(NEAG03_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)
    End Sub
	
	Private Function NEAG3_FormatYMD(ByRef strDate As String) As String
		Dim strget As String
		' Turns service month display text back into yyyyMM: the first two characters are dropped,
		' FormatDate gives yyyy/MM, and the slash is removed. If FormatDate's result has no slash,
		' InStr returns 0, Strings.Left gets length -1 and an error is raised.
		strget = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM")
		NEAG3_FormatYMD = Strings.Left(strget, InStr(strget, "/") - 1) & Mid(strget, InStr(strget, "/") + 1)
	End Function
	
	Private Function NEAG3_FormatGYMD(ByRef strDate As String) As String
		Dim strJyMD As String
		Dim i As Integer
		NEAG3_FormatGYMD = ""
		' strDate is ByRef, so the caller's stored yyyyMM value comes back as yyyy/MM after this
		' line.
		strDate = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5)
		' The era text's first two characters are matched against the last two of each era entry
		' and replaced by the whole entry; the result is returned only when the part after its
		' first two characters is a date, and no match gives empty text, which leaves the month
		' cell blank.
		strJyMD = NEAG00.FormatDate(strDate, "gggee年mm月")
		For i = 0 To UBound(g_arrNengou)
			If Strings.Left(strJyMD, 2) = Strings.Right(g_arrNengou(i), 2) Then
				strJyMD = g_arrNengou(i) & Mid(strJyMD, 3)
				If IsDate(Strings.Right(strJyMD, Len(strJyMD) - 2)) Then
					NEAG3_FormatGYMD = strJyMD
				End If
			End If
		Next 
	End Function
	'**************************************************************************************************
	'       機能                  : システム時間の表示を更新する
	'       引数          A       :
	'       返り値                :
	'       機能説明              :
	'**************************************************************************************************
	Private Sub Timer03_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer03.Tick
		' The date panel is rewritten only when the day has changed, while the time panel is
		' refreshed on every tick.
		If System.DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
			_StatusBar1_Panel2.Text = System.DateTime.Now.ToString("yyyy/MM/dd")
		End If
		
		_StatusBar1_Panel3.Text = System.DateTime.Now.ToString("HH:mm")
	End Sub
	
	'**************************************************************************************************
	'       機能                  :spread列の編集を行う
	'       引数          A       :
	'       返り値                :
	'       機能説明              :
	'**************************************************************************************************
	Private Sub NEAG03_EditEnter()
		Dim p As FarPoint.Win.Spread.InputMap
		
		p = New FarPoint.Win.Spread.InputMap
		' Enter and Shift+Enter move to the next and previous column with wrapping, both when the
		' sheet has focus and when one of its cell editors does, so Enter behaves the same while a
		' cell is being edited.
		p = NEAG03_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
		p.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		p.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
		p = NEAG03_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
		p.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
		p.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
		' Focus goes to the sheet while Load is still running, before the form is shown.
		NEAG03_vaSp.Focus()
	End Sub
	
	Private Sub NEAG03_vaSp_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles NEAG03_vaSp.ComboCloseUp
	End Sub
End Class
