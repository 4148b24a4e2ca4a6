' Lets the user enter, restore and save a set of request rows in N9007_SGKAGOTBL for one ID taken
' from g_strHihknNo, with a header date in four combo boxes and one spreadsheet row per line.
' NEAG51_SetCreateDate has to be called before the form loads: an empty creation timestamp opens a
' blank sheet, while a set one makes NEAG51_Load read the rows stored under that timestamp and
' keep the recordset open. While the user edits, cell events switch the service year-month between
' a five-character shorthand and its displayed form, look up the insured person's kana name in a
' second database, and pick combo items from typed two-character codes. The execute button
' validates the date and every row. It then deletes the rows being replaced and inserts the sheet
' again under one new timestamp, all in one transaction, before closing and showing NEAG00.
Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' The creation timestamp and transfer flag from NEAG51_SetCreateDate, and the ID and recordset set
''' up in NEAG51_Load, are shared by the button and cell handlers, so those handlers rely on
''' NEAG51_Load having run first.
''' </summary>
Friend Class NEAG51
    Inherits System.Windows.Forms.Form
    '''/*==========================================================================*/
    '''/*機能   :介護予防・日常生活支援総合事業費過誤申立書を入力する。            */
    '''/*                                                                          */
    '''/*                                                                          */
    '''/* return     : なし                                                        */
    '''/* arg        : なし                                                        */
    '''/* 備考       :                                                             */
    '''/*==========================================================================*/
    '*****変数定義*****

	Private m_strTblCreateDate As String    '作成日時
    ''' <summary>
    ''' Characters 2 through 11 of g_strHihknNo, set in NEAG51_Load. Every query, delete and insert
    ''' on N9007_SGKAGOTBL in this form filters on it or writes it as N9007_HOKENSYANO.
    ''' </summary>
    Private m_strHonkenId As String         '本健ID
    ''' <summary>
    ''' Set by NEAG51_SetCreateDate. In NEAG51_cmdExec_Click, "1" takes the path that checks for and
    ''' then deletes rows with N9007_TRANSKBN '0'. "0" with a creation timestamp replaces the rows
    ''' of that timestamp. Any other value with a timestamp writes nothing.
    ''' </summary>
    Private m_strTranskbn As String   ' 　取り込み区分フラグ
    ''' <summary>
    ''' Filled by NEAG51_Load only when a creation timestamp is set. NEAG51_cmdExec_Click reads
    ''' N9007_SYSREGDATE from its first record again when it rewrites those rows, so it has to stay
    ''' open after loading.
    ''' </summary>
    Private m_retNEAG51info As ADODB.Recordset '介護予防・日常生活支援総合事業費過誤申立書レコードセット
    ''' <summary>
    ''' Shared SQL buffer written by NEAG51_Load, NEAG51_cmdExec_Click and NEAG51_GetHname; each
    ''' builds a complete new statement before executing it, so no text carries over between them.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' Keys typed into combo columns 5 and 6. NEAG51_vaSp_KeyPress accumulates them, and
    ''' NEAG51_vaSp_LeaveCell clears them when the user leaves either column.
    ''' </summary>
    Private strCode As String
    ''' <summary>
    ''' Combo items for the sheet: arrNumber feeds column 5 and arrSaisin column 6. The first two
    ''' characters of each item are the code that is compared with stored codes and with typed keys.
    ''' </summary>
    Private arrSaisin() As String
    Private arrNumber() As String
    Private strServerDate As String
    ''' <summary>
    ''' Counts every KeyPress on the sheet for the life of the form; NEAG51_vaSp_KeyPress uses its
    ''' parity to skip alternate presses in a cell that already has text.
    ''' </summary>
    Private iCount As Integer
    ''' <summary>
    ''' One cell-type object each for columns 5 and 6, reused for every row that NEAG51_Load and
    ''' NEAG51_cmdAddLine_Click set up.
    ''' </summary>
    Private cmbNumberType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private cmbSaisinType As New FarPoint.Win.Spread.CellType.ComboBoxCellType

    ''' <summary>
    ''' Order matters here. The sheet is reset and the era list filled before NEAG51_GetGMousi runs,
    ''' because that function maps era text through g_arrNengou. arrNumber and arrSaisin are loaded
    ''' before rows are restored, because the restore loop matches stored codes against them. Any
    ''' run-time error shows a message and ends the application.
    ''' </summary>
    Private Sub NEAG51_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '/*==========================================================================*/
        '/*機能   : 画面の初期表示処理を行う。                                      */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim lngCode As Integer = 0
        Dim strMsg As String = String.Empty
        Dim strDate As String = String.Empty
        Dim arrGyy As String()
        Dim lngRecCnt As Integer

        On Error GoTo ErrorHandler

        'カーソル砂時計---------------------------------------------------------------
        Me.Cursor = Cursors.WaitCursor
        'フォームのレコードセット初期化
        m_retNEAG51info = New ADODB.Recordset
        '本健IDを項目にセット---------------------------------------------------------
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)
        ' Centres the form on the primary screen. With Option Strict Off the Double quotient is
        ' converted to the Integer position; for example, a 1920-pixel screen and a 1000-pixel
        ' form give 460.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
        ' The status bar starts with the current date and time, and Timer02_Tick keeps them
        ' current afterwards.
        _NEAG51_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        _NEAG51_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")

        '初期コントロール設定---------------------------------------------------------
        Call NEAG51_InitControl()
        '元号設定---------------------------------------------------------------------
        g_arrNengou = Split(g_strNengou, "/")
        ' g_strNengou is a slash-separated list. Each part becomes one era item, in the same order
        ' as g_arrNengou, which later code searches by position.
        For intInd As Integer = 0 To UBound(g_arrNengou)
            NEAG51_cboUKEGG.Items.Add(g_arrNengou(intInd))
        Next
        '日付コンボボックス設定-------------------------------------------------------
        Call NEA_DateLoad(NEAG51_cboUKEYY, NEAG51_cboUKEMM, NEAG51_cboUKEDD)
        ' Rebinds Enter in the sheet before rows are filled; see NEAG51_EditEnter.
        Call NEAG51_EditEnter()

        ' The item lists for the two combo columns come from NEA_GetEntryDBInfo and must exist
        ' before the restore loop below compares stored codes with them.
        arrNumber = NEA_GetEntryDBInfo(522)
        arrSaisin = NEA_GetEntryDBInfo(523)

        cmbNumberType.AutoSearch = CType(2, FarPoint.Win.AutoSearch)
        ' Both combo types use the same arrays as NEAG51_vaSp_KeyPress, so typed codes find the
        ' same items the drop-downs show.
        cmbNumberType.Items = arrNumber
        cmbSaisinType.AutoSearch = CType(2, FarPoint.Win.AutoSearch)
        cmbSaisinType.Items = arrSaisin

        '遷移形態・処理区分により内容を設定する---------------------------------------
        If m_strTblCreateDate <> "" Then
            '個別復元-----------------------------------------------------------
            If m_retNEAG51info.State = ADODB.ObjectStateEnum.adStateOpen Then m_retNEAG51info.Close()
            '介護予防・日常生活支援総合事業費過誤申立書レコードセット取得-----------
            strSQL = "SELECT * FROM N9007_SGKAGOTBL WHERE N9007_HOKENSYANO='" & m_strHonkenId & "' AND  N9007_CREDATE =#"
            ' Selects every row saved under the given creation timestamp for this ID. Ordering by
            ' N9007_RECSEQ restores the rows in the sequence NEAG51_cmdExec_Click numbered them.
            strSQL = strSQL & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# ORDER BY N9007_RECSEQ"
            m_retNEAG51info = g_objADOCn.Execute(strSQL)
            '------------------------------------------------------------------
            If m_retNEAG51info.RecordCount = 0 Then
                ' Finding no rows for the timestamp is treated as fatal: after the message, End
                ' stops the whole application, not just this form.
                MsgBox("介護予防・日常生活支援総合事業費過誤申立書取得でエラーが発生しました。" & vbCrLf &
                        "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & lngCode & vbCrLf & " Reason=" & strMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If
            ' The header date comes from the first record's N9007_MOUSITATEYMD. NEAG51_GetGMousi
            ' returns Nothing on error, and in that case the four combos keep their current text.
            arrGyy = NEAG51_GetGMousi(m_retNEAG51info.Fields.Item("N9007_MOUSITATEYMD").Value)
            If Not (arrGyy Is Nothing) Then
                NEAG51_cboUKEGG.Text = arrGyy(0)
                NEAG51_cboUKEYY.Text = arrGyy(1)
                NEAG51_cboUKEMM.Text = arrGyy(2)
                NEAG51_cboUKEDD.Text = arrGyy(3)
            End If
            '登録データ明細部設定
            NEAG51_vaSp.Sheets(0).RowCount = m_retNEAG51info.RecordCount
            ' The sheet gets one row per record and the recordset is rewound. The loop below then
            ' advances with MoveNext exactly once per row, keeping the sheet row and the current
            ' record in step.
            m_retNEAG51info.MoveFirst()
            For lngRecCnt = 0 To m_retNEAG51info.RecordCount - 1
                With NEAG51_vaSp.Sheets(0)
                    .Cells(lngRecCnt, 0).Text = m_retNEAG51info.Fields.Item("N9007_JIGYOSYONO").Value
                    .Cells(lngRecCnt, 1).Text = m_retNEAG51info.Fields.Item("N9007_KISAIHKNNO").Value
                    .Cells(lngRecCnt, 2).Text = m_retNEAG51info.Fields.Item("N9007_HIHKNNO").Value
                    ' A null name shows as an empty cell; the three number columns are assigned
                    ' from the fields directly.
                    .Cells(lngRecCnt, 3).Text = IIf(IsDBNull(m_retNEAG51info.Fields.Item("N9007_HIHKNNAME").Value), "",
                                            Trim(m_retNEAG51info.Fields.Item("N9007_HIHKNNAME").Value.ToString))
                    ' Converts the stored year-month to the era display: the inner FormatDate
                    ' applies the pattern 0000/00 and the outer applies gggee年mm月. The first two
                    ' characters of the result are matched with the last two characters of each
                    ' g_arrNengou entry, and that entry's first two characters are put in front.
                    ' NEAG51_FormatGYMD later strips this prefix again. If no entry matches,
                    ' column 4 stays empty.
                    strDate = NEAG00.FormatDate(NEAG00.FormatDate(m_retNEAG51info.Fields.Item("N9007_SVCETEIKYOYM").Value, "0000/00"), "gggee年mm月")
                    For i As Integer = 0 To UBound(g_arrNengou)
                        If Strings.Left(strDate, 2) = Strings.Right(g_arrNengou(i), 2) Then
                            strDate = Strings.Left(g_arrNengou(i), 2) & strDate
                            .Cells(lngRecCnt, 4).Text = strDate
                            Exit For
                        End If
                    Next
                    ' Column 5 shows the arrNumber item whose first two characters equal the
                    ' stored N9007_KAGOYOSIKINO; with no match the cell stays blank.
                    .Cells(lngRecCnt, 5).CellType = cmbNumberType
                    .Cells(lngRecCnt, 5).Text = ""
                    For i As Integer = 0 To UBound(arrNumber)
                        If m_retNEAG51info.Fields.Item("N9007_KAGOYOSIKINO").Value.ToString = Strings.Left(arrNumber(i), 2) Then
                            .Cells(lngRecCnt, 5).Text = arrNumber(i)
                            Exit For
                        End If
                    Next
                    ' Column 6 is filled the same way, from arrSaisin, using N9007_KAGORIYUCD.
                    .Cells(lngRecCnt, 6).CellType = cmbSaisinType
                    .Cells(lngRecCnt, 6).Text = ""
                    For i As Integer = 0 To UBound(arrSaisin)
                        If m_retNEAG51info.Fields.Item("N9007_KAGORIYUCD").Value.ToString = Strings.Left(arrSaisin(i), 2) Then
                            .Cells(lngRecCnt, 6).Text = arrSaisin(i)
                            Exit For
                        End If
                    Next

                End With
                'カーソルを次行へ移動-----------------------------------------
                m_retNEAG51info.MoveNext()
            Next
        Else
            '初期--------------------------------------------------------------
            arrGyy = NEAG51_GetGMousi()
            ' For a new entry, the header date defaults to today through NEAG51_GetGMousi called
            ' without an argument. Only row 0 needs its combo cell types, because
            ' NEAG51_InitControl left a single row.
            NEAG51_cboUKEGG.Text = arrGyy(0)
            NEAG51_cboUKEYY.Text = arrGyy(1)
            NEAG51_cboUKEMM.Text = arrGyy(2)
            NEAG51_cboUKEDD.Text = arrGyy(3)
            NEAG51_vaSp.Sheets(0).Cells(0, 5).CellType = cmbNumberType
            NEAG51_vaSp.Sheets(0).Cells(0, 6).CellType = cmbSaisinType
        End If

        'カーソル矢印-----------------------------------------------------------------
        Me.Cursor = Cursors.Default
        Exit Sub

' Any error during loading reports the error number and description, then ends the application.
ErrorHandler:
        strMsg = "NEAG51(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                   & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
        End
    End Sub

    ''' <summary>
    ''' Runs when the form closes, including after Me.Close in NEAG51_cmdExec_Click, and makes
    ''' NEAG00 visible again.
    ''' </summary>
    Private Sub NEAG51_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        '/*==========================================================================*/
        '/*機能   : クローズボタン押下													*/
        '/*																			*/
        '/*																			*/
        '/* return     : なし														    */
        '/* arg        : なし														    */
        '/* 備考       :																*/
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        '基本情報表示
        NEAG00.Visible = True
        Exit Sub

ErrorHandler:
        strMsg = "NEAG51(NEAG51_FormClosed関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Selecting the whole era text on each key release lets the next key replace it instead of
    ''' appending to it.
    ''' </summary>
    Private Sub NEAG51_cboUKEGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEGG.KeyUp
        '/*==========================================================================*/
        '/*機能   : 申立年月日(元号)での処理 - KeyUp                                 */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        '元号を全選択
        If Len(NEAG51_cboUKEGG.Text) > 0 Then
            NEAG51_cboUKEGG.SelectionStart = 0
            NEAG51_cboUKEGG.SelectionLength = Len(NEAG51_cboUKEGG.Text)
        End If
    End Sub

    Private Sub NEAG51_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cmdAddLine.Click
        '/*==========================================================================*/
        '/*機能   : 行追加ボタンクリック                                             */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        ' Rows are capped at 9999, a count that fits the Short row parameter of
        ' NEAG51_GetMatrixValue. Each new row gets the shared combo types in columns 5 and 6.
        If NEAG51_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG51_vaSp.Sheets(0)
                .RowCount = .RowCount + 1
                .Cells(.RowCount - 1, 5).CellType = cmbNumberType
                .Cells(.RowCount - 1, 6).CellType = cmbSaisinType
            End With
        Else
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If
        Exit Sub
ErrorHandler:
        strMsg = "NEAG51(NEAG51_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    Private Sub NEAG51_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cmdDelLine.Click
        '/*==========================================================================*/
        '/*機能   : 行削除ボタンクリック                                             */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        With NEAG51_vaSp.Sheets(0)
            ' The last remaining row is never removed, so the sheet always keeps at least one row.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    ' Removes only the row holding the active cell, whatever range is selected.
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With
        Exit Sub
ErrorHandler:
        strMsg = "NEAG51(NEAG51_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    Private Sub NEAG51_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cmdEnd.Click
        '/*==========================================================================*/
        '/*機能   : 終了ボタンクリック                                               */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        ' Discards the form without writing anything, then shows NEAG00.
        Me.Dispose()
        NEAG00.Visible = True

        Exit Sub
ErrorHandler:
        strMsg = "NEAG51(NEAG51_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Must be called before the form is shown. NEAG51_Load uses strCreateDate to choose between
    ''' restoring rows and a blank sheet, and NEAG51_cmdExec_Click chooses its write path from both
    ''' values.
    ''' </summary>
    Public Sub NEAG51_SetCreateDate(ByVal strCreateDate As String, strTranskbn As String)
        '/*==========================================================================*/
        '/*機能   :作成日時を設定する												*/
        '/*																			*/
        '/*																			*/
        '/* return     : なし														    */
        '/* arg        : strCreateDate   :作成日時									*/
        '/* 備考       :																*/
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        m_strTblCreateDate = strCreateDate
        m_strTranskbn = strTranskbn

        Exit Sub

ErrorHandler:
        strMsg = "NEAG51(NEAG51_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                       & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Returns a four-element array of era, year, month and day texts for the header combos, taken
    ''' from pDate if given or from today otherwise. On error it shows a message and returns
    ''' Nothing.
    ''' </summary>
    Private Function NEAG51_GetGMousi(Optional ByVal pDate As String = "") As String()
        '/*==========================================================================*/
        '/*機能   :現在の年月日を取得する											*/
        '/*																			*/
        '/*																			*/
        '/* return     : Stringの年月日										        */
        '/* arg        : なし														    */
        '/* 備考       :																*/
        '/*==========================================================================*/
        Dim dtmDate As String = String.Empty
        Dim strYmd As String()
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler

        ReDim strYmd(3)
        If Not String.IsNullOrEmpty(pDate) Then
            ' pDate holds digits. The inner FormatDate applies the pattern 0000/00/00 and the
            ' outer applies the era pattern gggee年mm月dd日, whose fixed positions the Mid calls
            ' below rely on.
            dtmDate = NEAG00.FormatDate(NEAG00.FormatDate(pDate, "0000/00/00"), "gggee年mm月dd日")
        Else
            dtmDate = NEAG00.FormatDate(DateTime.Now.ToString("yyyy/MM/dd"), "gggee年mm月dd日")
        End If
        ' Fixed positions: 1-2 era, 3-4 year, 6-7 month and 9-10 day, skipping the unit characters
        ' at positions 5 and 8. For example, two era characters followed by 05年03月07日 yield the
        ' era, 05, 03 and 07.
        strYmd(0) = Mid(dtmDate, 1, 2)
        strYmd(1) = Mid(dtmDate, 3, 2)
        strYmd(2) = Mid(dtmDate, 6, 2)
        strYmd(3) = Mid(dtmDate, 9, 2)
        ' The two-character era is replaced by the first g_arrNengou entry that ends with it, so
        ' the combo text matches one of its items. With no match, the two characters stay as they
        ' are.
        For i As Integer = 0 To UBound(g_arrNengou)
            If g_arrNengou(i).EndsWith(strYmd(0)) Then
                strYmd(0) = g_arrNengou(i)
                Exit For
            End If
        Next
        Return strYmd

ErrorHandler:
        strMsg = "NEAG51(NEAG51_GetGMousi関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                       & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
        Return Nothing
    End Function
    ''' <summary>
    ''' Flow: the import duplicate check, clearing of earlier error colours, the header date check,
    ''' and a per-row check that stops at the first bad row and colours its cell. After that come
    ''' the database write and the closing of the form. Any failure after a transaction has started
    ''' is rolled back in ErrorHandler.
    ''' </summary>
    Private Sub NEAG51_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cmdExec.Click
        '/*==========================================================================*/
        '/*機能   :実行ボタンクリック												*/
        '/*																			*/
        '/*																			*/
        '/* return     : なし														    */
        '/* arg        : なし														    */
        '/* 備考       :																*/
        '/*==========================================================================*/
        Dim strErrMsg As String = String.Empty

        Dim bHaranCheck As Boolean = False

        Dim strSpCol1 As String = String.Empty
        Dim strSpCol2 As String = String.Empty
        Dim strSpCol3 As String = String.Empty
        Dim strSpCol5 As String = String.Empty
        Dim strSpCol6 As String = String.Empty
        Dim strSpCol7 As String = String.Empty

        Dim strSpCode As String = String.Empty
        Dim strSQLI As String = String.Empty              'DBインサートSQL文
        Dim strSQLD As String = String.Empty              'DBデリートSQL文
        Dim strCreYmd As String = String.Empty
        Dim dtmSysDate As DateTime
        Dim strMousitateYmd As String = String.Empty      '申立年月日
        Dim retNEAG51info As New ADODB.Recordset
        Dim intRet As Short
        Dim blnTrans As Boolean


        On Error GoTo ErrorHandler
        ' Import path only: looks for rows of this ID already marked N9007_TRANSKBN '0' and asks
        ' whether to replace them. If the user agrees and validation passes, those rows are
        ' deleted later in this method.
        If m_strTranskbn = "1" Then
            '取込データの場合
            '２重登録防止
            retNEAG51info = CreateObject("ADODB.Recordset")
            strSQL = "SELECT * FROM N9007_SGKAGOTBL WHERE "
            strSQL = strSQL & " N9007_HOKENSYANO='" & m_strHonkenId & "'"
            strSQL = strSQL & " AND N9007_TRANSKBN='0'"
            retNEAG51info.Open(strSQL, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If retNEAG51info.RecordCount = 0 Then
                retNEAG51info.Close()
            Else
                intRet = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                retNEAG51info.Close()
                ' Declining returns before anything is checked or written.
                If intRet = MsgBoxResult.No Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        End If


        '処理中はカーソルを砂時計にする
        Me.Cursor = Cursors.WaitCursor

        '背景色を設定（白）
        For intRow As Integer = 0 To NEAG51_vaSp.Sheets(0).RowCount - 1
            ' Clears the yellow left by a previous failed attempt from every cell except those in
            ' column 3.
            For intCol As Integer = 0 To NEAG51_vaSp.Sheets(0).ColumnCount - 1
                If intCol <> 3 Then
                    NEAG51_vaSp.Sheets(0).Cells(intRow, intCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                End If
            Next intCol
        Next intRow
        NEAG51_cboUKEGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)

        '日付チェック-----------------------------------------------------------------
        bHaranCheck = NEAP01_InputYMDCheck_Proc(NEAG51_cboUKEGG.Text, NEAG51_cboUKEYY.Text, NEAG51_cboUKEMM.Text, NEAG51_cboUKEDD.Text, strErrMsg)
        '日付が存在しない場合
        If bHaranCheck = True Then
            '----チェックOK----
        Else
            ' The header date is checked first. On failure all four combos turn yellow together,
            ' because the check reports a message rather than a single field.
            MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
            NEAG51_cboUKEGG.Focus()
            '背景色を設定（黄）
            NEAG51_cboUKEGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG51_cboUKEYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG51_cboUKEMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            NEAG51_cboUKEDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
            '処理中カーソルを元に戻す
            Me.Cursor = Cursors.Default
            'チェックエラーの場合は終了
            Exit Sub
        End If
        ' Rows are checked in order and the first failing row stops the method, so later rows are
        ' not checked until the next attempt.
        For Row As Integer = 0 To NEAG51_vaSp.Sheets(0).RowCount - 1
            strSpCol1 = NEAG51_vaSp.Sheets(0).Cells(Row, 0).Text
            strSpCol2 = NEAG51_vaSp.Sheets(0).Cells(Row, 1).Text
            strSpCol3 = NEAG51_vaSp.Sheets(0).Cells(Row, 2).Text
            strSpCol5 = NEAG51_vaSp.Sheets(0).Cells(Row, 4).Text
            strSpCol6 = NEAG51_vaSp.Sheets(0).Cells(Row, 5).Text
            strSpCol7 = NEAG51_vaSp.Sheets(0).Cells(Row, 6).Text
            ' The returned Boolean is not used. The row is judged by strSpCode, which holds "0" on
            ' success or the 1-based number of the failing column.
            bHaranCheck = NEAG51_InputSpCheck_Proc(strSpCol1, strSpCol2, strSpCol3, strSpCol5, strSpCol6, strSpCol7, strSpCode, strErrMsg)
            '行番号に対応した列にエラーセットを行います。-------------------------------------------------
            If strSpCode <> "0" Then
                MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
                ' strSpCode is 1-based, so code 5 colours sheet column 4, the service year-month.
                NEAG51_vaSp.Sheets(0).Cells(Row, CInt(strSpCode) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
                '処理中カーソルを元に戻す
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next
        ' Header date: the part NEA_GetValue returns at index 2 of the era text is joined with the
        ' year, month and day by slashes. The result is formatted with the pattern yyyy/MM/dd and
        ' stripped of slashes, so a YYYY/MM/DD result is stored as YYYYMMDD.
        strMousitateYmd = NEA_GetValue(NEAG51_cboUKEGG.Text, 2) & "/" & NEAG51_cboUKEYY.Text & "/" & NEAG51_cboUKEMM.Text & "/" & NEAG51_cboUKEDD.Text
        strMousitateYmd = NEAG00.FormatDate(strMousitateYmd, "yyyy/MM/dd")
        strMousitateYmd = strMousitateYmd.Replace("/", "")

        ' One timestamp is taken once here, truncated to seconds by the pattern, and used for
        ' every inserted row. It becomes N9007_CREDATE, the key NEAG51_Load uses to read this set
        ' back.
        dtmSysDate = NEAG00.FormatDate(Now, "yyyy/MM/dd HH:mm:ss")

        '主処理実行-------------------------------------------------------------------
        If m_strTblCreateDate = "" Or m_strTranskbn = "1" Then
            '新規またはデータ取込時-----------------------------------------------'
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ErrorHandler, which rolls it back and leaves the entered rows as they were.
            g_objADOCn.BeginTrans()
            blnTrans = True
            ' Import: the rows the user agreed to replace are deleted inside the same transaction
            ' as the inserts.
            If m_strTranskbn = "1" Then
                '取込データを消し込む
                'DeleteSQL文作成-------------------------------------------------------------
                strSQLD = "DELETE FROM N9007_SGKAGOTBL WHERE "
                strSQLD = strSQLD & " N9007_HOKENSYANO= '" & m_strHonkenId & "'"
                strSQLD = strSQLD & " AND N9007_TRANSKBN= '0'"
                'SQL文の実行-----------------------------------------------------------------
                g_objADOCn.Execute(strSQLD)
            End If
            ' Rows are numbered from 1 because NEAG51_GetMatrixValue takes 1-based coordinates, so
            ' row i reads sheet row i - 1.
            For i As Integer = 1 To NEAG51_vaSp.Sheets(0).RowCount
                strSQLI = "INSERT INTO N9007_SGKAGOTBL (N9007_HOKENSYANO,N9007_CREDATE,N9007_RECSEQ,N9007_MOUSITATEYMD,N9007_MOUSITATEKBN,N9007_JIGYOSYONO,N9007_KISAIHKNNO,N9007_HIHKNNO,N9007_HIHKNNAME,N9007_SVCETEIKYOYM," &
                    "N9007_KAGOYOSIKINO,N9007_KAGOYOSIKINONM,N9007_KAGORIYUCD,N9007_KAGORIYUCDNM,N9007_TRANSKBN,N9007_TRANSDATE,N9007_SINSAYM,N9007_MEDIAKBN,N9007_SYSUSERID,N9007_SYSREGDATE,N9007_SYSUPDDATE,N9007_DUMMY)" &
                    " VALUES("
                'インサート文の値部分編集ループ
                '本健ID
                strSQLI = strSQLI & "'" & m_strHonkenId & "',"
                '作成日付
                strSQLI = strSQLI & "#" & dtmSysDate & "#,"
                ' N9007_RECSEQ is the row number formatted with the pattern 0000; NEAG51_Load
                ' orders restored rows by it.
                strSQLI = strSQLI & "'" & NEAG00.FormatDate(i, "0000") & "',"
                strSQLI = strSQLI & "'" & strMousitateYmd & "',"
                '申立区分
                strSQLI = strSQLI & "'2',"
                '事業所番号
                strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(i, 1) & "',"
                '証記載保険者番号
                strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(i, 2) & "',"
                '被保険者番号
                strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(i, 3) & "',"
                '被保険者氏名
                strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(i, 4) & "',"
                'サービス提供年月
                strSQLI = strSQLI & "'" & NEAG51_FormatGYMD(NEAG51_GetMatrixValue(i, 5)) & "',"
                '様式番号
                strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(i, 6), 1) & "',"
                ' The form number and the reason are each split by NEA_GetValue into the parts at
                ' index 1 and index 2. These go to the code column and the NM column respectively.
                strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(i, 6), 2) & "',"
                '申立理由
                strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(i, 7), 1) & "',"
                strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(i, 7), 2) & "',"
                '取込区分
                strSQLI = strSQLI & "'0',"
                '取込年月日
                strSQLI = strSQLI & "null,"
                '審査年月
                strSQLI = strSQLI & "null,"
                'メディア区分
                strSQLI = strSQLI & "null,"
                'ユーザーID
                strSQLI = strSQLI & "'NEA01',"
                '作成日時（追加日時）
                strSQLI = strSQLI & "#" & dtmSysDate & "#,"
                '更新日時
                strSQLI = strSQLI & "#" & dtmSysDate & "#,"
                'ダミー
                strSQLI = strSQLI & "null)"
                'SQL文の実行-----------------------------------------------------------------
                g_objADOCn.Execute(strSQLI)
            Next
            ' The commit comes only after every row is inserted, so a failing insert keeps neither
            ' the delete nor the earlier inserts.
            g_objADOCn.CommitTrans()
            blnTrans = False
        Else
            '新規でない場合------------------------------------------------------'
            ' The delete and the inserts run in one transaction: a failing statement goes to
            ' ErrorHandler, which rolls it back and leaves the stored request as it was.
            If m_strTranskbn = "0" Then
                ' Existing set: this path writes only when the transfer flag is "0". With any
                ' other flag and a timestamp set, nothing is written, but the form still closes
                ' below.
                g_objADOCn.BeginTrans()
                blnTrans = True
                'DELETE文作成-------------------------------------------------------------
                strSQLD = "DELETE FROM N9007_SGKAGOTBL WHERE "
                strSQLD = strSQLD & " N9007_HOKENSYANO= '" & m_strHonkenId & "'"
                ' Deletes exactly the set NEAG51_Load read, matched by ID and the original
                ' creation timestamp. The sheet is then reinserted under the new timestamp
                ' dtmSysDate.
                strSQLD = strSQLD & " AND N9007_CREDATE= #" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

                'SQL文の実行-----------------------------------------------------------------
                g_objADOCn.Execute(strSQLD)
                For Rec As Integer = 1 To NEAG51_vaSp.Sheets(0).RowCount
                    ' Rewinding on every row means each inserted row takes N9007_SYSREGDATE from
                    ' the first loaded record. The registration time of the original set therefore
                    ' carries over, while N9007_SYSUPDDATE gets the new timestamp.
                    m_retNEAG51info.MoveFirst()
                    strSQLI = "INSERT INTO N9007_SGKAGOTBL (N9007_HOKENSYANO,N9007_CREDATE,N9007_RECSEQ,N9007_MOUSITATEYMD,N9007_MOUSITATEKBN,N9007_JIGYOSYONO,N9007_KISAIHKNNO,N9007_HIHKNNO,N9007_HIHKNNAME,N9007_SVCETEIKYOYM," &
                    "N9007_KAGOYOSIKINO,N9007_KAGOYOSIKINONM,N9007_KAGORIYUCD,N9007_KAGORIYUCDNM,N9007_TRANSKBN,N9007_TRANSDATE,N9007_SINSAYM,N9007_MEDIAKBN,N9007_SYSUSERID,N9007_SYSREGDATE,N9007_SYSUPDDATE,N9007_DUMMY)" &
                    " VALUES("
                    'インサート文の値部分編集ループ
                    '本健ID
                    strSQLI = strSQLI & "'" & m_strHonkenId & "',"
                    '作成日付
                    strSQLI = strSQLI & "#" & dtmSysDate & "#,"
                    ' Same numbering as the new-entry path: the 1-based row number with the
                    ' pattern 0000, so the restored order matches the sheet order.
                    strSQLI = strSQLI & "'" & NEAG00.FormatDate(Rec, "0000") & "',"
                    strSQLI = strSQLI & "'" & strMousitateYmd & "',"
                    '申立区分
                    strSQLI = strSQLI & "'2',"
                    '事業所番号
                    strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(Rec, 1) & "',"
                    '証記載保険者番号
                    strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(Rec, 2) & "',"
                    '被保険者番号
                    strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(Rec, 3) & "',"
                    '被保険者氏名
                    strSQLI = strSQLI & "'" & NEAG51_GetMatrixValue(Rec, 4) & "',"
                    'サービス提供年月
                    strSQLI = strSQLI & "'" & NEAG51_FormatGYMD(NEAG51_GetMatrixValue(Rec, 5)) & "',"
                    '様式番号
                    strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(Rec, 6), 1) & "',"
                    strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(Rec, 6), 2) & "',"
                    '申立理由
                    strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(Rec, 7), 1) & "',"
                    strSQLI = strSQLI & "'" & NEA_GetValue(NEAG51_GetMatrixValue(Rec, 7), 2) & "',"
                    '取込区分
                    strSQLI = strSQLI & "'0',"
                    '取込年月日
                    strSQLI = strSQLI & "null,"
                    '審査年月
                    strSQLI = strSQLI & "null,"
                    'メディア区分
                    strSQLI = strSQLI & "null,"
                    'ユーザーID
                    strSQLI = strSQLI & "'NEA01',"
                    '作成日時（追加日時）
                    strSQLI = strSQLI & "#" & NEAG00.FormatDate(m_retNEAG51info.Fields.Item("N9007_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#,"
                    '更新日時
                    strSQLI = strSQLI & "#" & dtmSysDate & "#,"
                    'ダミー
                    strSQLI = strSQLI & "null)"

                    'SQL文の実行-----------------------------------------------------------------
                    g_objADOCn.Execute(strSQLI)
                Next Rec
                g_objADOCn.CommitTrans()
                blnTrans = False
            End If
        End If
        'フラグをON----------------------------------
        g_strChange = g_strChange & "NEAG51"

        'カーソル矢印-----------------------------------------------------------------
        Me.Cursor = Cursors.Default

        '画面を閉じる-----------------------------------------------------------------
        Me.Close()
        '基本情報を表示---------------------------------------------------------------
        NEAG00.Visible = True

        Exit Sub

ErrorHandler:
        strErrMsg = "NEAG51(NEAG51_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                       & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        ' blnTrans is true only between BeginTrans and CommitTrans, so a rollback happens only
        ' while a transaction is open. Errors raised before that point just show the message.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
        'カーソルを通常に戻す
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the header date and the row-0 error colours, then NEAG51_InitControl cuts the sheet
    ''' back to one empty row. Nothing in the database changes.
    ''' </summary>
    Private Sub NEAG51_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cmdReset.Click
        '/*==========================================================================*/
        '/*機能   : クリアボタンクリック                                             */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       : 画面の設定項目を初期値に戻す                                */
        '/*==========================================================================*/
        Dim strMsg As String

        On Error GoTo ErrorHandler
        '背景色変更
        NEAG51_cboUKEGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG51_cboUKEDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        '値クリア
        NEAG51_cboUKEGG.Text = ""
        NEAG51_cboUKEYY.Text = ""
        NEAG51_cboUKEMM.Text = ""
        NEAG51_cboUKEDD.Text = ""
        ' Only row 0 is recoloured because NEAG51_InitControl, called next, drops every other row.
        For Col As Integer = 0 To NEAG51_vaSp.Sheets(0).ColumnCount - 1
            If Col = 3 Then Continue For
            NEAG51_vaSp.Sheets(0).Cells(0, Col).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        Next

        Call NEAG51_InitControl()
        Exit Sub
ErrorHandler:
        strMsg = "NEAG51(NEAG51_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
               & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub
    ''' <summary>
    ''' Defines the seven-column layout whose indices the rest of the form relies on: 0 office
    ''' number, 1 insurer number, 2 insured number, 3 name, 4 service year-month, 5 form number and
    ''' 6 reason. Setting RowCount to 1 drops any other rows.
    ''' </summary>
    Private Sub NEAG51_InitControl()
        'スプレッドの設定項目を初期値に戻す
        With NEAG51_vaSp.Sheets(0)
            .ColumnCount = 7
            .RowCount = 1
            .Columns(0).Width = 98
            .Cells(0, 0).Text = ""
            .ColumnHeader.Cells(0, 0).Value = "事業所番号"
            .Columns(1).Width = 140
            .Cells(0, 1).Text = ""
            .ColumnHeader.Cells(0, 1).Value = "証記載保険者番号"
            .Columns(2).Width = 120
            .Cells(0, 2).Text = ""
            .ColumnHeader.Cells(0, 2).Value = "被保険者番号"
            .Columns(3).Width = 140
            .Cells(0, 3).Text = ""
            .ColumnHeader.Cells(0, 3).Value = "被保険者氏名"
            .Columns(4).Width = 145
            .Cells(0, 4).Text = ""
            .ColumnHeader.Cells(0, 4).Value = "サービス提供年月"
            .Columns(5).Width = 153
            .Cells(0, 5).Text = ""
            .ColumnHeader.Cells(0, 5).Value = "様式番号"
            .Columns(6).Width = 685
            .Cells(0, 6).Text = ""
            .ColumnHeader.Cells(0, 6).Value = "申立理由"
        End With
    End Sub

    ''' <summary>
    ''' Raised when the user moves past the edge of the sheet. The active cell goes back to the
    ''' top-left cell, the view scrolls there, and focus moves to the add-line button so another row
    ''' can be added.
    ''' </summary>
    Private Sub NEAG51_vaSp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG51_vaSp.Advance
        '/*==========================================================================*/
        '/*機能   : スプレッドの最終列でのEnterキー対応                              */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        With NEAG51_vaSp.Sheets(0)
            '最初のセルへカーソル移動
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            NEAG51_vaSp.ActiveSheet.SetActiveCell(0, 0)
            NEAG51_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        End With
        '行追加ボタンにフォーカス移動
        NEAG51_cmdAddLine.Focus()
    End Sub

    ''' <summary>
    ''' Does four things on each cell change: it locks column 3 while that column is entered, and
    ''' expands or collapses the service year-month in column 4. It also fills the name in column 3
    ''' after column 2 is left and resets the typed code after columns 5 and 6.
    ''' </summary>
    Private Sub NEAG51_vaSp_LeaveCell(ByVal sender As Object, ByVal EventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG51_vaSp.LeaveCell
        '/*==========================================================================*/
        '/*機能   : スプレッドのセル移動時処理                                       */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim strTemp As String = String.Empty
        Dim strMsg As String = String.Empty
        Dim strDate As String = String.Empty
        Dim strHno As String = String.Empty

        On Error GoTo ErrorHandler

        ' Column 3 is locked only while it is the target cell, so the user cannot type over the
        ' name that NEAG51_GetHname filled in.
        If EventArgs.NewColumn = 3 Then
            NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 3).Locked = True
        Else
            NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 3).Locked = False
        End If
        If EventArgs.Column = 4 Then
            ' Leaving column 4 with exactly five characters expands the shorthand. The first
            ' character selects a g_arrNengou entry that starts with it, characters 2-3 are the
            ' year and characters 4-5 the month. For c0503, with c the first character of an
            ' entry, the cell becomes that entry followed by 05年03月.
            If Len(NEAG51_vaSp.Sheets(0).Cells(EventArgs.Row, 4).Text) = 5 Then
                strTemp = NEAG51_vaSp.Sheets(0).Cells(EventArgs.Row, 4).Text

                ' g_arrNengou is rebuilt from g_strNengou here, giving the same entries
                ' NEAG51_Load put in the era combo.
                g_arrNengou = Split(g_strNengou, "/")
                For intInd As Integer = 0 To UBound(g_arrNengou)
                    If Strings.Left(strTemp, 1) = Strings.Left(g_arrNengou(intInd), 1) Then
                        strDate = g_arrNengou(intInd) & Mid(strTemp, 2, 2) & "年" & Mid(strTemp, 4, 2) & "月"
                        ' IsDate_Check receives the expanded text without its first two
                        ' characters. If it rejects the text, the next entry with the same first
                        ' character is tried; if none passes, the shorthand stays as typed.
                        If IsDate_Check(Strings.Right(strDate, Len(strDate) - 2)) Then
                            NEAG51_vaSp.Sheets(0).Cells(EventArgs.Row, 4).Text = strDate
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' Entering column 4 collapses a valid expanded value back to the five-character shorthand:
        ' the first character, the year at positions 5-6 and the month at 8-9. These are the
        ' positions in a four-character era entry followed by yy年mm月. Anything that does not give
        ' five characters is left as it was.
        If EventArgs.NewColumn = 4 Then
            If NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text <> "" Then
                strDate = NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text
                ' Validity is tested on the text without its first two characters, formatted with
                ' the pattern yyyy/MM.
                If IsDate(NEAG00.FormatDate(Mid(NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text, 3, Len(NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text) - 1), "yyyy/MM")) = True Then
                    strTemp = Strings.Left(NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text, 1) & Mid(NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text, 5, 2) & Mid(NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text, 8, 2)
                    If Len(strTemp) = 5 Then
                        NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text = strTemp
                    Else
                        NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text = strDate
                    End If
                Else
                    NEAG51_vaSp.Sheets(0).Cells(EventArgs.NewRow, 4).Text = strDate
                End If
            End If
        End If
        ' After the user leaves column 2, the insured number is looked up and the name is put in
        ' column 3. A failed or empty lookup leaves column 3 empty.
        If EventArgs.Column = 2 Then
            strHno = NEAG51_vaSp.Sheets(0).Cells(EventArgs.Row, 2).Text
            NEAG51_vaSp.Sheets(0).Cells(EventArgs.Row, 3).Text = NEAG51_GetHname(strHno)
        End If
        ' Resetting strCode makes matching in the next combo column start from the first key typed
        ' there.
        If EventArgs.Column = 5 Or EventArgs.Column = 6 Then
            strCode = ""
        End If

        Exit Sub

ErrorHandler:
        strMsg = "NEAG51(NEAG51_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                       & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Reads the kana name for an insured number from D5311_受給者台帳 through its own connection,
    ''' opened on each call by NEA_MdbConnection_HCAJ. Returns an empty string when the connection
    ''' fails, no row matches or the name is null.
    ''' </summary>
    Private Function NEAG51_GetHname(ByVal strHNo As String) As String
        '/*==========================================================================*/
        '/*機能   : 摘要被保険者番号からの氏名カナ取得関数                          */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : 氏名                                                        */
        '/* arg        : strHno：被保険者番号                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim rsTmp As New ADODB.Recordset
        Dim lngCode As Integer = 0

        On Error GoTo ErrorHandler

        NEAG51_GetHname = ""
        Dim strMsg As String = ""

        '受給者台帳データアクセス設定---------------------------------------------------
        If NEA_MdbConnection_HCAJ("HCAJukyuusha", lngCode, strMsg) = False Then Return ""

        '受給者台帳レコードセットのクローズ---------------------------------------------
        If rsTmp.State = ADODB.ObjectStateEnum.adStateOpen Then rsTmp.Close()

        '受給者台帳レコードセット作成---------------------------------------------------
        strSQL = "SELECT 氏名カナ FROM D5311_受給者台帳"
        ' Quotes are doubled so the number can sit inside the SQL literal. The DESC order puts the
        ' record with the latest 異動年月日 first, and only that record's name is read.
        strSQL = strSQL & " WHERE 被保険者番号= '" & Replace(strHNo, "'", "''") & "'"
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"
        rsTmp = g_objADOCn_HCAJ.Execute(strSQL)

        If rsTmp.RecordCount = 0 Then
            NEAG51_GetHname = ""
        Else
            If IsDBNull(rsTmp.Fields("氏名カナ").Value) Then
                NEAG51_GetHname = ""
            Else
                NEAG51_GetHname = Trim(rsTmp.Fields("氏名カナ").Value)
            End If
        End If

        'データベースのクローズ---------------------------------------------------------
        rsTmp.Close()
        ' The connection is closed and released after a successful lookup, so the next call opens
        ' it again.
        g_objADOCn_HCAJ.Close()
        g_objADOCn_HCAJ = Nothing

        Exit Function

ErrorHandler:
        strMsg = "被保険者氏名情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" _
                       & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Function

    ''' <summary>
    ''' Checks one row's columns in order and stops at the first failure. It sets strSpCode to the
    ''' failing column's 1-based number and strErrMsg to the message; when every check passes it
    ''' sets "0" and Nothing. An unexpected error returns False with the error text and leaves
    ''' strSpCode as the caller passed it.
    ''' </summary>
    Public Function NEAG51_InputSpCheck_Proc(ByRef strSpCol1 As String, ByRef strSpCol2 As String, ByRef strSpCol3 As String, ByRef strSpCol5 As String, ByRef strSpCol6 As String, ByRef strSpCol7 As String, ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean
        '/*==========================================================================*/
        '/*機能   :スプレッドのチェック処理     									*/
        '/*																			*/
        '/*																			*/
        '/* return     : Boolean項目エラーの有無                                     */
        '/* arg１      : ByRef strSpCol1 As String:SPの事業所番号                    */
        '/* arg２       : ByRef strSpCol2 As String:SPの証記載保険者番号               */
        '/* arg３       : ByRef strSpCol3 As String:SPの被保険者番号                  */
        '/* arg５       : ByRef strSpCol5 As String:SPのサービス提供年月              */
        '/* arg６       : ByRef strSpCol6 As String:SPの様式番号                      */
        '/* arg７       : ByRef strSpCol7 As String:SPの申立理由                      */
        '/* arg８      : ByRef strSpCode As String:エラーのある項目番号    　        */
        '/* arg９      : ByRef strErrMsg As String:エラーメッセージ  　    　        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim bHaranCheck As Boolean = False
        Dim strSaisin As String = String.Empty
        Dim strHistoryRiyu As String = String.Empty
        Dim strTempY As String = String.Empty
        Dim strTempM As String = String.Empty
        Dim strTempD As String = String.Empty

        On Error GoTo ErrorHandler

        NEAG51_InputSpCheck_Proc = False

        '_____SP1　事業所番号のチェック_____
        If String.IsNullOrEmpty(strSpCol1) Then
            'エラーコード設定------------------------------------------------------------
            strSpCode = "1"
            strErrMsg = "事業所番号が設定されていません。設定してください。"
            Exit Function
        ElseIf Len(strSpCol1) <> 10 Then
            'エラーコード設定------------------------------------------------------------
            strSpCode = "1"
            strErrMsg = "事業所番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        ElseIf Not System.Text.RegularExpressions.Regex.Match(strSpCol1, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success Then
            strSpCode = "1"
            strErrMsg = "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
            Exit Function
        End If

        '_____SP2　証記載保険者番号のチェック_____
        '桁数チェック　必須チェック
        If String.IsNullOrEmpty(strSpCol2) Then
            'エラーコード設定------------------------------------------------------------
            strSpCode = "2"
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            Exit Function
            'エラーコード設定------------------------------------------------------------
        ElseIf Not System.Text.RegularExpressions.Regex.Match(strSpCol2, "^[0-9]+$").Success Then
            strSpCode = "2"
            strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
            Exit Function
        ElseIf Len(strSpCol2) <> 6 Then
            strSpCode = "2"
            strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        End If

        '_____SP3　被保険者番号のチェック-----------------------------------------------
        '桁数チェック　必須チェック
        If String.IsNullOrEmpty(strSpCol3) Then
            'エラーコード設定------------------------------------------------------------
            strSpCode = "3"
            strErrMsg = "被保険者番号が設定されていません。設定してください。"
            Exit Function
        ElseIf Len(strSpCol3) <> 10 Then
            'エラーコード設定------------------------------------------------------------
            strSpCode = "3"
            strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Exit Function
        End If
        ' Length is checked first; then NEAP01_isEnNumber judges the characters.
        If NEAP01_isEnNumber(strSpCol3) = False Then
            strSpCode = "3"
            strErrMsg = "被保険者番号に英数字以外の値が入力されています。もう一度入力してください。"
            Exit Function
        End If

        '_____SP6　サービス提供年月のチェック-----------------------------------------------
        If String.IsNullOrEmpty(strSpCol5) Then
            strSpCode = "5"
            strErrMsg = "サービス提供年月が設定されていません。設定してください。"
            Exit Function
        ElseIf strSpCol5.Length <> 10 Then
            strSpCode = "5"
            strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            Exit Function
        End If
        ' Despite the local names, the three parts are the four-character era prefix, the
        ' two-digit year and the two-digit month. They are passed with day 01 in the same era,
        ' year, month, day order as the header check in NEAG51_cmdExec_Click.
        strTempY = Strings.Left(strSpCol5, 4)
        strTempM = Mid(strSpCol5, 5, 2)
        strTempD = Mid(strSpCol5, 8, 2)
        '日付チェック-----------------------------------------------------------------
        bHaranCheck = NEAP01_InputYMDCheck_Proc(strTempY, strTempM, strTempD, "01", strErrMsg)
        If bHaranCheck = True Then
            '----チェックOK----
        Else
            'エラーコード設定------------------------------------------------------------
            strSpCode = "5"
            strErrMsg = "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"
            Exit Function
        End If
        '_____SP7　様式番号のチェック-----------------------------------------------
        strSaisin = NEA_GetValue(strSpCol6, 1)
        ' Only the part NEA_GetValue returns at index 1 is tested, so a cell passes whenever that
        ' part is filled.
        If String.IsNullOrEmpty(strSaisin) Then
            strSpCode = "6"
            strErrMsg = "様式番号が設定されていません。設定してください。"
            Exit Function
        End If
        '_____SP8　申立理由のチェック-----------------------------------------------
        strHistoryRiyu = NEA_GetValue(strSpCol7, 1)
        ' The same test applies to the reason column, reported as column 7.
        If String.IsNullOrEmpty(strHistoryRiyu) Then
            strSpCode = "7"
            strErrMsg = "申立理由が設定されていません。設定してください。"
            Exit Function
        End If

        strSpCode = "0"
        strErrMsg = Nothing
        Return True

ErrorHandler:
        strErrMsg = Err.Number & Err.Description
        Return False
    End Function

    ''' <summary>
    ''' Returns the trimmed text at a 1-based row and column with single quotes doubled, ready to go
    ''' inside a quoted SQL literal. On error it shows a message and returns Nothing.
    ''' </summary>
    Private Function NEAG51_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
        '/*==========================================================================*/
        '/*機能   : 項目値（スプレッド）取得件数取得関数                            */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg１      : intRow As Integer :スプレッド行No                           */
        '/* arg２      : intCol As Integer :スプレッド列No                           */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        Dim strMsg As String = String.Empty

        On Error GoTo ErrorHandler
        ' Example: row 1, column 4 reads sheet cell (0, 3), the name column.
        NEAG51_GetMatrixValue = Replace(Trim(NEAG51_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text), "'", "''")

        Exit Function

ErrorHandler:
        strMsg = "NEAG51(NEAG51_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                       & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Function

    ''' <summary>
    ''' Enter moves through the header date from era to year, month and day, then into the sheet,
    ''' with one KeyDown handler per combo.
    ''' </summary>
    Private Sub NEAG51_cboUKEGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                '申立年月日(年)へカーソル移動
                Call NEAG51_cboUKEYY.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Unlike the era combo, the year, month and day combos select their text only once it has two
    ''' or more characters. A single typed digit is therefore not selected, and the next key appends
    ''' to it.
    ''' </summary>
    Private Sub NEAG51_cboUKEYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEYY.KeyUp
        '申立年月日(年)を全選択
        If Len(NEAG51_cboUKEYY.Text) > 1 Then
            NEAG51_cboUKEYY.SelectionStart = 0
            NEAG51_cboUKEYY.SelectionLength = Len(NEAG51_cboUKEYY.Text)
        End If
    End Sub
    Private Sub NEAG51_cboUKEYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                '申立年月日(月)へカーソル移動
                Call NEAG51_cboUKEMM.Focus()
        End Select
    End Sub
    Private Sub NEAG51_cboUKEMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEMM.KeyUp
        '申立年月日(月)を全選択
        If Len(NEAG51_cboUKEMM.Text) > 1 Then
            NEAG51_cboUKEMM.SelectionStart = 0
            NEAG51_cboUKEMM.SelectionLength = Len(NEAG51_cboUKEMM.Text)
        End If
    End Sub
    Private Sub NEAG51_cboUKEMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                '申立年月日(日)へカーソル移動
                Call NEAG51_cboUKEDD.Focus()
        End Select
    End Sub
    Private Sub NEAG51_cboUKEDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEDD.KeyUp
        '申立年月日(日)を全選択
        If Len(NEAG51_cboUKEDD.Text) > 1 Then
            NEAG51_cboUKEDD.SelectionStart = 0
            NEAG51_cboUKEDD.SelectionLength = Len(NEAG51_cboUKEDD.Text)
        End If
    End Sub
    Private Sub NEAG51_cboUKEDD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG51_cboUKEDD.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                'スプレッドへカーソル移動
                NEAG51_vaSp.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Passes the era combo to Proc_Change as an Object on every text change.
    ''' </summary>
    Private Sub NEAG51_cboUKEGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG51_cboUKEGG.TextChanged
        Dim objTmp As Object = Nothing
        objTmp = NEAG51_cboUKEGG
        Proc_Change(objTmp)
        objTmp = Nothing

    End Sub

    ''' <summary>
    ''' Lets the user choose an item in columns 5 and 6 by typing its two-character code.
    ''' </summary>
    Private Sub NEAG51_vaSp_KeyPress(ByVal sender As Object, ByVal EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG51_vaSp.KeyPress
        Dim blMatch As Boolean
        Dim strMsg As String = String.Empty
        Dim i As Integer
        On Error GoTo ErrorHandler
        blMatch = False
        iCount += 1
        ' iCount rises on every key press, so in a cell that already has text every second press
        ' is ignored. Presses in an empty cell are always processed.
        If Trim(NEAG51_vaSp.Sheets(0).ActiveCell.Text) <> "" And
           iCount Mod 2 = 0 Then
            Exit Sub
        End If

        With NEAG51_vaSp.Sheets(0)
            If .ActiveColumnIndex = 5 Then
                ' strCode keeps only its last character before the new key is added once it is
                ' longer than two characters. Typing 1 then 0 gives 10, which selects the first
                ' item starting with 10. A third key 2 gives 102, still matched on 10, and a
                ' fourth key 3 turns it into 23.
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If
                strCode = strCode & EventArgs.KeyChar
                For i = 0 To UBound(arrNumber)
                    If Strings.Left(strCode, 2) = Strings.Left(arrNumber(i), 2) Then
                        .Cells(.ActiveRowIndex, 5).Text = arrNumber(i)
                        blMatch = True
                        Exit For
                    End If
                Next
                If Not blMatch Then
                    .Cells(.ActiveRowIndex, 5).Text = .Cells(.ActiveRowIndex, 5).Text
                End If
            End If
        End With

        With NEAG51_vaSp.Sheets(0)
            ' Column 6 repeats the same matching against arrSaisin with the same strCode, which
            ' NEAG51_vaSp_LeaveCell clears between columns.
            If .ActiveColumnIndex = 6 Then
                If Len(strCode) > 2 Then
                    strCode = Strings.Right(strCode, 1)
                End If
                strCode = strCode & EventArgs.KeyChar
                For i = 0 To UBound(arrSaisin)
                    If Strings.Left(strCode, 2) = Strings.Left(arrSaisin(i), 2) Then
                        .Cells(.ActiveRowIndex, 6).Text = arrSaisin(i)
                        blMatch = True
                        Exit For
                    End If
                Next

                If Not blMatch Then
                    .Cells(.ActiveRowIndex, 6).Text = .Cells(.ActiveRowIndex, 6).Text
                End If
            End If
        End With
        Exit Sub
ErrorHandler:
        strMsg = "NEAG51(NEAG51_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
           & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub
    ''' <summary>
    ''' Turns the column 4 display back into a year-month string for N9007_SVCETEIKYOYM. The first
    ''' two characters are dropped, the rest is formatted with the pattern yyyy/MM, and the slash is
    ''' removed.
    ''' </summary>
    Private Function NEAG51_FormatGYMD(ByRef strDate As String) As String
        NEAG51_FormatGYMD = String.Empty

        NEAG51_FormatGYMD = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM")
        Return NEAG51_FormatGYMD.Replace("/", "")
    End Function

    ''' <summary>
    ''' The date panel is rewritten only when the day changes; the time panel is rewritten on every
    ''' tick.
    ''' </summary>
    Private Sub Timer02_Tick(sender As Object, e As EventArgs) Handles Timer02.Tick
        '/*==========================================================================*/
        '/*機能   : システム日付、時間設定                                           */
        '/*                                                                          */
        '/*                                                                          */
        '/* return     : なし                                                        */
        '/* arg        : なし                                                        */
        '/* 備考       :                                                             */
        '/*==========================================================================*/
        If DateTime.Now.ToString("yyyy/MM/dd") <> _NEAG51_stbInf_Panel2.Text Then _NEAG51_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        _NEAG51_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")
    End Sub

    ''' <summary>
    ''' Enter and Shift+Enter move to the next or previous column, wrapping at the row ends. They
    ''' are bound both for when the sheet has focus and for when a cell editor inside it has focus,
    ''' so the key behaves the same while a cell is being edited.
    ''' </summary>
    Private Sub NEAG51_EditEnter()
        Dim input_map As New FarPoint.Win.Spread.InputMap

        input_map = NEAG51_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused)
        input_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        input_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        input_map = NEAG51_vaSp.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        input_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        input_map.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        ' Focus ends in the sheet, ready for the first cell.
        NEAG51_vaSp.Focus()
    End Sub

End Class
