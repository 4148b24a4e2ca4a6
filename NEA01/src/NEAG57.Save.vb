' Saves what the form shows into table N9012_HIHGSTSTBL when the execute button is clicked. The
' handler resets control colours and runs the input check, stopping with a message and a
' highlighted control when the check fails. It then takes one timestamp for the row's creation and
' update times. Depending on m_strTranskbn and m_strTblCreateDate, it either inserts a new row
' through NEA_RequestQuery, or deletes the stored row (found by m_strHonkenId and its old creation
' time) and inserts the rebuilt row on g_objADOCn in one transaction. On success it sets
' g_strChange, closes the form and shows NEAG00; an exception rolls back any open transaction and
' is reported in a dialog.
Imports ADODB
Imports NEA01.NEA_Comn

Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

    '情報編集処理

    ' ************************************************
    ' 処理名：情報登録処理（追加処理ボタン押下時）
    '
    ' 機能：表示しているフォームの情報を、ＤＢに登録する
    ' ************************************************
    Private Sub NEAG57_cmdExec_Click() Handles NEAG57_cmdExec.Click

        ' Receives the count that NEA_RequestQuery reports on the plain insert path; the
        ' transaction path runs its statements through g_objADOCn.Execute and never fills it.
        Dim RecCnt As Integer

        ' One message buffer with three uses: the input check's error list, the error text
        ' returned by NEA_RequestQuery, and the text built in the Catch block. After a failed
        ' input check, a non-empty value is what decides whether a dialog appears.
        Dim strMsg As String
        ' Captured once before either path, so the new row's CREDATE and SYSUPDDATE (and
        ' SYSREGDATE on the insert path) hold the same instant. It is assigned from a string
        ' formatted to whole seconds, so the Date has no fractional part. When concatenated into
        ' the SQL it is turned back into text by the default Date-to-String conversion.
        Dim dtmCreateDate As Date
        ' Holds only the DELETE statement of the rewrite path.
        Dim strSQL As String
        ' The INSERT text grows one value at a time. Each piece ends with a comma except the
        ' closing NULL), so the VALUES list matches, position by position, the 106 names in the
        ' column list.
        Dim strSQL_INS As String
        ' Scratch value reused for each combo or date lookup before it is wrapped in quotes.
        Dim strValue As String

        ' Shared success flag for the colour reset, the input check and the insert-path query;
        ' each test reads it right after the call that set it.
        Dim ret As Boolean
        ' Filled by NEAG57_InputCheck with the name of the control to mark, then passed to
        ' NEAG57_ColorSet.
        Dim strCtlName As String
        ' True only between BeginTrans and CommitTrans, so the Catch block knows whether a
        ' rollback is owed; the insert path never sets it.
        Dim blnTrans As Boolean

        ' Everything from the wait cursor to showing NEAG00 sits in one Try, so any exception
        ' reaches the single handler that restores the cursor and rolls back.
        Try
        ' There is no Finally block, so each early exit below resets the cursor itself.
        Me.Cursor = Cursors.WaitCursor

        '背景色を白色にする
        ret = NEAG57_AllCtrlSet(Me, ProcessType.BackColorReset)
        ' A failed colour reset ends the click quietly, with no message and before any input is
        ' checked.
        If ret = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        '---------------------------------------------------------------
        '入力チェック（項目チェック）
        ret = NEAG57_InputCheck(strCtlName, strMsg)
        ' Colours were reset first, so only the control named by this check ends up highlighted. A
        ' failed check with an empty message exits with no dialog and no highlight.
        If ret = False Then
            If strMsg <> "" Then
                MessageBox.Show("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Marks the control the check reported; the user corrects it and clicks again.
                NEAG57_ColorSet(strCtlName)
            End If
            ' Nothing has been sent to the database yet, so returning here is enough.
            Me.Cursor = Cursors.Default
            '終了
            Exit Sub
        End If

        '現在日時を取得する
        dtmCreateDate = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

        ' Chooses between a plain insert and a delete-then-insert rewrite. For example,
        ' m_strTranskbn "0" with an empty m_strTblCreateDate, or "1" with a stored date, inserts a
        ' new row. "0" with a stored date, "1" with an empty one, or any other m_strTranskbn value
        ' such as "" takes the Else branch and replaces the stored row.
        If (m_strTranskbn = "0" AndAlso m_strTblCreateDate = "") OrElse
           (m_strTranskbn = "1" AndAlso m_strTblCreateDate <> "") Then

            '登録するための情報編集処理
            strSQL_INS = "INSERT INTO N9012_HIHGSTSTBL" _
                       & "(" _
                       & "N9012_FUKUSJMSNO," _
                       & "N9012_CREDATE," _
                       & "N9012_RECSEQ," _
                       & "N9012_IDOYMD," _
                       & "N9012_IDOJIYU," _
                       & "N9012_IDOJIYUNM," _
                       & "N9012_TEISEIYMD," _
                       & "N9012_TEISEIKBN," _
                       & "N9012_KISAIHKNNO," _
                       & "N9012_HIHKNNO," _
                       & "N9012_HIHKNKANA," _
                       & "N9012_BIRTHDAY," _
                       & "N9012_SEX," _
                       & "N9012_SKAKGETYMD," _
                       & "N9012_SKAKLOSYMD," _
                       & "N9012_RJNSICYOSNNO," _
                       & "N9012_RJNJUKYUNO," _
                       & "N9012_SNSEISBT," _
                       & "N9012_SNSEISBTNM," _
                       & "N9012_HNSNSEIKBN," _
                       & "N9012_HNSNSEIKBNNM," _
                       & "N9012_SNSEIYMD," _
                       & "N9012_MYOKAIGKBN," _
                       & "N9012_MYOKAIGKBNNM," _
                       & "N9012_YOKAIGKBN," _
                       & "N9012_YOKAIGKBNNM," _
                       & "N9012_NYUKOSTRYMD," _
                       & "N9012_NYUKOENDYMD," _
                       & "N9012_SAKUSEIKBN," _
                       & "N9012_SAKUSEIKBNNM," _
                       & "N9012_SIENJGYSYONO," _
                       & "N9012_SIENJGYSYONAME," _
                       & "N9012_KTKPLNSTRYMD," _
                       & "N9012_KTKPLNENDYMD," _
                       & "N9012_HMNGNDGK," _
                       & "N9012_HMNGNDSTRYMD," _
                       & "N9012_HMNGNDENDYMD," _
                       & "N9012_TNKGNDGK," _
                       & "N9012_TNKGNDSTRYMD," _
                       & "N9012_TNKGNDENDYMD," _
                       & "N9012_KOHIFTJGNUM," _
                       & "N9012_SKNSTRYMD," _
                       & "N9012_SKNENDYMD," _
                       & "N9012_KYFDWNSTRYMD," _
                       & "N9012_KYFDWNENDYMD," _
                       & "N9012_GENSNSEIKBN," _
                       & "N9012_GENSNSEIKBNNM," _
                       & "N9012_RIYOKBN," _
                       & "N9012_RIYOKBNNM," _
                       & "N9012_RIYOKYFRIT," _
                       & "N9012_RIYOSTRYMD," _
                       & "N9012_RIYOENDYMD," _
                       & "N9012_HYJNKBN," _
                       & "N9012_HYJNKBNNM," _
                       & "N9012_NFTNGK," _
                       & "N9012_HYJNSTRYMD," _
                       & "N9012_HYJNENDYMD," _
                       & "N9012_TOKSINCHUKBN," _
                       & "N9012_TOKSINCHUKBNNM," _
                       & "N9012_TOKKAISAKBN," _
                       & "N9012_TOKKAISAKBNNM," _
                       & "N9012_TOKGENTAI," _
                       & "N9012_TOKGENTAINM," _
                       & "N9012_TOKSYOKUGENGAK," _
                       & "N9012_TOKUNIKOGENGAK," _
                       & "N9012_TOKUNIJUNGENGAK," _
                       & "N9012_TOKJURTOKGENGAK," _
                       & "N9012_TOKJURROUGENGAK," _
                       & "N9012_TOKTATOGENGAK," _
                       & "N9012_SIN1GENGAK," _
                       & "N9012_SIN2GENGAK," _
                       & "N9012_SIN3GENGAK," _
                       & "N9012_TOKSTRYMD," _
                       & "N9012_TOKENDYMD," _
                       & "N9012_FUKUKEIGENRT," _
                       & "N9012_FUKUSTRYMD," _
                       & "N9012_FUKUENDYMD," _
                       & "N9012_SKBFKIGSVCUSE," _
                       & "N9012_SKBFKIGSVCUSENM," _
                       & "N9012_KOKIHKNNO," _
                       & "N9012_KOKIHIHKNNO," _
                       & "N9012_KNPHKNNO," _
                       & "N9012_KNPHIHKNNO," _
                       & "N9012_KNPKJNNO," _
                       & "N9012_YOBOUKBN," _
                       & "N9012_YOBOUKBNNM," _
                       & "N9012_YOBOUSTRYMD," _
                       & "N9012_YOBOUENDYMD," _
                       & "N9012_TOKUREITSKBN," _
                       & "N9012_TOKUREITSKBNNM," _
                       & "N9012_SISETUSZHKNNO," _
                       & "N9012_TOKUREISTRYMD," _
                       & "N9012_TOKUREIENDYMD," _
                       & "N9012_NIWARISTRYMD," _
                       & "N9012_NIWARIENDYMD," _
                       & "N9012_SANWARISTRYMD," _
                       & "N9012_SANWARIENDYMD," _
                       & "N9012_POSTCODE," _
                       & "N9012_TRANSKBN," _
                       & "N9012_TRANSDATE," _
                       & "N9012_SINSAYM," _
                       & "N9012_MEDIAKBN," _
                       & "N9012_SYSUSERID," _
                       & "N9012_SYSREGDATE," _
                       & "N9012_SYSUPDDATE," _
                       & "N9012_DUMMY" _
                       & ") VALUES("
            ' The form's key goes first; the rewrite path's DELETE matches on the same
            ' m_strHonkenId. RECSEQ, two values on, comes from the constant 1, so every row saved
            ' here gets the same sequence value.
            strSQL_INS = strSQL_INS & "'" & m_strHonkenId & "',"

            '登録日時
            strSQL_INS = strSQL_INS & "#" & dtmCreateDate & "#,"

            '連番
            strSQL_INS = strSQL_INS & "'" & NEAG00.FormatDate(1, "0000") & "',"
            '異動日付
            strValue = NEAG57_GetTYMD(NEA_GetValue(NEAG57_cboIDoYMDGG.Text, 2), NEAG57_cboIDoYMDYY.Text, NEAG57_cboIDoYMDMM.Text, NEAG57_cboIDoYMDDD.Text)
            ' Each date is built by NEAG57_GetTYMD from part 2 of the era combo's text plus the
            ' year, month and day combo texts. The result is stored as a quoted string.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '異動事由
            strValue = NEA_GetValue(Tab31.NEAG57_cboIDoJiYu.Text, 1)
            ' Combo-backed coded fields are stored twice: NEA_GetValue part 1 goes into the code
            ' column and part 2 into the matching ...NM column that follows it.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '異動事由名
            strValue = NEA_GetValue(Tab31.NEAG57_cboIDoJiYu.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '訂正年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(NEAG57_cboTeiSeiYMDGG.Text, 2), NEAG57_cboTeiSeiYMDYY.Text, _
                                          NEAG57_cboTeiSeiYMDMM.Text, NEAG57_cboTeiSeiYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '訂正区分
            strSQL_INS = strSQL_INS & "'" & NEAG57_GetTeiSeiKbn() & "',"

            ' Free-text boxes have each single quote doubled so the typed text stays inside its
            ' quoted literal. For example, O'K is written as 'O''K' in the statement.
            strSQL_INS = strSQL_INS & "'" & Replace(NEAG57_txtKiSaiHKNNo.Text, "'", "''") & "',"
            strSQL_INS = strSQL_INS & "'" & Replace(NEAG57_txtHiHKNNo.Text, "'", "''") & "',"
            strSQL_INS = strSQL_INS & "'" & Replace(Tab31.NEAG57_txtHiHKNKaNa.Text, "'", "''") & "',"

            '生年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboBirthdayGG.Text, 2), Tab31.NEAG57_cboBirthdayYY.Text, _
                                    Tab31.NEAG57_cboBirthdayMM.Text, Tab31.NEAG57_cboBirthdayDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '性別
            strValue = NEA_GetValue(Tab31.NEAG57_cboSex.Text, 1)
            ' Only part 1 of the sex combo is stored, since the column list has no name column for
            ' SEX.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '資格取得年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSKAKGetYMDGG.Text, 2), Tab31.NEAG57_cboSKAKGetYMDYY.Text, _
                                    Tab31.NEAG57_cboSKAKGetYMDMM.Text, Tab31.NEAG57_cboSKAKGetYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '資格喪失年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSKAKLosYMDGG.Text, 2), Tab31.NEAG57_cboSKAKLosYMDYY.Text, _
                                    Tab31.NEAG57_cboSKAKLosYMDMM.Text, Tab31.NEAG57_cboSKAKLosYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '老人保健市町村番号
            strSQL_INS = strSQL_INS & "NULL,"

            '老人保健受給者番号
            strSQL_INS = strSQL_INS & "NULL,"

            '申請種別
            strValue = NEA_GetValue(Tab31.NEAG57_cboSNSeiSBT.Text, 1)
            ' The code and name of the application type go into SNSEISBT and SNSEISBTNM in that
            ' order. HNSNSEIKBN, MYOKAIGKBN, YOKAIGKBN and SAKUSEIKBN below follow the same pair
            ' pattern.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab31.NEAG57_cboSNSeiSBT.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '変更申請区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboHNSNSeiKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab31.NEAG57_cboHNSNSeiKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '申請年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSNSeiYMDGG.Text, 2), Tab31.NEAG57_cboSNSeiYMDYY.Text, _
                                    Tab31.NEAG57_cboSNSeiYMDMM.Text, Tab31.NEAG57_cboSNSeiYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '○申請時要介護状態区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboMYoKaiGKBN.Text, 1)
            ' The status at application fills MYOKAIGKBN and MYOKAIGKBNNM; the current status that
            ' follows fills YOKAIGKBN and YOKAIGKBNNM.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '○申請時要介護状態名
            strValue = NEA_GetValue(Tab31.NEAG57_cboMYoKaiGKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '要介護状態区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboYoKaiGKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '要介護状態名
            strValue = NEA_GetValue(Tab31.NEAG57_cboYoKaiGKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '入居（所）開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboNyuKoStrYMDGG.Text, 2), Tab31.NEAG57_cboNyuKoStrYMDYY.Text, _
                                    Tab31.NEAG57_cboNyuKoStrYMDMM.Text, Tab31.NEAG57_cboNyuKoStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '入居（所）終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboNyuKoEndYMDGG.Text, 2), Tab31.NEAG57_cboNyuKoEndYMDYY.Text, _
                                    Tab31.NEAG57_cboNyuKoEndYMDMM.Text, Tab31.NEAG57_cboNyuKoEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '作成区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboSaKuSeiKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '作成区分名
            strValue = NEA_GetValue(Tab31.NEAG57_cboSaKuSeiKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '（作成）支援事業所整理番号
            strSQL_INS = strSQL_INS & "'" & Replace(Tab31.NEAG57_txtSienJGYSyoNo.Text, "'", "''") & "',"
            ' Only the support office number comes from the form; SIENJGYSYONAME, the 32nd column,
            ' is written as NULL.
            strSQL_INS = strSQL_INS & "NULL,"

            'サービス計画期間開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboKTKPLNStrYMDGG.Text, 2), Tab31.NEAG57_cboKTKPLNStrYMDYY.Text, _
                                    Tab31.NEAG57_cboKTKPLNStrYMDMM.Text, Tab31.NEAG57_cboKTKPLNStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            'サービス計画期間終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboKTKPLNEndYMDGG.Text, 2), Tab31.NEAG57_cboKTKPLNEndYMDYY.Text, _
                                    Tab31.NEAG57_cboKTKPLNEndYMDMM.Text, Tab31.NEAG57_cboKTKPLNEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '負担限度額（金額）
            strSQL_INS = strSQL_INS & "'" & Replace(Tab32.NEAG57_txtHMNGNDGK.Text, "'", "''") & "',"

            '負担限度額有効開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab32.NEAG57_cboHMNGNDStrYMDGG.Text, 2), Tab32.NEAG57_cboHMNGNDStrYMDYY.Text, _
                                    Tab32.NEAG57_cboHMNGNDStrYMDMM.Text, Tab32.NEAG57_cboHMNGNDStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '負担限度額有効終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab32.NEAG57_cboHMNGNDEndYMDGG.Text, 2), Tab32.NEAG57_cboHMNGNDEndYMDYY.Text, _
                                    Tab32.NEAG57_cboHMNGNDEndYMDMM.Text, Tab32.NEAG57_cboHMNGNDEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' These three NULLs fill TNKGNDGK, TNKGNDSTRYMD and TNKGNDENDYMD, columns 38 to 40,
            ' which this form does not edit.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            '公費負担者番号
            strValue = NEA_GetValue(Tab31.NEAG57_cboKoHiFTJGNum.Text, 1)
            ' Only part 1 of the combo is stored, into KOHIFTJGNUM at position 41, which has no
            ' name column.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' These 36 NULLs fill columns 42 to 77 of the list, SKNSTRYMD through FUKUENDYMD.
            ' Adding or dropping one shifts every later value into the wrong column.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            'サービス利用区分
            strValue = NEA_GetValue(Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text, 1)
            ' The service-use combo fills columns 78 and 79, SKBFKIGSVCUSE and SKBFKIGSVCUSENM.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' 18 NULLs cover columns 80 to 97, KOKIHKNNO through SANWARIENDYMD, so POSTCODE is the
            ' 98th value. Its two boxes are joined before quoting, so a 3-character and a
            ' 4-character entry become one 7-character string. The constants after it write
            ' TRANSKBN '0', MEDIAKBN '1' and SYSUSERID 'NEA01'.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            '郵便番号
            strSQL_INS = strSQL_INS & "'" & Replace(Tab32.NEAG57_txtPostCode3Bit.Text & Tab32.NEAG57_txtPostCode4Bit.Text, "'", "''") & "',"

            '移送区分
            strSQL_INS = strSQL_INS & "'" & "0" & "',"
            '移送日
            strSQL_INS = strSQL_INS & "NULL,"
            '審査年月
            strSQL_INS = strSQL_INS & "NULL,"
            '媒体区分
            strSQL_INS = strSQL_INS & "'" & "1" & "',"
            'システムユーザID
            strSQL_INS = strSQL_INS & "'" & "NEA01" & "',"
            '登録処理日
            strSQL_INS = strSQL_INS & "#" & dtmCreateDate & "#,"
            '更新処理日
            strSQL_INS = strSQL_INS & "#" & dtmCreateDate & "#,"
            'ダミー
            strSQL_INS = strSQL_INS & "NULL)"

            'INSERT 文の実行
            ret = NEA_RequestQuery(strSQL_INS, RecCnt, strMsg)
            ' On this path a failure comes back as a False result with text in strMsg rather than
            ' as an exception, so it is reported here instead of in the Catch block.
            If ret = False Then
                MessageBox.Show("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf & strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The form stays open with the user's input, so the save can be retried after the
                ' message is closed.
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        Else
            '-------------------------------------------------------------------------------
            '登録済みのレコードを物理削除
            strSQL = "DELETE FROM N9012_HIHGSTSTBL" _
                   & " WHERE " _
                   & "N9012_FUKUSJMSNO = '" & m_strHonkenId & "' AND "
            ' The old row is found by key plus its stored creation time. That time is formatted by
            ' NEAG00.FormatDate to yyyy/MM/dd HH:mm:ss and wrapped in # as a date literal. If
            ' nothing matches, the DELETE removes no rows and the insert below still runs.
            strSQL = strSQL & "N9012_CREDATE = #" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

            'DELETE 文の実行
            ' The delete and the insert below run in one transaction: a failing statement (or
            ' anything else that throws before the commit) goes to the Catch, which rolls it back
            ' and leaves the stored record as it was.
            g_objADOCn.BeginTrans()
            ' Set right after BeginTrans so that a failure in the DELETE itself is already covered
            ' by the rollback.
            blnTrans = True
            ' Unlike NEA_RequestQuery, Execute reports a database error by throwing, which sends
            ' control straight to the Catch block.
            g_objADOCn.Execute(strSQL)

            '登録するための情報編集処理
            strSQL_INS = "INSERT INTO N9012_HIHGSTSTBL" _
                       & "(" _
                       & "N9012_FUKUSJMSNO," _
                       & "N9012_CREDATE," _
                       & "N9012_RECSEQ," _
                       & "N9012_IDOYMD," _
                       & "N9012_IDOJIYU," _
                       & "N9012_IDOJIYUNM," _
                       & "N9012_TEISEIYMD," _
                       & "N9012_TEISEIKBN," _
                       & "N9012_KISAIHKNNO," _
                       & "N9012_HIHKNNO," _
                       & "N9012_HIHKNKANA," _
                       & "N9012_BIRTHDAY," _
                       & "N9012_SEX," _
                       & "N9012_SKAKGETYMD," _
                       & "N9012_SKAKLOSYMD," _
                       & "N9012_RJNSICYOSNNO," _
                       & "N9012_RJNJUKYUNO," _
                       & "N9012_SNSEISBT," _
                       & "N9012_SNSEISBTNM," _
                       & "N9012_HNSNSEIKBN," _
                       & "N9012_HNSNSEIKBNNM," _
                       & "N9012_SNSEIYMD," _
                       & "N9012_MYOKAIGKBN," _
                       & "N9012_MYOKAIGKBNNM," _
                       & "N9012_YOKAIGKBN," _
                       & "N9012_YOKAIGKBNNM," _
                       & "N9012_NYUKOSTRYMD," _
                       & "N9012_NYUKOENDYMD," _
                       & "N9012_SAKUSEIKBN," _
                       & "N9012_SAKUSEIKBNNM," _
                       & "N9012_SIENJGYSYONO," _
                       & "N9012_SIENJGYSYONAME," _
                       & "N9012_KTKPLNSTRYMD," _
                       & "N9012_KTKPLNENDYMD," _
                       & "N9012_HMNGNDGK," _
                       & "N9012_HMNGNDSTRYMD," _
                       & "N9012_HMNGNDENDYMD," _
                       & "N9012_TNKGNDGK," _
                       & "N9012_TNKGNDSTRYMD," _
                       & "N9012_TNKGNDENDYMD," _
                       & "N9012_KOHIFTJGNUM," _
                       & "N9012_SKNSTRYMD," _
                       & "N9012_SKNENDYMD," _
                       & "N9012_KYFDWNSTRYMD," _
                       & "N9012_KYFDWNENDYMD," _
                       & "N9012_GENSNSEIKBN," _
                       & "N9012_GENSNSEIKBNNM," _
                       & "N9012_RIYOKBN," _
                       & "N9012_RIYOKBNNM," _
                       & "N9012_RIYOKYFRIT," _
                       & "N9012_RIYOSTRYMD," _
                       & "N9012_RIYOENDYMD," _
                       & "N9012_HYJNKBN," _
                       & "N9012_HYJNKBNNM," _
                       & "N9012_NFTNGK," _
                       & "N9012_HYJNSTRYMD," _
                       & "N9012_HYJNENDYMD," _
                       & "N9012_TOKSINCHUKBN," _
                       & "N9012_TOKSINCHUKBNNM," _
                       & "N9012_TOKKAISAKBN," _
                       & "N9012_TOKKAISAKBNNM," _
                       & "N9012_TOKGENTAI," _
                       & "N9012_TOKGENTAINM," _
                       & "N9012_TOKSYOKUGENGAK," _
                       & "N9012_TOKUNIKOGENGAK," _
                       & "N9012_TOKUNIJUNGENGAK," _
                       & "N9012_TOKJURTOKGENGAK," _
                       & "N9012_TOKJURROUGENGAK," _
                       & "N9012_TOKTATOGENGAK," _
                       & "N9012_SIN1GENGAK," _
                       & "N9012_SIN2GENGAK," _
                       & "N9012_SIN3GENGAK," _
                       & "N9012_TOKSTRYMD," _
                       & "N9012_TOKENDYMD," _
                       & "N9012_FUKUKEIGENRT," _
                       & "N9012_FUKUSTRYMD," _
                       & "N9012_FUKUENDYMD," _
                       & "N9012_SKBFKIGSVCUSE," _
                       & "N9012_SKBFKIGSVCUSENM," _
                       & "N9012_KOKIHKNNO," _
                       & "N9012_KOKIHIHKNNO," _
                       & "N9012_KNPHKNNO," _
                       & "N9012_KNPHIHKNNO," _
                       & "N9012_KNPKJNNO," _
                       & "N9012_YOBOUKBN," _
                       & "N9012_YOBOUKBNNM," _
                       & "N9012_YOBOUSTRYMD," _
                       & "N9012_YOBOUENDYMD," _
                       & "N9012_TOKUREITSKBN," _
                       & "N9012_TOKUREITSKBNNM," _
                       & "N9012_SISETUSZHKNNO," _
                       & "N9012_TOKUREISTRYMD," _
                       & "N9012_TOKUREIENDYMD," _
                       & "N9012_NIWARISTRYMD," _
                       & "N9012_NIWARIENDYMD," _
                       & "N9012_SANWARISTRYMD," _
                       & "N9012_SANWARIENDYMD," _
                       & "N9012_POSTCODE," _
                       & "N9012_TRANSKBN," _
                       & "N9012_TRANSDATE," _
                       & "N9012_SINSAYM," _
                       & "N9012_MEDIAKBN," _
                       & "N9012_SYSUSERID," _
                       & "N9012_SYSREGDATE," _
                       & "N9012_SYSUPDDATE," _
                       & "N9012_DUMMY" _
                       & ") VALUES("
            ' From here the VALUES list repeats the insert path value for value; the only
            ' difference is SYSREGDATE near the end. A change to the columns, or to where any
            ' field comes from, has to be made in both copies.
            strSQL_INS = strSQL_INS & "'" & m_strHonkenId & "',"

            '登録日時
            strSQL_INS = strSQL_INS & "#" & dtmCreateDate & "#,"

            '連番
            strSQL_INS = strSQL_INS & "'" & NEAG00.FormatDate(1, "0000") & "',"
            '異動日付
            strValue = NEAG57_GetTYMD(NEA_GetValue(NEAG57_cboIDoYMDGG.Text, 2), NEAG57_cboIDoYMDYY.Text, NEAG57_cboIDoYMDMM.Text, NEAG57_cboIDoYMDDD.Text)
            ' The same date sources as on the insert path, so both paths store dates in one
            ' format.
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '異動事由
            strValue = NEA_GetValue(Tab31.NEAG57_cboIDoJiYu.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '異動事由名
            strValue = NEA_GetValue(Tab31.NEAG57_cboIDoJiYu.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '訂正年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(NEAG57_cboTeiSeiYMDGG.Text, 2), NEAG57_cboTeiSeiYMDYY.Text, _
                                          NEAG57_cboTeiSeiYMDMM.Text, NEAG57_cboTeiSeiYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '訂正区分
            strSQL_INS = strSQL_INS & "'" & NEAG57_GetTeiSeiKbn() & "',"

            ' The same quote doubling as on the insert path for the two number boxes and the kana
            ' name.
            strSQL_INS = strSQL_INS & "'" & Replace(NEAG57_txtKiSaiHKNNo.Text, "'", "''") & "',"
            strSQL_INS = strSQL_INS & "'" & Replace(NEAG57_txtHiHKNNo.Text, "'", "''") & "',"
            strSQL_INS = strSQL_INS & "'" & Replace(Tab31.NEAG57_txtHiHKNKaNa.Text, "'", "''") & "',"

            '生年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboBirthdayGG.Text, 2), Tab31.NEAG57_cboBirthdayYY.Text, _
                                    Tab31.NEAG57_cboBirthdayMM.Text, Tab31.NEAG57_cboBirthdayDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '性別
            strValue = NEA_GetValue(Tab31.NEAG57_cboSex.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '資格取得年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSKAKGetYMDGG.Text, 2), Tab31.NEAG57_cboSKAKGetYMDYY.Text, _
                                    Tab31.NEAG57_cboSKAKGetYMDMM.Text, Tab31.NEAG57_cboSKAKGetYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '資格喪失年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSKAKLosYMDGG.Text, 2), Tab31.NEAG57_cboSKAKLosYMDYY.Text, _
                                    Tab31.NEAG57_cboSKAKLosYMDMM.Text, Tab31.NEAG57_cboSKAKLosYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '老人保健市町村番号
            strSQL_INS = strSQL_INS & "NULL,"

            '老人保健受給者番号
            strSQL_INS = strSQL_INS & "NULL,"

            '申請種別
            strValue = NEA_GetValue(Tab31.NEAG57_cboSNSeiSBT.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab31.NEAG57_cboSNSeiSBT.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '変更申請区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboHNSNSeiKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab31.NEAG57_cboHNSNSeiKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '申請年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboSNSeiYMDGG.Text, 2), Tab31.NEAG57_cboSNSeiYMDYY.Text, _
                                    Tab31.NEAG57_cboSNSeiYMDMM.Text, Tab31.NEAG57_cboSNSeiYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '○申請時要介護状態区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboMYoKaiGKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '○申請時要介護状態名
            strValue = NEA_GetValue(Tab31.NEAG57_cboMYoKaiGKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '要介護状態区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboYoKaiGKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '要介護状態名
            strValue = NEA_GetValue(Tab31.NEAG57_cboYoKaiGKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '入居（所）開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboNyuKoStrYMDGG.Text, 2), Tab31.NEAG57_cboNyuKoStrYMDYY.Text, _
                                    Tab31.NEAG57_cboNyuKoStrYMDMM.Text, Tab31.NEAG57_cboNyuKoStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '入居（所）終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboNyuKoEndYMDGG.Text, 2), Tab31.NEAG57_cboNyuKoEndYMDYY.Text, _
                                    Tab31.NEAG57_cboNyuKoEndYMDMM.Text, Tab31.NEAG57_cboNyuKoEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '作成区分
            strValue = NEA_GetValue(Tab31.NEAG57_cboSaKuSeiKBN.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            '作成区分名
            strValue = NEA_GetValue(Tab31.NEAG57_cboSaKuSeiKBN.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '（作成）支援事業所整理番号
            strSQL_INS = strSQL_INS & "'" & Replace(Tab31.NEAG57_txtSienJGYSyoNo.Text, "'", "''") & "',"
            ' SIENJGYSYONAME stays NULL here as well.
            strSQL_INS = strSQL_INS & "NULL,"

            'サービス計画期間開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboKTKPLNStrYMDGG.Text, 2), Tab31.NEAG57_cboKTKPLNStrYMDYY.Text, _
                                    Tab31.NEAG57_cboKTKPLNStrYMDMM.Text, Tab31.NEAG57_cboKTKPLNStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            'サービス計画期間終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab31.NEAG57_cboKTKPLNEndYMDGG.Text, 2), Tab31.NEAG57_cboKTKPLNEndYMDYY.Text, _
                                    Tab31.NEAG57_cboKTKPLNEndYMDMM.Text, Tab31.NEAG57_cboKTKPLNEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '負担限度額（金額）
            strSQL_INS = strSQL_INS & "'" & Replace(Tab32.NEAG57_txtHMNGNDGK.Text, "'", "''") & "',"

            '負担限度額有効開始年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab32.NEAG57_cboHMNGNDStrYMDGG.Text, 2), Tab32.NEAG57_cboHMNGNDStrYMDYY.Text, _
                                    Tab32.NEAG57_cboHMNGNDStrYMDMM.Text, Tab32.NEAG57_cboHMNGNDStrYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            '負担限度額有効終了年月日
            strValue = NEAG57_GetTYMD(NEA_GetValue(Tab32.NEAG57_cboHMNGNDEndYMDGG.Text, 2), Tab32.NEAG57_cboHMNGNDEndYMDYY.Text, _
                                    Tab32.NEAG57_cboHMNGNDEndYMDMM.Text, Tab32.NEAG57_cboHMNGNDEndYMDDD.Text)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' Columns 38 to 40 are again NULL, as on the insert path.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            '公費負担者番号
            strValue = NEA_GetValue(Tab31.NEAG57_cboKoHiFTJGNum.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' The same run of 36 NULLs as above. It keeps KOHIFTJGNUM at position 41 and the
            ' service-use pair at 78 and 79.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            'サービス利用区分
            strValue = NEA_GetValue(Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text, 1)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"
            strValue = NEA_GetValue(Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text, 2)
            strSQL_INS = strSQL_INS & "'" & strValue & "',"

            ' 18 NULLs up to column 97. Further down, SYSREGDATE is copied, trimmed, from the
            ' N9012_SYSREGDATE field of the record in m_retNEAG57info. The rewritten row therefore
            ' keeps its first registration time while CREDATE and SYSUPDDATE take the new
            ' timestamp. That recordset must still be readable here; if reading it throws, the
            ' Catch block rolls back the delete.
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"
            strSQL_INS = strSQL_INS & "NULL,"

            '郵便番号
            strSQL_INS = strSQL_INS & "'" & Replace(Tab32.NEAG57_txtPostCode3Bit.Text & Tab32.NEAG57_txtPostCode4Bit.Text, "'", "''") & "',"

            '移送区分
            strSQL_INS = strSQL_INS & "'" & "0" & "',"
            '移送日
            strSQL_INS = strSQL_INS & "NULL,"
            '審査年月
            strSQL_INS = strSQL_INS & "NULL,"
            '媒体区分
            strSQL_INS = strSQL_INS & "'" & "1" & "',"
            'システムユーザID
            strSQL_INS = strSQL_INS & "'" & "NEA01" & "',"
            '登録処理日
            strSQL_INS = strSQL_INS & "#" & Trim(m_retNEAG57info.Fields("N9012_SYSREGDATE").Value) & "#,"
            '更新処理日
            strSQL_INS = strSQL_INS & "#" & dtmCreateDate & "#,"
            'ダミー
            strSQL_INS = strSQL_INS & "NULL)"

            'INSERT 文の実行
            g_objADOCn.Execute(strSQL_INS)
            ' The commit runs only after both statements have run, so the delete is not committed
            ' without its replacement row.
            g_objADOCn.CommitTrans()
            ' Cleared right after the commit so that a later exception, for example while closing
            ' the form, does not try to roll back a finished transaction.
            blnTrans = False
        End If

        ' Both successful paths meet here; every failure has already returned or jumped to the
        ' Catch block.
        Me.Cursor = Cursors.Default

        ' Written to the shared g_strChange only on success, before the form closes.
        g_strChange = "NEAG57"

        '画面を閉じる
        Me.Close()

        ' NEAG00 is made visible again once this form has been closed.
        NEAG00.Visible = True

        Catch ex As Exception
        ' Err.Number and Err.Description supply the code and reason of the caught exception for
        ' the dialog.
        strMsg = "NEAG57(NEAG57_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf _
                & vbCrLf & " Code=" & CStr(Err.Number) _
                & vbCrLf & " Reason=" & Err.Description
        ' A rewrite that failed between BeginTrans and CommitTrans undoes its delete.
        If blnTrans Then
            ' Cleared before RollbackTrans so the flag no longer reports an open transaction.
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If

        ' The cursor is reset before the dialog is shown. When the error came before Me.Close, the
        ' form stays open with its input for another attempt.
        Me.Cursor = Cursors.Default
        MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
