Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '*　機能：ツールバーボタンクリック（ファイルメニューからも呼ばれる）
    '*　引数：eventSender        -   押されたボタン（tbToolbar.Items(n)）
    '*　　　　0 新規データ作成　1 データ修正　2 帳票印刷　4 CSV作成　5 データ削除　7 CSV取込
    '********************************************************************************
    Private Sub tbToolbar_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles _tbToolbar_Button1.Click, _tbToolbar_Button2.Click, _tbToolbar_Button3.Click,
                _tbToolbar_Button5.Click, _tbToolbar_Button6.Click, _tbToolbar_Button8.Click

        ' Four-character report node key, taken from the start of the selected node name, for
        ' example "R1C5" from "R1C5C2".
        Dim strBranch As String         '帳票ノード(R1C1～R1CD)
        Dim strClass As String          '処理区分 入力データ:"0" 作成済データ:"1"
        ' Empty until a row is read; cases 1 and 2 quit while it is still empty.
        Dim strCreDate As String        '選択行の入力日時
        Dim intButton As Integer
        Dim dlgFileOpen As System.Windows.Forms.OpenFileDialog

        On Error GoTo tbToolbar_ButtonClick_Err

        'ルート・帳票ノードは処理対象外
        If tvTreeView.SelectedNode Is Nothing Then Exit Sub
        ' strTree is a form-level field, not a local: NEAG00_Delete compares it with the branch
        ' plus "C2" to tell the created-data list from the input-data list, so it must be set here
        ' before any button is handled.
        strTree = tvTreeView.SelectedNode.Name
        ' Names shorter than six characters, such as a four-character report node like "R1C1",
        ' carry no data kind in characters 5 and 6, so nothing is done for them.
        If Len(strTree) < 6 Then Exit Sub

        strBranch = VB.Left(strTree, 4)
        ' Characters 5 and 6 pick the data kind: "R1C3C1" gives processing type "0", and any other
        ' suffix, such as "R1C3C2", gives "1".
        If Mid(strTree, 5, 2) = "C1" Then
            strClass = "0"
        Else
            strClass = "1"
        End If
        strCreDate = ""
        ' strRecKbn is also a form-level field, cleared on every click so a record type read from
        ' an earlier row cannot reach NEAG00_InputForm_Show, NEAG00_Print or NEAG00_Delete.
        strRecKbn = ""

        ' The button number is the sender's position in tbToolbar.Items; a sender that is not
        ' found there gives -1, which matches no case below and only leads to the refresh.
        intButton = tbToolbar.Items.IndexOf(eventSender)

        'データ修正・帳票印刷・CSV作成・データ削除は選択行が対象
        If intButton = 1 Or intButton = 2 Or intButton = 4 Or intButton = 5 Then
            ' NEAG00_ListDate and the record type lookup both read SelectedItems(0), so they must
            ' not run without a selected row.
            If lstListView.SelectedItems.Count = 0 Then
                MsgBox(NEA_MSG_NOROWSEL_ERR, MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
            ' NEAG00_ListDate returns "" when no column header starts with this title, and the
            ' cases below stop on that empty value.
            strCreDate = NEAG00_ListDate("入力日時")
            '原案作成委託料はレコード区分（非表示列）で画面・帳票を選ぶ
            If (strBranch = "R1CC" Or strBranch = "R1CD") And lstListView.SelectedItems(0).SubItems.Count > 2 Then
                strRecKbn = lstListView.SelectedItems(0).SubItems(2).Text
            End If
        End If

        Select Case intButton
            Case 0  '新規データ作成
                ' A new record is opened with an empty date and processing type "0", whatever node
                ' kind is selected.
                Call NEAG00_InputForm_Show(strBranch, "", "0")

            Case 1  'データ修正
                If strCreDate = "" Then Exit Sub
                Call NEAG00_InputForm_Show(strBranch, strCreDate, strClass)

            Case 2  '帳票印刷
                If strCreDate = "" Then Exit Sub
                Call NEAG00_Print(strBranch, strClass, strCreDate)
                ' Printing changes no data, so this leaves before the list and tree refresh at the
                ' end.
                Exit Sub

            Case 4  'CSV作成
                ' Nodes.Find searches all levels for a node with this key, and (0) raises if none
                ' exists, which sends control to the handler below.
                g_strFormName = tvTreeView.Nodes.Find(strBranch, True)(0).Text
                g_strCreDate = strCreDate
                ' NEAG05 is modal; g_strFormName and g_strCreDate must be set before it opens.
                NEAG05.ShowDialog()
                NEAG05.Dispose()
                ' The refresh key is set only when g_blnSendFlg is True after the dialog closes;
                ' otherwise the lists are left as they are.
                If g_blnSendFlg = False Then Exit Sub
                ' g_strChange is the screen ID that NEAG00_Activated uses as its refresh key.
                g_strChange = NEAG00_ChangeID(strBranch)

            Case 5  'データ削除
                ' False covers both a declined confirmation and a failed delete; in either case
                ' the lists are not refreshed.
                If NEAG00_Delete(strBranch, strClass, strCreDate) = False Then Exit Sub
                g_strChange = NEAG00_ChangeID(strBranch)

            Case 7  'CSV取込
                dlgFileOpen = New System.Windows.Forms.OpenFileDialog
                dlgFileOpen.Title = "ファイルを開く"
                dlgFileOpen.Filter = "CSV(カンマ区切り)(*.csv)|*.csv"
                dlgFileOpen.InitialDirectory = g_strOutCsvFolder
                If dlgFileOpen.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                ' The chosen path reaches NEAG00_ReadInCsv only through g_strCsvReadFileName, so
                ' it must be stored before that call.
                g_strCsvReadFileName = dlgFileOpen.FileName
                dlgFileOpen.Dispose()

                ' lngErrCode and strErrMsg are form fields filled by the reader and shown in the
                ' message.
                If NEAG00_ReadInCsv(lngErrCode, strErrMsg) = False Then
                    MsgBox(NEA_MSG_CSVREAD_CHECK_ERR & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                g_strChange = NEAG00_ChangeID(strBranch)
        End Select

        'リストビュー・ツリービューの再表示（入力画面は g_strChange を設定して閉じる）
        Call NEAG00_Activated(Me, New System.EventArgs())

        ' Keeps the normal path out of the error handler below.
        Exit Sub

tbToolbar_ButtonClick_Err:
        ' Restores the pointer in case a step before the error had changed it.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("NEAG00(tbToolbar_ButtonClick)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '********************************************************************************
    '*　機能：選択行の日時取得（"yyyy/MM/dd HH:mm:ss"）
    '*　引数：strTitle           -   列見出し（入力日時 / CSV作成日時）
    '********************************************************************************
    Private Function NEAG00_ListDate(ByVal strTitle As String) As String
        ' Column index of the first header that matches the title.
        Dim intCol As Integer

        NEAG00_ListDate = ""
        ' The first column whose header starts with strTitle wins, so "入力日時" also matches a header
        ' that only begins with that text.
        For intCol = 0 To lstListView.Columns.Count - 1
            If lstListView.Columns(intCol).Text.StartsWith(strTitle) Then
                ' The cell text is reformatted to "yyyy/MM/dd HH:mm:ss"; the delete and print
                ' functions pass this text on to CDate.
                NEAG00_ListDate = FormatDate(lstListView.SelectedItems(0).SubItems(intCol).Text, "yyyy/MM/dd HH:mm:ss")
                Exit Function
            End If
        Next
    End Function

    '********************************************************************************
    '*　機能：帳票ノードの画面ID（NEAG00_Activated の再表示キー）
    '********************************************************************************
    Private Function NEAG00_ChangeID(ByVal strBranch As String) As String
        ' Any other key, including an empty one, gives "".
        Select Case strBranch
            Case "R1C1" : NEAG00_ChangeID = "NEAG01"
            Case "R1C2" : NEAG00_ChangeID = "NEAG03"
            Case "R1C3" : NEAG00_ChangeID = "NEAG02"
            Case "R1C4" : NEAG00_ChangeID = "NEAG11"
            Case "R1C5" : NEAG00_ChangeID = "NEAG04"
            Case "R1C6" : NEAG00_ChangeID = "NEAG51"
            Case "R1C7" : NEAG00_ChangeID = "NEAG52"
            Case "R1C8" : NEAG00_ChangeID = "NEAG53"
            Case "R1C9" : NEAG00_ChangeID = "NEAG54"
            Case "R1CA" : NEAG00_ChangeID = "NEAG56"
            Case "R1CB" : NEAG00_ChangeID = "NEAG57"
            Case "R1CC" : NEAG00_ChangeID = "NEAG60"
            Case "R1CD" : NEAG00_ChangeID = "NEAG64"
            Case Else : NEAG00_ChangeID = ""
        End Select
    End Function

    '********************************************************************************
    '*　機能：入力画面表示（新規：入力日時 ""、修正：入力日時と処理区分）
    '********************************************************************************
    Private Sub NEAG00_InputForm_Show(ByVal strBranch As String, ByVal strCreDate As String, ByVal strClass As String)
        ' Stays Nothing for R1C9 and any unlisted branch, so the method returns without showing a
        ' screen.
        Dim frmInput As System.Windows.Forms.Form = Nothing
        ' True only for a new record under R1CC or R1CD, where the menu screen opens instead of an
        ' input screen and NEAG00 stays visible.
        Dim blnMenu As Boolean = False      '原案作成委託料の新規（メニュー画面）

        Select Case strBranch
            Case "R1C1" : NEAG01.NEAG01_SetCreateDate(strCreDate, strClass) : frmInput = NEAG01
            Case "R1C2" : NEAG03.NEAG03_SetCreateDate(strCreDate, strClass) : frmInput = NEAG03
            Case "R1C3" : NEAG02.NEAG02_SetCreateDate(strCreDate, strClass) : frmInput = NEAG02
            Case "R1C4" : NEAG11.NEAG11_SetCreateDate(strCreDate, strClass) : frmInput = NEAG11
            Case "R1C5" : NEAG04.NEAG04_SetCreateDate(strCreDate, strClass) : frmInput = NEAG04
            Case "R1C6" : NEAG51.NEAG51_SetCreateDate(strCreDate, strClass) : frmInput = NEAG51
            Case "R1C7" : NEAG52.NEAG52_SetCreateDate(strCreDate, strClass) : frmInput = NEAG52
            Case "R1C8" : NEAG53.NEAG53_SetCreateDate(strCreDate, strClass) : frmInput = NEAG53
            Case "R1CA" : NEAG56.NEAG56_SetCreateDate(strCreDate, strClass) : frmInput = NEAG56
            Case "R1CB" : NEAG57.NEAG57_SetCreateDate(strCreDate, strClass) : frmInput = NEAG57
            Case "R1CC"
                ' For R1CC and R1CD an empty date means a new record; for an existing row, record
                ' type "1" opens one screen and any other value opens the screen that also takes
                ' the record type.
                If strCreDate = "" Then
                    '新規はメニュー（NEAG60）から NEAG61～NEAG63 を開く
                    frmInput = NEAG60 : blnMenu = True
                ElseIf strRecKbn = "1" Then
                    NEAG61.NEAG61_SetParam(strCreDate, strClass) : frmInput = NEAG61
                Else
                    NEAG62.NEAG62_SetParam(strRecKbn, strCreDate, strClass) : frmInput = NEAG62
                End If
            Case "R1CD"
                If strCreDate = "" Then
                    '新規はメニュー（NEAG64）から NEAG65～NEAG67 を開く
                    frmInput = NEAG64 : blnMenu = True
                ElseIf strRecKbn = "1" Then
                    NEAG65.NEAG65_SetParam(strCreDate, strClass) : frmInput = NEAG65
                Else
                    NEAG66.NEAG66_SetParam(strRecKbn, strCreDate, strClass) : frmInput = NEAG66
                End If
        End Select
        'ケアマネジメント負担金調整依頼書（R1C9）は入力画面なし
        If frmInput Is Nothing Then Exit Sub

        'メニュー画面は入力画面を開くときに NEAG00 を隠す
        If blnMenu = False Then Me.Visible = False
        ' Modal, so control returns here only after the input screen closes, and the refresh in
        ' the click handler runs after that.
        frmInput.ShowDialog()
        frmInput.Dispose()
        '入力画面の表示中に再表示された NEAG00 は Mono では使用不可のまま残るため戻す
        Me.Enabled = True
    End Sub

    '********************************************************************************
    '*　機能：帳票印刷（印刷用CSVファイル作成 → 帳票印刷）
    '********************************************************************************
    Private Sub NEAG00_Print(ByVal strBranch As String, ByVal strClass As String, ByVal strCreDate As String)
        ' Each case builds the print CSV first; its Boolean result, the error texts and the
        ' template and CSV paths are then passed to NEAG00_Print_Exec.
        Select Case strBranch
            Case "R1C1"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile01_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE1_CERATE_ERR, strXML_01, strCSV_01, NEA_MSG_SS_PRINT1_ERR)
            Case "R1C2"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE_CERATE_ERR, strXML_03, strCSV_03, NEA_MSG_SS_PRINT_ERR)
            Case "R1C3"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile03_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE3_CERATE_ERR, strXML_02, strCSV_02, NEA_MSG_SS_PRINT3_ERR)
            Case "R1C4"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile11_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE5_CERATE_ERR, strXML_11, strCSV_11, NEA_MSG_SS_PRINT5_ERR)
            Case "R1C5"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile04_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE4_CERATE_ERR, strXML_04, strCSV_04, NEA_MSG_SS_PRINT4_ERR)
            Case "R1C6"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile51_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE6_CERATE_ERR, strXML_51, strCSV_51, NEA_MSG_SS_PRINT6_ERR)
            Case "R1C7"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile52_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE7_CERATE_ERR, strXML_52, strCSV_52, NEA_MSG_SS_PRINT7_ERR)
            Case "R1C8"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile53_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE8_CERATE_ERR, strXML_53, strCSV_53, NEA_MSG_SS_PRINT8_ERR)
            Case "R1C9"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile54_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_SSCSVPRINTFILE9_CERATE_ERR, strXML_54, strCSV_54, NEA_MSG_SS_PRINT9_ERR)
            Case "R1CA"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile56_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_IDOCSVPRINTFILE_CERATE_ERR, strXML_56, strCSV_56, NEA_MSG_SS_PRINTIDO_ERR)
            Case "R1CB"
                Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile57_Create(lngErrCode, strErrMsg, strClass, strCreDate), NEA_MSG_TSICSVPRINTFILE_CERATE_ERR, strXML_57, strCSV_57, NEA_MSG_SS_PRINTTS_ERR)
            Case "R1CC"
                ' For R1CC and R1CD only record types "1" to "3" print; any other value, including
                ' an empty one, prints nothing.
                Select Case strRecKbn
                    Case "1" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile60_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENIDO1_CSVPRINTFILE_CERATE_ERR, strXML_5K11, strCSV_5K11, NEA_MSG_SS_PRINTGENIDO1_ERR)
                    Case "2" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile60_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENIDO2_CSVPRINTFILE_CERATE_ERR, strXML_5K12, strCSV_5K12, NEA_MSG_SS_PRINTGENIDO2_ERR)
                    Case "3" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile60_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENIDO3_CSVPRINTFILE_CERATE_ERR, strXML_5K13, strCSV_5K13, NEA_MSG_SS_PRINTGENIDO3_ERR)
                End Select
            Case "R1CD"
                Select Case strRecKbn
                    Case "1" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile64_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENTEI1_CSVPRINTFILE_CERATE_ERR, strXML_5K21, strCSV_5K21, NEA_MSG_SS_PRINTGENTEI1_ERR)
                    Case "2" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile64_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENTEI2_CSVPRINTFILE_CERATE_ERR, strXML_5K22, strCSV_5K22, NEA_MSG_SS_PRINTGENTEI2_ERR)
                    Case "3" : Call NEAG00_Print_Exec(NEAG00_SSPrintCsvFile64_Create(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate), NEA_MSG_GENTEI3_CSVPRINTFILE_CERATE_ERR, strXML_5K23, strCSV_5K23, NEA_MSG_SS_PRINTGENTEI3_ERR)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' lngErrCode and strErrMsg are form fields shared with the CSV creators, which fill them
    ''' through ByRef.
    ''' </summary>
    Private Sub NEAG00_Print_Exec(ByVal blnCsvRet As Boolean, ByVal strCsvMsg As String, ByRef strXML As String, ByRef strCSV As String, ByVal strPrintMsg As String)
        ' A failed CSV step shows its own message and skips printing.
        If blnCsvRet = False Then
            MsgBox(strCsvMsg & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        '印刷エンジンのエラーは NEAP01_Print が表示する（strErrMsg は設定されない）
        strErrMsg = ""
        ' The message is shown only when printing fails and a reason was set; strErrMsg is cleared
        ' just before, so a reason left over from an earlier step cannot trigger it.
        If NEAP01_Print(lngErrCode, strErrMsg, strXML, strCSV) = False And strErrMsg <> "" Then
            MsgBox(strPrintMsg & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    '********************************************************************************
    '*　機能：データ削除（戻り値 True：削除した）
    '*　　　　入力データ・作成済データの明細は入力日時、作成済データの一覧は
    '*　　　　CSV作成日時（一括作成の帳票は一覧レコードセットの入力日時）で削除する
    '********************************************************************************
    Private Function NEAG00_Delete(ByVal strBranch As String, ByVal strClass As String, ByVal strCreDate As String) As Boolean
        ' Delete mode used for the input-data list.
        Dim strMode As String = ""          '削除モード（入力日時）
        ' Delete mode used for the created-data list.
        Dim strSendMode As String = ""      '削除モード（作成済データの一覧）
        Dim strMsg As String = ""
        ' Stays Nothing for branches without a recordset that matches the list order; those read
        ' the CSV creation column instead.
        Dim retSend As ADODB.Recordset = Nothing
        Dim strField As String = ""
        Dim strRet As String
        Dim intCnt As Integer

        NEAG00_Delete = False

        ' Example: "R1C1" deletes from N9001 by creation date in mode "1"; on its created-data
        ' list mode "9" deletes from the same table by transfer date.
        Select Case strBranch
            Case "R1C1" : strMode = "1" : strSendMode = "9" : strMsg = NEA_MSG_SS_N01DEL_ERR
            Case "R1C2" : strMode = "2" : strSendMode = "2" : strMsg = NEA_MSG_SS_N03DEL_ERR : retSend = g_retNEAG03_S : strField = "N9002_CREDATE"
            Case "R1C3" : strMode = "3" : strSendMode = "3" : strMsg = NEA_MSG_SS_N02DEL_ERR : retSend = g_retNEAG02_S : strField = "N9003_CREDATE"
            Case "R1C4" : strMode = "5" : strSendMode = "5" : strMsg = NEA_MSG_SS_N05DEL_ERR : retSend = g_retNEAG11_S : strField = "N9005_CREDATE"
            Case "R1C5" : strMode = "4" : strSendMode = "8" : strMsg = NEA_MSG_SS_N04DEL_ERR
            Case "R1C6" : strMode = "10" : strSendMode = "10" : strMsg = NEA_MSG_SS_N06DEL_ERR : retSend = g_retNEAG51_S : strField = "N9007_CREDATE"
            Case "R1C7" : strMode = "7" : strSendMode = "7" : strMsg = NEA_MSG_SS_N07DEL_ERR : retSend = g_retNEAG52_S : strField = "N9006_CREDATE"
            Case "R1C8" : strMode = "11" : strSendMode = "11" : strMsg = NEA_MSG_SS_N08DEL_ERR : retSend = g_retNEAG53_S : strField = "N9008_CREDATE"
            Case "R1C9" : strMode = "12" : strSendMode = "13" : strMsg = NEA_MSG_SS_N09DEL_ERR
            Case "R1CA" : strMode = "14" : strSendMode = "15" : strMsg = NEA_MSG_SS_N0ADEL_ERR
            Case "R1CB" : strMode = "16" : strSendMode = "17" : strMsg = NEA_MSG_SS_N0BDEL_ERR
            Case "R1CC" : strMode = "G1" : strSendMode = "G2" : strMsg = NEA_MSG_SS_N0CDEL_ERR
            Case "R1CD" : strMode = "G3" : strSendMode = "G4" : strMsg = NEA_MSG_SS_N0DDEL_ERR
            Case Else : Exit Function
        End Select

        '作成済データの一覧
        If strTree = strBranch & "C2" Then
            strMode = strSendMode
            If retSend Is Nothing Then
                ' Returns "" when no header starts with "CSV作成日時", which stops the delete below.
                strCreDate = NEAG00_ListDate("CSV作成日時")
            Else
                '一覧と同じ並びのレコードセットから入力日時を取得
                retSend.MoveFirst()
                For intCnt = 1 To lstListView.SelectedItems(0).Index
                    retSend.MoveNext()
                Next
                strCreDate = FormatDate(retSend.Fields(strField).Value, "yyyy/MM/dd HH:mm:ss")
            End If
        End If
        ' Nothing is deleted without a date.
        If strCreDate = "" Then Exit Function

        '削除確認
        intRet = MsgBox(NEA_MSG_SS_DEL1_ERR & vbCrLf & NEA_MSG_SS_DEL2_ERR, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
        ' Any answer other than Yes leaves the data unchanged and returns False.
        If intRet <> MsgBoxResult.Yes Then Exit Function

        ' Modes "G1" to "G4" need the record type and their own column order, so they use
        ' NEAG00_Record_Del_Gen.
        If VB.Left(strMode, 1) = "G" Then
            strRet = NEAG00_Record_Del_Gen(lngErrCode, strErrMsg, strClass, strRecKbn, strCreDate, strMode)
        Else
            strRet = NEAG00_Record_Del(lngErrCode, strErrMsg, strClass, strCreDate, strMode)
        End If
        ' Both delete functions return a String, so success is compared with "1"; anything else
        ' means the transaction was rolled back.
        If strRet <> "1" Then
            MsgBox(strMsg & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If

        ' Reached only after a committed delete.
        NEAG00_Delete = True
    End Function

End Class
