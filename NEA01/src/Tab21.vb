' Event handlers for one tab page's combo boxes and text boxes. The KeyUp handlers select all of a
' combo's text once it reaches one or two characters, so the next keystroke overwrites it. The
' KeyPress handler turns Enter into moving focus, and one combo sends focus on to the parent
' form's second tab. TextChanged passes each combo change to Proc_Change, but two combos are held
' back until they hold two characters. Leave on two text boxes drops any selection and parks the
' caret at the end.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class Tab21
	
	'************************************************************************************************
	'　機能：キーアップイベント(ｺﾝﾎﾞ:１つしか選択不可)
	'  戻り値：なし
	'  備  考：
	'************************************************************************************************
	Private Sub Combox1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG56_cboMYoKaiGKBN.KeyUp, NEAG56_cboNyuKoStrYMDGG.KeyUp, NEAG56_cboKTKPLNStrYMDGG.KeyUp, NEAG56_cboSaKuSeiKBN.KeyUp, NEAG56_cboKTKPLNEndYMDGG.KeyUp, NEAG56_cboNyuKoEndYMDGG.KeyUp, NEAG56_cboSNSeiYMDGG.KeyUp, NEAG56_cboHNSNSeiKBN.KeyUp, NEAG56_cboSKAKGetYMDGG.KeyUp, NEAG56_cboSKAKLosYMDGG.KeyUp, NEAG56_cboSex.KeyUp, NEAG56_cboBirthdayGG.KeyUp, NEAG56_cboKoHiFTJGNum.KeyUp, NEAG56_cboSNSeiSBT.KeyUp, NEAG56_cboIdouKBN.KeyUp
		' With Option Strict Off, the Object sender is cast to ComboBox implicitly, and a sender
		' of any other type would raise InvalidCastException.
		Dim cbo As System.Windows.Forms.ComboBox = eventSender
		' For one-character fields, any non-empty text is selected after each key release, so
		' typing "1" and then "2" ends with "2" rather than "12".
		If Len(cbo.Text) > 0 Then
			cbo.SelectionStart = 0
			cbo.SelectionLength = cbo.Text.Length
		End If
	End Sub
	
	
	'************************************************************************************************
	'　機能：キーアップイベント(ｺﾝﾎﾞ:２つしか選択不可)
	'  戻り値：なし
	'  備  考：
	'************************************************************************************************
	Private Sub Combox2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG56_cboKTKPLNEndYMDYY.KeyUp, NEAG56_cboKTKPLNEndYMDMM.KeyUp, NEAG56_cboNyuKoEndYMDYY.KeyUp, NEAG56_cboNyuKoEndYMDMM.KeyUp, NEAG56_cboKTKPLNEndYMDDD.KeyUp, NEAG56_cboNyuKoEndYMDDD.KeyUp, NEAG56_cboKTKPLNStrYMDYY.KeyUp, NEAG56_cboKTKPLNStrYMDMM.KeyUp, NEAG56_cboNyuKoStrYMDYY.KeyUp, NEAG56_cboNyuKoStrYMDMM.KeyUp, NEAG56_cboKTKPLNStrYMDDD.KeyUp, NEAG56_cboNyuKoStrYMDDD.KeyUp, NEAG56_cboSNSeiYMDYY.KeyUp, NEAG56_cboSNSeiYMDMM.KeyUp, NEAG56_cboSNSeiYMDDD.KeyUp, NEAG56_cboSKAKLosYMDYY.KeyUp, NEAG56_cboSKAKLosYMDMM.KeyUp, NEAG56_cboSKAKLosYMDDD.KeyUp, NEAG56_cboSKAKGetYMDDD.KeyUp, NEAG56_cboBirthdayYY.KeyUp, NEAG56_cboBirthdayMM.KeyUp, NEAG56_cboBirthdayDD.KeyUp, NEAG56_cboSKAKGetYMDMM.KeyUp, NEAG56_cboSKAKGetYMDYY.KeyUp, NEAG56_cboYoKaiGKBN.KeyUp, NEAG56_cboIDoJiYu.KeyUp
		Dim cbo As System.Windows.Forms.ComboBox = eventSender
		' For two-character fields, typing "1" selects nothing, so "2" appends to give "12". "12"
		' is then selected, so a third key starts the value over.
		If Len(cbo.Text) > 1 Then
			cbo.SelectionStart = 0
			cbo.SelectionLength = cbo.Text.Length
		End If
	End Sub
	
	
	'************************************************************************************************
	'　機能：キープレスイベント
	'  戻り値：なし
	'  備  考：[Enter]をフォーカス移動に置き換えています。
	'************************************************************************************************
	Private Sub Tab21_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG56_cboKTKPLNEndYMDGG.KeyPress, NEAG56_cboKTKPLNEndYMDYY.KeyPress, NEAG56_cboKTKPLNEndYMDMM.KeyPress, NEAG56_cboKTKPLNEndYMDDD.KeyPress, NEAG56_cboNyuKoEndYMDGG.KeyPress, NEAG56_cboNyuKoEndYMDYY.KeyPress, NEAG56_cboNyuKoEndYMDMM.KeyPress, NEAG56_cboNyuKoEndYMDDD.KeyPress, NEAG56_cboKTKPLNStrYMDGG.KeyPress, NEAG56_cboKTKPLNStrYMDYY.KeyPress, NEAG56_cboKTKPLNStrYMDMM.KeyPress, NEAG56_cboKTKPLNStrYMDDD.KeyPress, NEAG56_cboNyuKoStrYMDGG.KeyPress, NEAG56_cboNyuKoStrYMDYY.KeyPress, NEAG56_cboNyuKoStrYMDMM.KeyPress, NEAG56_cboNyuKoStrYMDDD.KeyPress, NEAG56_cboSaKuSeiKBN.KeyPress, NEAG56_cboMYoKaiGKBN.KeyPress, NEAG56_cboYoKaiGKBN.KeyPress, NEAG56_cboIDoJiYu.KeyPress, NEAG56_cboSNSeiYMDGG.KeyPress, NEAG56_cboSNSeiYMDYY.KeyPress, NEAG56_cboSNSeiYMDMM.KeyPress, NEAG56_cboSNSeiYMDDD.KeyPress, NEAG56_cboHNSNSeiKBN.KeyPress, NEAG56_cboSex.KeyPress, NEAG56_cboSKAKLosYMDGG.KeyPress, NEAG56_cboSKAKLosYMDYY.KeyPress, NEAG56_cboSKAKLosYMDMM.KeyPress, NEAG56_cboSKAKLosYMDDD.KeyPress, NEAG56_cboSKAKGetYMDGG.KeyPress, NEAG56_cboSKAKGetYMDYY.KeyPress, NEAG56_cboSKAKGetYMDMM.KeyPress, NEAG56_cboBirthdayGG.KeyPress, NEAG56_cboBirthdayYY.KeyPress, NEAG56_cboBirthdayMM.KeyPress, NEAG56_cboBirthdayDD.KeyPress, NEAG56_cboSKAKGetYMDDD.KeyPress, NEAG56_txtHiHKNKaNa.KeyPress, NEAG56_txtSienJGYSyoNo.KeyPress, NEAG56_cboKoHiFTJGNum.KeyPress, NEAG56_cboSNSeiSBT.KeyPress, NEAG56_cboIdouKBN.KeyPress
		' Enter arrives as character code 13, which equals the numeric value of Keys.Enter, so the
		' comparison below matches it.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' Other keys are not acted on here and go on to the control as typed.
		If KeyAscii = System.Windows.Forms.Keys.Enter Then
			'Enter->Tabｷｰと同様の動作
			If Me.ActiveControl.Name = "NEAG56_cboSNSeiSBT" Then
				' NEAG56_cboSNSeiSBT acts as the last stop on this page. The tab is switched
				' before Focus is called because Focus does not take effect on a control that is
				' not visible. The cast throws if the parent form is not an NEAG56.
				CType(Me.ParentForm, NEA01.NEAG56).TabStrip1.SelectedIndex = 1
				CType(Me.ParentForm, NEA01.NEAG56).Tab22.NEAG56_txtHMNGNDGK.Focus()
			Else
				' The arguments mean forward, tab stops only, include nested controls, and wrap,
				' so focus moves to the next tab-stop control in this container and wraps to the
				' first one after the last.
				Call SelectNextControl(Me.ActiveControl, True, True, True, True)
			End If
			
		End If
	End Sub
	
	'************************************************************************************************
	'  機能：テクストチェンジイベント(コンボボックス)
	'  戻り値：なし
	'  備  考：
	'************************************************************************************************
	Private Sub Tab21_TextChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG56_cboNyuKoEndYMDGG.TextChanged, NEAG56_cboKTKPLNStrYMDGG.TextChanged, NEAG56_cboHNSNSeiKBN.TextChanged, NEAG56_cboSNSeiYMDGG.TextChanged, NEAG56_cboYoKaiGKBN.TextChanged, NEAG56_cboSaKuSeiKBN.TextChanged, NEAG56_cboSex.TextChanged, NEAG56_cboBirthdayGG.TextChanged, NEAG56_cboSKAKLosYMDGG.TextChanged, NEAG56_cboSKAKGetYMDGG.TextChanged, NEAG56_cboIDoJiYu.TextChanged, NEAG56_cboKoHiFTJGNum.TextChanged, NEAG56_cboSNSeiSBT.TextChanged, NEAG56_cboIdouKBN.TextChanged, NEAG56_cboMYoKaiGKBN.TextChanged, NEAG56_cboNyuKoStrYMDGG.TextChanged, NEAG56_cboKTKPLNEndYMDGG.TextChanged
		Dim cbo As System.Windows.Forms.ComboBox = eventSender
		
		' These two combos reach Proc_Change only at two or more characters, so "1" is skipped and
		' "12" passes; cleared text is skipped for them too.
		If cbo Is NEAG56_cboIDoJiYu OrElse cbo Is NEAG56_cboYoKaiGKBN Then
			'２文字以上なら
			If Len(cbo.Text) > 1 Then
				Proc_Change(cbo)
			End If
		Else
			' Every other combo forwards each change, including a change to empty text.
			Proc_Change(cbo)
		End If
		
	End Sub
	
	
	'************************************************************************************************
	'  機能：テクストボックスリーブイベント
	'  戻り値：なし
	'  備  考：
	'************************************************************************************************
	Private Sub Tab21_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NEAG56_txtHiHKNKaNa.Leave, NEAG56_txtSienJGYSyoNo.Leave
		Dim txt As System.Windows.Forms.TextBox
		
		txt = sender
		
		' Clearing the length before moving the start leaves no highlighted text, with the caret
		' placed after the last character.
		txt.SelectionLength = 0
		txt.SelectionStart = txt.Text.Length
	End Sub
End Class
