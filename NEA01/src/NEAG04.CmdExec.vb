Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the execute button in three stages: the input check chosen by the operation radio
    ''' buttons, at most one write to N9004_TEISEITBL, then closing this form and showing NEAG00.
    ''' When no stored row is being edited (m_strTblCreateDate empty) or m_strTranskbn is "1", one
    ''' statement runs through NEA_RequestQuery. When m_strTranskbn is "0", the stored row is
    ''' deleted and a fresh row inserted inside one transaction. With a creation date set and any
    ''' other m_strTranskbn, nothing is written, yet the closing steps still run. Every early exit
    ''' leaves the form open.
    ''' </summary>
    Private Sub NEAG04_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cmdExec.Click

        ' Receives the error number from NEA_RequestQuery when the insert-only path fails; it is
        ' read only in that failure message.
        Dim lngErrNumber As Integer
        ' Has three uses in turn: the check procedures' text shown after a failed check, the
        ' reason reported by NEA_RequestQuery, and finally the text built in Err_Renamed, which
        ' overwrites whatever it held.
        Dim strErrMessage As String
        ' Holds one statement at a time. In the correction path it first holds the delete and is
        ' then rebuilt from scratch for the insert, so the delete must be executed before the
        ' insert text is assigned.
        Dim strSql As String

        '入力チェック用
        Dim strSetFocusItem As String
        ' Result of whichever check procedure ran; False stops the method before any SQL is built.
        Dim blnResult As Boolean

        ' Taken once per click as the current time, formatted as yyyy/MM/dd HH:mm:ss and converted
        ' back with CDate. It is reused for CREDATE and SYSUPDDATE, and for SYSREGDATE on a new
        ' row, so those columns get the identical timestamp.
        Dim dtmNowDate As Date
        ' True only between BeginTrans and CommitTrans in the correction path. Err_Renamed reads
        ' it to decide whether to roll back, so it is set right after BeginTrans and cleared right
        ' after CommitTrans.
        Dim blnTrans As Boolean

        ' Both start empty on each click. After a failed check, strErrMessage is the text in the
        ' message box and strSetFocusItem is the item handed to NEAG04_ColorSet.
        strSetFocusItem = ""
        strErrMessage = ""

        ' From here, every runtime error jumps to Err_Renamed, including errors raised by
        ' g_objADOCn.Execute in the correction path. The handler shows a message and the method
        ' ends without closing the form.
        On Error GoTo Err_Renamed

        ' The cursor goes back to Default on every exit below: a failed check, a cancelled
        ' confirmation, a failed query, success and the error handler.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Runs before any check, whatever the outcome, while NEAG04_ColorSet runs only after a
        ' failed check, with the item that check reported.
        NEAG04_ColorReset()

        '操作区分のラジオボタンの状態によって入力チェック処理をかえる
        'ラジオボタンの状態をチェック
        '＜修正＞の場合
        If NEAG04_optSyuuSei.Checked = True Then
            ' The 修正 option selects NEAG04_InputSSCheck_Proc and the 削除 option selects
            ' NEAG04_InputSKCheck_Proc. When neither is checked, no check runs and the method goes
            ' straight to building SQL.
            blnResult = NEAG04_InputSSCheck_Proc(strSetFocusItem, strErrMessage)
            ' A failed check shows the gathered message, restores the cursor and passes the
            ' reported item to NEAG04_ColorSet before leaving, so no SQL is built or run.
            If blnResult = False Then
                MsgBox("入力された項目にエラーがあります。" & vbCrLf _
                     & vbCrLf _
                     & strErrMessage _
                     , MsgBoxStyle.Exclamation, Me.Text)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' Called after the message box closes, so the marking for the reported item is
                ' applied once the user has dismissed the error list.
                NEAG04_ColorSet(strSetFocusItem)
                Exit Sub
            End If
        Else
            ' Reached only when 修正 is not checked. On failure, the delete-mode check follows the
            ' same sequence as the correction check above.
            If NEAG04_optSaKuJyo.Checked = True Then
                blnResult = NEAG04_InputSKCheck_Proc(strSetFocusItem, strErrMessage)
                If blnResult = False Then
                    MsgBox("入力された項目にエラーがあります。" & vbCrLf _
                         & vbCrLf _
                         & strErrMessage _
                         , MsgBoxStyle.Exclamation, Me.Text)
                    ' Same exit as the correction check: cursor restored, item passed to
                    ' NEAG04_ColorSet, nothing written.
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    NEAG04_ColorSet(strSetFocusItem)
                    Exit Sub
                End If
            End If
        End If


        '処理を「修正」で行うか「削除」で行うかの判断
        '１．定精ＴＢＬのデータが無い場合の処理(新規登録)
        '２．定精ＴＢＬのデータが有った場合
        ' (1)処理区分がまだ行われていない状態であれば、ＳＱＬを作成
        ' (2)処理区分が「削除」のとき定精ＴＢＬより削除する
        ' (3)処理区分が「更新」から「修正」に変更されていれば定精ＴＢＬより削除し、
        '    また「修正」のＳＱＬを作成

        dtmNowDate = CDate(NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss"))

        ' Chooses between the insert-only path and the delete-and-reinsert path. Both operands of
        ' Or are evaluated. m_strTblCreateDate empty means no stored row is open, and
        ' m_strTranskbn "1" also lands here, so a stored row with that value is not deleted by
        ' this method.
        If (m_strTblCreateDate = "" Or m_strTranskbn = "1") Then
            '制度情報区分が「3:更新取消入力」か終端レコードの算出処理
            If g_intTeiseiInfKbn = 3 Then
                '***************************************************************
                ' 制度情報区分が「3(更新取消入力)」の場合
                '***************************************************************
                '①処理区分>「1:更新」の継承

                'INSERT処理
                blnMsgShowFlag = False
                ' blnMsgShowFlag is cleared just before this call, so a True value afterwards can
                ' come only from NEAG04_GetInsertSQL, and it triggers the confirmation below.
                strSql = NEAG04_GetInsertSQL()

                '上記ＳＱＬ関数内で、注意メッセージ表示フラグがＯＮの場合
                If blnMsgShowFlag = True Then
                    ' Cancel returns before NEA_RequestQuery runs, leaving the table untouched and
                    ' the form open for correction. OK falls through to the same execution step
                    ' the other insert branch uses.
                    If MessageBox.Show(
                        "被保険者番号、異動年月日、" &
                        "証記載保険者番号が変更されています。" & vbCrLf &
                        "このまま登録してもよろしいですか？",
                        Me.Text, MessageBoxButtons.OKCancel,
                        MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Cancel Then
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        ' Leaves without touching g_strChange or NEAG00, so the screen is exactly
                        ' as before the click apart from the check marking.
                        Exit Sub
                    End If
                End If
            Else
                '***************************************************************
                ' 制度情報区分が「3(更新取消入力)」以外以外の場合
                '***************************************************************
                '①定精ＴＢＬ登録（INSERT処理）

                strSql = "insert into N9004_TEISEITBL " &
                         "(N9004_HOKENSYANO," &
                         "N9004_CREDATE," &
                         "N9004_RECSEQ," &
                         "N9004_IDOYMD," &
                         "N9004_IDOJIYU," &
                         "N9004_IDOJIYUNM," &
                         "N9004_TEISEIYMD," &
                         "N9004_TEISEIKBN," &
                         "N9004_KISAIHKNNO," &
                         "N9004_HIHKNNO," &
                         "N9004_HIHKNKANA," &
                         "N9004_BIRTHDAY," &
                         "N9004_SEX," &
                         "N9004_SKAKGETYMD," &
                         "N9004_SKAKLOSYMD," &
                         "N9004_RJNSICYOSNNO," &
                         "N9004_RJNJUKYUNO," &
                         "N9004_SNSEISBT," &
                         "N9004_SNSEISBTNM," &
                         "N9004_HNSNSEIKBN," &
                         "N9004_HNSNSEIKBNNM," &
                         "N9004_SNSEIYMD," &
                         "N9004_MYOKAIGKBN," &
                         "N9004_MYOKAIGKBNNM," &
                         "N9004_YOKAIGKBN," &
                         "N9004_YOKAIGKBNNM," &
                         "N9004_NYUKOSTRYMD," &
                         "N9004_NYUKOENDYMD," &
                         "N9004_SAKUSEIKBN," &
                         "N9004_SAKUSEIKBNNM," &
                         "N9004_SIENJGYSYONO," &
                         "N9004_SIENJGYSYONAME," &
                         "N9004_KTKPLNSTRYMD," &
                         "N9004_KTKPLNENDYMD," &
                         "N9004_HMNGNDGK," &
                         "N9004_HMNGNDSTRYMD," &
                         "N9004_HMNGNDENDYMD," &
                         "N9004_TNKGNDGK," &
                         "N9004_TNKGNDSTRYMD," &
                         "N9004_TNKGNDENDYMD," &
                         "N9004_KOHIFTJGNUM," &
                         "N9004_SKNSTRYMD," &
                         "N9004_SKNENDYMD," &
                         "N9004_KYFDWNSTRYMD," &
                         "N9004_KYFDWNENDYMD," &
                         "N9004_GENSNSEIKBN," &
                         "N9004_GENSNSEIKBNNM," &
                         "N9004_RIYOKBN," &
                         "N9004_RIYOKBNNM," &
                         "N9004_RIYOKYFRIT," &
                         "N9004_RIYOSTRYMD," &
                         "N9004_RIYOENDYMD," &
                         "N9004_HYJNKBN," &
                         "N9004_HYJNKBNNM," &
                         "N9004_NFTNGK," &
                         "N9004_HYJNSTRYMD," &
                         "N9004_HYJNENDYMD," &
                         "N9004_TOKSINCHUKBN," &
                         "N9004_TOKSINCHUKBNNM," &
                         "N9004_TOKKAISAKBN," &
                         "N9004_TOKKAISAKBNNM," &
                         "N9004_TOKGENTAI," &
                         "N9004_TOKGENTAINM," &
                         "N9004_TOKSYOKUGENGAK," &
                         "N9004_TOKUNIKOGENGAK," &
                         "N9004_TOKUNIJUNGENGAK," &
                         "N9004_TOKJURTOKGENGAK," &
                         "N9004_TOKJURROUGENGAK," &
                         "N9004_TOKTATOGENGAK," &
                         "N9004_TOKSTRYMD," &
                         "N9004_TOKENDYMD," &
                         "N9004_FUKUKEIGENRT," &
                         "N9004_FUKUSTRYMD," &
                         "N9004_FUKUENDYMD," &
                         "N9004_SKBFKIGSVCUSE," &
                         "N9004_SKBFKIGSVCUSENM," &
                         "N9004_KOKIHKNNO," &
                         "N9004_KOKIHIHKNNO," &
                         "N9004_KNPHKNNO," &
                         "N9004_KNPHIHKNNO," &
                         "N9004_KNPKJNNO," &
                         "N9004_TRANSKBN," &
                         "N9004_TRANSDATE," &
                         "N9004_SINSAYM," &
                         "N9004_MEDIAKBN," &
                         "N9004_SYSUSERID," &
                         "N9004_SYSREGDATE," &
                         "N9004_SYSUPDDATE," &
                         "N9004_DUMMY," &
                         "N9004_YOBOUKBN," &
                         "N9004_YOBOUKBNNM," &
                         "N9004_YOBOUSTRYMD," &
                         "N9004_YOBOUENDYMD," &
                         "N9004_TOKSYOKUGENGAKTAN," &
                         "N9004_SIN2GENGAK," &
                         "N9004_SIN3GENGAK," &
                         "N9004_TOKUREITSKBN," &
                         "N9004_TOKUREITSKBNNM," &
                         "N9004_SISETUSZHKNNO," &
                         "N9004_TOKUREISTRYMD," &
                         "N9004_TOKUREIENDYMD," &
                         "N9004_NIWARISTRYMD," &
                         "N9004_NIWARIENDYMD," &
                         "N9004_SANWARISTRYMD," &
                         "N9004_SANWARIENDYMD," &
                         "N9004_POSTCODE" &
                         ") values ("

                ' Values are appended in exactly the order of the column list above, so adding or
                ' removing a column means changing both lists at the same position. The insurer
                ' key is m_strHonkenId, the same value the correction path uses in its delete
                ' condition.
                strSql = strSql & "'" & m_strHonkenId & "',"
                ' Concatenating dtmNowDate converts it with the current culture's date and time
                ' format inside # marks. The correction path instead builds its old-date literal
                ' with an explicit pattern.
                strSql = strSql & "#" & dtmNowDate & "#,"

                ' RECSEQ is the number 1 passed through NEAG00.FormatDate with the pattern 0000.
                ' Both insert statements in this method use the same call, so both paths write the
                ' same sequence value.
                strSql = strSql & "'" & NEAG00.FormatDate(1, "0000") & "',"

                ' Each date column is assembled by NEAG04_GetTYMD from four combos: the era
                ' combo's text passed through NEA_GetValue with 2, then the year, month and day
                ' texts as they stand. Every date below repeats this pattern, so a new date column
                ' needs all four combos and the surrounding quotes.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboIDoYMDGG.Text, 2),
                                                       NEAG04_cboIDoYMDYY.Text,
                                                       NEAG04_cboIDoYMDMM.Text,
                                                       NEAG04_cboIDoYMDDD.Text) & "',"

                ' One combo feeds two adjacent columns: NEA_GetValue with 1 goes to IDOJIYU and
                ' with 2 to IDOJIYUNM. The combo is fetched from Tab11 by its name string, so
                ' renaming the control also means changing this string.
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 2) & "',"

                ' The correction date, like the change date above, is read from combos on the form
                ' itself rather than from a tab page.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboTeiSeiYMDGG.Text, 2),
                                                   NEAG04_cboTeiSeiYMDYY.Text,
                                                   NEAG04_cboTeiSeiYMDMM.Text,
                                                   NEAG04_cboTeiSeiYMDDD.Text) & "',"

                ' TEISEIKBN is produced by NEAG04_GetTeiSeiKbn rather than read from a control
                ' here.
                strSql = strSql & "'" & NEAG04_GetTeiSeiKbn() & "',"

                ' Free-text boxes pass through NEAG04_SqlText, which doubles single quotes so a
                ' typed apostrophe stays inside the quoted literal. Values from combos and helper
                ' functions are concatenated as returned.
                strSql = strSql & "'" & NEAG04_SqlText(NEAG04_txtKiSaiHKNNo.Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(NEAG04_txtHiHKNNo.Text) & "',"
                ' The kana name box sits on Tab11, unlike the two number boxes above it, which
                ' belong to the form itself.
                strSql = strSql & "'" & NEAG04_SqlText(Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text) & "',"

                ' The birthday uses the same four-combo pattern, with all four combos on Tab11.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text) & "',"

                ' Only the first character of the sex combo is stored, so a text such as "2:女" is
                ' written as '2', and an empty combo writes ''.
                strSql = strSql & "'" & Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboSex").Text, 1) & "',"

                ' Qualification gain and loss dates follow; both are read from Tab11 combos and
                ' written even when left at their defaults.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text) & "',"

                ' These two numbers are read from Tab12 even though the neighbouring columns come
                ' from Tab11; the column order, not the tab, decides where each value goes.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text) & "',"

                ' Each code/name column pair reads the same combo twice, once with 1 and once with
                ' 2, so both columns always come from one selection.
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 2) & "',"

                ' Application date for the pairs just written, again built by NEAG04_GetTYMD from
                ' Tab11 combos.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text) & "',"

                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) & "',"

                ' Admission start and end dates, both from Tab11; they are stored as given, with
                ' no order check between them in this method.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text) & "',"

                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text) & "',"
                ' SIENJGYSYONAME is written as SQL null on every new row; only the office number
                ' from txtSienJGYSyoNo is stored.
                strSql = strSql & "null,"

                ' Plan start and end dates come from Tab11, while the limit amounts that follow
                ' switch to Tab12.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text) & "',"

                ' Amounts are written as quoted text, not number literals, so an empty box becomes
                ' '' rather than null or 0.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text) & "',"

                ' The second limit amount and its date range follow the same text-plus-two-dates
                ' layout as the first.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text) & "',"

                ' KOHIFTJGNUM keeps only the first character of the Tab11 combo, so a text such as
                ' "2:..." stores '2'.
                strSql = strSql & "'" & Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text, 1) & "',"

                ' Four date columns in a row from Tab12: two start/end ranges, each built from its
                ' own four combos.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text) & "',"
                ' Second of the Tab12 date ranges; its end value is followed directly by the
                ' GenSNSeiKBN code/name pair.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 2) & "',"
                ' The rate is quoted exactly as typed after escaping, so "90" becomes '90' and any
                ' formatting the user typed is kept.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text) & "',"
                ' Standard-burden code/name pair, then its amount text and its start and end
                ' dates, all from Tab12.
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text) & "',"
                ' Tab13 supplies this group: three code/name pairs, six amounts, then their start
                ' and end dates.
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text) & "',"
                ' Start and end dates for the Tab13 group above.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text) & "',"
                ' The rate text, then its own start and end dates, all from Tab13.
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text) & "',"
                ' SKBFKIGSVCUSE and its name come from a Tab12 combo even though they follow the
                ' Tab13 fields, again because the column list puts them here.
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 2) & "',"
                ' Five identifiers from Tab14 text boxes, each escaped on its own.
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text) & "',"
                ' The block from TRANSKBN to DUMMY is fixed for a new row: TRANSKBN '0', TRANSDATE
                ' null, SINSAYM and MEDIAKBN empty, SYSUSERID 'NEA01', both system dates set to
                ' this click's time and DUMMY empty. The correction path replaces some of these
                ' with values from g_N9004Tbl(0).
                strSql = strSql & "'0',"
                strSql = strSql & "null,"
                strSql = strSql & "'',"
                strSql = strSql & "'',"
                strSql = strSql & "'NEA01',"
                ' SYSREGDATE and SYSUPDDATE are equal on a new row; after a correction only
                ' SYSUPDDATE takes the new time.
                strSql = strSql & "#" & dtmNowDate & "#,"
                strSql = strSql & "#" & dtmNowDate & "#,"
                strSql = strSql & "'',"
                ' The prevention code/name pair and its dates come from Tab14.
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text) & "',"
                ' These three amounts are read from Tab13 but written after the Tab14 prevention
                ' fields, because that is where the column list places them.
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text) & "',"
                ' Special-case code/name pair, then the facility insurer number text from Tab14.
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text) & "',"
                ' This value ends without a trailing comma and the next line supplies the
                ' separator with its leading ",'". The Niwari and Sanwari pairs use the same
                ' style, so edits here must keep exactly one comma between values.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text) & "'"
                ' Niwari start and end dates, then Sanwari start and end dates, all from Tab14
                ' combos.
                strSql = strSql & ",'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text) & "'"
                strSql = strSql & ",'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text) & "'"

                ' The postcode is the three-digit box followed by the four-digit box, joined
                ' before escaping: "123" and "4567" become '1234567', and two empty boxes give ''.
                strSql = strSql & ",'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text & Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text) & "'"

                ' Closes the values list. The statement then runs below through NEA_RequestQuery,
                ' outside any transaction.
                strSql = strSql & ")"
            End If

            'Insert SQL実行
            If (NEA_RequestQuery(strSql, lngErrNumber, strErrMessage) = False) Then
                ' NEA_RequestQuery reports failure by returning False with a number and a reason,
                ' which this message shows. This path opens no transaction, so leaving here keeps
                ' g_strChange and the form as they were.
                MsgBox("SQL文の実行エラーが発生しました。" & vbCrLf _
                     & vbCrLf _
                     & " Code=" & CStr(lngErrNumber) & vbCrLf _
                     & " Reason=" & strErrMessage _
                     , MsgBoxStyle.Exclamation, Me.Text)

                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub

            End If
        Else
            ' Only m_strTranskbn "0" takes the delete-and-reinsert path. With a creation date set
            ' and any other value except "1", neither write runs and the method continues to the
            ' closing steps.
            If (m_strTranskbn = "0") Then
                ' The delete and the insert run in one transaction: a failing statement goes to
                ' Err_Renamed, which rolls it back and leaves the stored notice as it was.
                g_objADOCn.BeginTrans()
                ' Set immediately after BeginTrans so that the delete below, if it raises, is
                ' already covered by the rollback in Err_Renamed.
                blnTrans = True
                '②定精ＴＢＬ削除 
                '　（条件：被保険者番号、レコード作成年月日）
                strSql = "delete from N9004_TEISEITBL where "
                ' The delete is keyed by the insurer and the creation date of the row being
                ' edited, so it removes only rows with that exact pair.
                strSql = strSql & "N9004_HOKENSYANO=" & "'" & m_strHonkenId & "'"

                ' m_strTblCreateDate is reformatted with an explicit yyyy/MM/dd HH:mm:ss pattern
                ' inside # marks, so the condition compares both date and time.
                strSql = strSql + " and N9004_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

                '定精ＴＢＬ削除
                g_objADOCn.Execute(strSql)

                ' ①定精ＴＢＬへの登録（INSERT文）
                strSql = "insert into N9004_TEISEITBL (N9004_HOKENSYANO,N9004_CREDATE,N9004_RECSEQ,N9004_IDOYMD,N9004_IDOJIYU,N9004_IDOJIYUNM,N9004_TEISEIYMD,N9004_TEISEIKBN,N9004_KISAIHKNNO,N9004_HIHKNNO,N9004_HIHKNKANA,N9004_BIRTHDAY,N9004_SEX,N9004_SKAKGETYMD,N9004_SKAKLOSYMD,N9004_RJNSICYOSNNO,N9004_RJNJUKYUNO,N9004_SNSEISBT,N9004_SNSEISBTNM,N9004_HNSNSEIKBN,N9004_HNSNSEIKBNNM,N9004_SNSEIYMD,N9004_MYOKAIGKBN,N9004_MYOKAIGKBNNM,N9004_YOKAIGKBN,N9004_YOKAIGKBNNM,N9004_NYUKOSTRYMD,N9004_NYUKOENDYMD,N9004_SAKUSEIKBN,N9004_SAKUSEIKBNNM,N9004_SIENJGYSYONO,N9004_SIENJGYSYONAME,N9004_KTKPLNSTRYMD,N9004_KTKPLNENDYMD,N9004_HMNGNDGK,N9004_HMNGNDSTRYMD,N9004_HMNGNDENDYMD,N9004_TNKGNDGK,N9004_TNKGNDSTRYMD,N9004_TNKGNDENDYMD,N9004_KOHIFTJGNUM,N9004_SKNSTRYMD,N9004_SKNENDYMD,N9004_KYFDWNSTRYMD,N9004_KYFDWNENDYMD,N9004_GENSNSEIKBN,N9004_GENSNSEIKBNNM,N9004_RIYOKBN,N9004_RIYOKBNNM,N9004_RIYOKYFRIT,N9004_RIYOSTRYMD,N9004_RIYOENDYMD,N9004_HYJNKBN,N9004_HYJNKBNNM,N9004_NFTNGK,N9004_HYJNSTRYMD,N9004_HYJNENDYMD,N9004_TOKSINCHUKBN,N9004_TOKSINCHUKBNNM,N9004_TOKKAISAKBN,N9004_TOKKAISAKBNNM,N9004_TOKGENTAI,N9004_TOKGENTAINM,N9004_TOKSYOKUGENGAK,N9004_TOKUNIKOGENGAK,N9004_TOKUNIJUNGENGAK,N9004_TOKJURTOKGENGAK,N9004_TOKJURROUGENGAK,N9004_TOKTATOGENGAK,N9004_TOKSTRYMD,N9004_TOKENDYMD,N9004_FUKUKEIGENRT,N9004_FUKUSTRYMD,N9004_FUKUENDYMD,N9004_SKBFKIGSVCUSE,N9004_SKBFKIGSVCUSENM,N9004_KOKIHKNNO,N9004_KOKIHIHKNNO,N9004_KNPHKNNO,N9004_KNPHIHKNNO,N9004_KNPKJNNO,N9004_TRANSKBN,N9004_TRANSDATE,N9004_SINSAYM,N9004_MEDIAKBN,N9004_SYSUSERID,N9004_SYSREGDATE,N9004_SYSUPDDATE,N9004_DUMMY,N9004_YOBOUKBN,N9004_YOBOUKBNNM,N9004_YOBOUSTRYMD,N9004_YOBOUENDYMD,N9004_TOKSYOKUGENGAKTAN,N9004_SIN2GENGAK,N9004_SIN3GENGAK,N9004_TOKUREITSKBN,N9004_TOKUREITSKBNNM,N9004_SISETUSZHKNNO,N9004_TOKUREISTRYMD,N9004_TOKUREIENDYMD,N9004_NIWARISTRYMD,N9004_NIWARIENDYMD,N9004_SANWARISTRYMD,N9004_SANWARIENDYMD,N9004_POSTCODE) values ("
                ' The reinserted row takes this click's time as CREDATE, not m_strTblCreateDate,
                ' so after a correction the row is stored under a new creation date.
                strSql = strSql & "'" & m_strHonkenId & "',"
                strSql = strSql & "#" & dtmNowDate & "#,"
                strSql = strSql & "'" & NEAG00.FormatDate(1, "0000") & "',"
                ' From here to the five Tab14 identifiers, the values match the new-row insert
                ' field for field; only the system block further down differs.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboIDoYMDGG.Text, 2),
                                                       NEAG04_cboIDoYMDYY.Text,
                                                       NEAG04_cboIDoYMDMM.Text,
                                                       NEAG04_cboIDoYMDDD.Text) & "',"

                ' As in the new-row insert, the change reason combo feeds both the code column and
                ' the name column.
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 2) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboTeiSeiYMDGG.Text, 2),
                                                   NEAG04_cboTeiSeiYMDYY.Text,
                                                   NEAG04_cboTeiSeiYMDMM.Text,
                                                   NEAG04_cboTeiSeiYMDDD.Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTeiSeiKbn() & "',"

                strSql = strSql & "'" & NEAG04_SqlText(NEAG04_txtKiSaiHKNNo.Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(NEAG04_txtHiHKNNo.Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text) & "',"

                ' Birthday and the two qualification dates follow, in the same order and from the
                ' same Tab11 combos as the new-row insert.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text) & "',"

                strSql = strSql & "'" & Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboSex").Text, 1) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text) & "',"
                ' The same two Tab12 numbers as the new-row insert, at the same position.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text) & "',"

                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 2) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text) & "',"
                ' Four code/name columns from two Tab11 combos, each combo read once with 1 and
                ' once with 2.
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text) & "',"
                ' As in the new-row insert, the office name column is set to null, so a correction
                ' does not keep a name stored earlier.
                strSql = strSql & "null,"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text, 2),
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text,
                                                       Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text) & "',"
                ' The amounts stay quoted text here too, so a corrected row stores '' for an empty
                ' box, exactly like a new row.
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text) & "',"

                ' First character of the Tab11 combo, as in the new-row insert.
                strSql = strSql & "'" & Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text, 1) & "',"

                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text) & "',"
                ' Code/name pairs and the rate from Tab12 follow in the new-row order.
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text, 2),
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text,
                                                       Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text) & "',"
                ' The Tab13 group of three pairs, six amounts and their dates is repeated
                ' unchanged from the new-row insert.
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 2) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text) & "',"
                ' The rate and its dates, then the Tab12 combo pair, in the same order as the
                ' new-row insert.
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text, 2),
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text,
                                                       Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text) & "',"

                ' Same Tab12 combo as the new-row insert, placed after the Tab13 fields by the
                ' column list.
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 2) & "',"

                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text) & "',"

                ' TRANSKBN goes back to '0' on every correction, whatever the stored row held.
                strSql = strSql & "'0',"
                ' An empty stored transfer date becomes SQL null; otherwise it is rewritten as a #
                ' literal carrying date and time, so a corrected row keeps its earlier transfer
                ' date.
                If g_N9004Tbl(0).strTblTransDate = "" Then
                    strSql = strSql & "null,"
                Else
                    strSql = strSql & "#" & NEAG00.FormatDate(g_N9004Tbl(0).strTblTransDate, "yyyy/MM/dd HH:mm:ss") & "#,"
                End If

                ' SINSAYM and MEDIAKBN are copied from g_N9004Tbl(0) unchanged, so a correction
                ' keeps the stored values instead of the empty text a new row gets.
                strSql = strSql & "'" & g_N9004Tbl(0).strTblSinsaym & "',"
                strSql = strSql & "'" & g_N9004Tbl(0).strTblMediaKBN & "',"

                ' SYSUSERID is 'NEA01' on both paths.
                strSql = strSql & "'NEA01',"

                ' SYSREGDATE keeps the stored registration time from g_N9004Tbl(0), while
                ' SYSUPDDATE gets this click's time, so the registration time survives the delete
                ' and reinsert.
                strSql = strSql & "#" & NEAG00.FormatDate(g_N9004Tbl(0).datTblSysRegDate, "yyyy/MM/dd HH:mm:ss") & "#,"
                strSql = strSql & "#" & dtmNowDate & "#,"
                ' DUMMY is written as empty text, as on a new row.
                strSql = strSql & "'',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 2) & "',"
                ' The prevention pair, its dates and the three Tab13 amounts follow the same order
                ' as the new-row insert.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 1) & "',"
                strSql = strSql & "'" & NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 2) & "',"
                strSql = strSql & "'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text) & "',"
                ' The special-case dates end without a trailing comma; the following lines open
                ' with ",'", matching the new-row insert.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text) & "'"
                strSql = strSql & ",'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text, 2),
                                                        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text,
                                                        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text,
                                                        Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text) & "',"
                ' Niwari end date, likewise closed without a comma so that the next value's
                ' leading comma separates them.
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text) & "'"
                ' Sanwari start and end dates from Tab14, in the same form as the new-row insert.
                strSql = strSql & ",'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text) & "',"
                strSql = strSql & "'" & NEAG04_GetTYMD(NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text, 2),
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text,
                                                       Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text) & "'"
                ' The postcode is joined from the two boxes and escaped as one string, exactly as
                ' on a new row.
                strSql = strSql & ",'" & NEAG04_SqlText(Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text & Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text) & "'"

                strSql = strSql & ")"

                'Insert SQL実行
                g_objADOCn.Execute(strSql)
                ' Reached only when both Execute calls returned without raising, so the delete is
                ' kept only together with its replacement row.
                g_objADOCn.CommitTrans()
                ' Cleared right after the commit, so an error in the closing steps does not lead
                ' Err_Renamed to call RollbackTrans with no open transaction.
                blnTrans = False

            End If
        End If

        ' Success path, also reached when no write ran because m_strTranskbn matched neither "0"
        ' nor "1".
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' GAMEN_ID is appended to g_strChange after every run that reaches this point, so repeated
        ' runs append it again each time.
        g_strChange = g_strChange & GAMEN_ID

        ' Close comes before NEAG00 is made visible; the remaining lines still run after Close
        ' returns.
        Me.Close()

        NEAG00.Visible = True
        Exit Sub

' The handler has no Resume: after the message the method ends, the cursor is back to Default, and
' the form stays open with its inputs.
Err_Renamed:
        ' strErrMessage is overwritten here, so any earlier text from a check or NEA_RequestQuery
        ' is not shown; the message carries Err.Number and Err.Description.
        strErrMessage = "NEAG04(NEAG04_cmdExec_Click関数)で" _
                         & "エラーが発生しました。" & vbCrLf _
                         & vbCrLf _
                         & " Code=" & CStr(Err.Number) & vbCrLf _
                         & " Reason=" & Err.Description
        ' Only a failure between BeginTrans and CommitTrans rolls back; the flag is cleared before
        ' RollbackTrans is called.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(strErrMessage, MsgBoxStyle.Critical, Me.Text)

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal: "it's" becomes
    ''' "it''s", and text without quotes comes back unchanged. Both insert statements use it for
    ''' every text-box value.
    ''' </summary>
    Private Function NEAG04_SqlText(ByVal strValue As String) As String
        Return Microsoft.VisualBasic.Replace(strValue, "'", "''")
    End Function
End Class
