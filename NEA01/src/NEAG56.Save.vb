' Writes one row of N9011_HIHGSIDOTBL when the execute button is clicked, using what the user
' entered on this form and on its two tab containers, Tab21 and Tab22. The steps run in a fixed
' order. First the background colours are reset. Then NEAG56_InputCheck validates the input and
' fills strColor for NEAG56_ColorSet. Then one timestamp is taken, and m_strTranskbn and
' m_strTblCreateDate choose between a plain insert and a delete followed by an insert under
' g_objADOCn's transaction. Both SQL statements are built as literal text with values quoted
' inline, so the value list must match the 107-name column list position for position. Option
' Strict Off lets the timestamp pass between String and Date implicitly.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Imports System.Runtime.InteropServices
Imports GrapeCity.Spreadsheet
Imports GrapeCity.Spreadsheet.Data

Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the change entry for m_strHonkenId to N9011_HIHGSIDOTBL once the input check passes. A
    ''' new entry is only inserted. Otherwise the stored entry keyed by m_strTblCreateDate is
    ''' deleted and a fresh row is inserted, both in one transaction, so a failure of either leaves
    ''' the stored entry as it was. Every failure shows a message and leaves this form open; only
    ''' full success closes it and shows NEAG00 again.
    ''' </summary>
    Private Sub NEAG56_cmdExec_Click() Handles NEAG56_cmdExec.Click

        Dim lngRtn As Integer                           'DBコネクト用関数への戻り値 
        Dim strSQL As String                            'SQL分格納
        ' Collects message text from three sources: NEAG56_InputCheck, NEA_RequestQuery and the
        ' Catch block, which overwrites it with the exception details before showing it.
        Dim strErrInfo As String
        Dim datLogTime As Date
        ' Holds the DELETE statement of the replace path, kept apart from strSQL, which holds the
        ' INSERT run after it in the same transaction.
        Dim strUpDate As String
        Dim blnRet As Boolean                           '関数戻り値
        ' Filled by NEAG56_InputCheck alongside strErrInfo and handed unchanged to
        ' NEAG56_ColorSet, so those two calls must agree on its format.
        Dim strColor As String                          '色指定用
        ' Reused for each converted field value just before it is quoted into strSQL; each
        ' assignment overwrites the previous field's value.
        Dim strValue As String
        ' Not set among the initial values below. As a VB local it starts False, so the Catch
        ' block rolls back only once BeginTrans has been reached and CommitTrans has not.
        Dim blnTrans As Boolean                         'トランザクション中
        lngRtn = 0
        strErrInfo = String.Empty
        datLogTime = Nothing
        strSQL = String.Empty
        strUpDate = String.Empty
        blnRet = False
        strColor = String.Empty
        strValue = String.Empty

        ' Statement failures surface in two ways: the insert path checks the Boolean from
        ' NEA_RequestQuery, while the replace path calls g_objADOCn.Execute directly and relies on
        ' a raised error reaching the Catch block.
        Try
            ' Every way out of this method puts the cursor back: the three early Exit Sub paths,
            ' the success path and the Catch block. A new exit path needs the same reset.
            Me.Cursor = Cursors.WaitCursor  'マウスカーソルを砂時計にする

            '背景色をクリア
            If Not NEAG56_AllCtrlSet(Me, ProcessType.BackColorReset) Then
                ' A failed colour reset ends the click without any message to the user.
                Me.Cursor = Cursors.Default  'マウスカーソルを元に戻す
                Exit Sub
            End If
            'チェック処理呼び出し
            blnRet = NEAG56_InputCheck(strColor, strErrInfo)
            ' When the check fails but leaves strErrInfo empty, the method returns with no message
            ' and no highlighting; only a non-empty strErrInfo triggers both.
            If blnRet = False Then
                If strErrInfo <> "" Then
                    MessageBox.Show("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strErrInfo, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Highlighting runs after the message box closes and after the colour reset
                    ' above, so the marked colours come only from this check's result.
                    Call NEAG56_ColorSet(strColor)
                End If
                Me.Cursor = Cursors.Default  'マウスカーソルを元に戻す
                Exit Sub
            End If

            ' DateTime.Now is turned into text to whole seconds and then, under Option Strict Off,
            ' converted back to Date on assignment, which drops fractions of a second: a click at
            ' 10:15:30.742 stores 10:15:30. The same value becomes the row's N9011_CREDATE and
            ' N9011_SYSUPDDATE, and in the plain insert also N9011_SYSREGDATE.
            datLogTime = DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

            'ヘッダー履歴_障害理由別該当者管理テーブルに未、SQL更新する場合
            If (m_strTranskbn = "0" And m_strTblCreateDate = "") Or (m_strTranskbn = "1" And m_strTblCreateDate <> "") Then
                ' This path runs when m_strTranskbn is "0" with no stored creation date, or "1"
                ' with one. Every other combination, including any other m_strTranskbn value, goes
                ' to the replace path in the Else. Values are appended in the exact order of this
                ' 107-name column list. Adding or moving a column means editing the value lines
                ' below, and the same list in the Else, at the matching position.
                strSQL = "INSERT INTO N9011_HIHGSIDOTBL(N9011_FUKUSJMSNO,N9011_CREDATE," & _
                    "N9011_RECSEQ,N9011_IDOYMD,N9011_IDOKBNCD,N9011_IDOJIYU,N9011_IDOJIYUNM," & _
                    "N9011_KISAIHKNNO,N9011_HIHKNNO,N9011_HIHKNKANA,N9011_BIRTHDAY," & _
                    "N9011_SEX,N9011_SKAKGETYMD,N9011_SKAKLOSYMD," & _
                    "N9011_RJNSICYOSNNO,N9011_RJNJUKYUNO,N9011_KOHIFTNNO,N9011_KOUIKIRAHKNNO," & _
                    "N9011_SNSEISBT,N9011_SNSEISBTNM,N9011_HNSNSEIKBN,N9011_HNSNSEIKBNNM,N9011_SNSEIYMD," & _
                    "N9011_MYOKAIGKBN,N9011_MYOKAIGKBNNM,N9011_YOKAIGKBN,N9011_YOKAIGKBNNM," & _
                    "N9011_NYUKOSTRYMD,N9011_NYUKOENDYMD," & _
                    "N9011_SAKUSEIKBN,N9011_SAKUSEIKBNNM,N9011_SIENJGYSYONO,N9011_SIENJGYSYONAME," & _
                    "N9011_KTKPLNSTRYMD,N9011_KTKPLNENDYMD," & _
                    "N9011_HMNGNDGK,N9011_HMNGNDSTRYMD,N9011_HMNGNDENDYMD," & _
                    "N9011_TNKGNDGK,N9011_TNKGNDSTRYMD,N9011_TNKGNDENDYMD,N9011_KOHIFTJGNUM," & _
                    "N9011_SKNSTRYMD,N9011_SKNENDYMD,N9011_KYFDWNSTRYMD,N9011_KYFDWNENDYMD," & _
                    "N9011_GENSNSEIKBN,N9011_GENSNSEIKBNNM,N9011_RIYOKBN,N9011_RIYOKBNNM," & _
                    "N9011_RIYOKYFRIT,N9011_RIYOSTRYMD,N9011_RIYOENDYMD,N9011_HYJNKBN,N9011_HYJNKBNNM," & _
                    "N9011_NFTNGK,N9011_HYJNSTRYMD,N9011_HYJNENDYMD,N9011_TOKSINCHUKBN,N9011_TOKSINCHUKBNNM," & _
                    "N9011_TOKKAISAKBN,N9011_TOKKAISAKBNNM,N9011_TOKGENTAI,N9011_TOKGENTAINM," & _
                    "N9011_TOKSYOKUGENGAK,N9011_TOKUNIKOGENGAK,N9011_TOKUNIJUNGENGAK," & _
                    "N9011_TOKJURTOKGENGAK,N9011_TOKJURROUGENGAK,N9011_TOKTATOGENGAK," & _
                    "N9011_SIN1GENGAK,N9011_SIN2GENGAK,N9011_SIN3GENGAK,N9011_TOKSTRYMD," & _
                    "N9011_TOKENDYMD,N9011_FUKUKEIGENRT,N9011_FUKUSTRYMD,N9011_FUKUENDYMD," & _
                    "N9011_SKBFKIGSVCUSE,N9011_SKBFKIGSVCUSENM,N9011_KOKIHKNNO,N9011_KOKIHIHKNNO," & _
                    "N9011_KNPHKNNO,N9011_KNPHIHKNNO,N9011_KNPKJNNO,N9011_YOBOUKBN,N9011_YOBOUKBNNM," & _
                    "N9011_YOBOUSTRYMD,N9011_YOBOUENDYMD,N9011_TOKUREITSKBN,N9011_TOKUREITSKBNNM," & _
                    "N9011_SISETUSZHKNNO,N9011_TOKUREISTRYMD,N9011_TOKUREIENDYMD," & _
                    "N9011_NIWARISTRYMD,N9011_NIWARIENDYMD,N9011_SANWARISTRYMD,N9011_SANWARIENDYMD," & _
                    "N9011_POSTCODE,N9011_TRANSKBN,N9011_TRANSDATE,N9011_SINSAYM,N9011_MEDIAKBN," & _
                    "N9011_SYSUSERID,N9011_SYSREGDATE,N9011_SYSUPDDATE,N9011_DUMMY) VALUES("


                'キーコード：本券管理ID
                strSQL = strSQL & "'" & Replace(m_strHonkenId, "'", "''") & "',"
                'キーコード：データ作成日
                strSQL = strSQL & "#" & datLogTime & "#,"
                'キーコード：レコード連番
                strSQL = strSQL & "'" & NEAG00.FormatDate(1, "0000") & "',"

                '異動年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(NEAG56_cboIDoYMDGG.Text, 2), NEAG56_cboIDoYMDYY.Text, NEAG56_cboIDoYMDMM.Text, NEAG56_cboIDoYMDDD.Text)
                ' NEAG56_GetTYMD combines the index-2 value of the GG combo with the YY, MM and DD
                ' combo texts into one date string; every ...YMD column below is filled this way.
                ' Doubling each single quote keeps the text inside one SQL string literal; for
                ' example a'b becomes 'a''b'.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboIdouKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動事由コード
                strValue = NEA_GetValue(Tab21.NEAG56_cboIDoJiYu.Text, 1)
                ' Index 1 and index 2 of the same combo text fill N9011_IDOJIYU and
                ' N9011_IDOJIYUNM; every code-and-name column pair below follows this pairing.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動事由名称
                strValue = NEA_GetValue(Tab21.NEAG56_cboIDoJiYu.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Column 8, N9011_KISAIHKNNO, comes straight from the text box with only its
                ' quotes doubled; text boxes are quoted as typed, without the NEA_GetValue step
                ' the combos go through.
                strSQL = strSQL & "'" & Replace(NEAG56_txtKiSaiHKNNo.Text, "'", "''") & "',"
                '新被保険者証記号番号
                strSQL = strSQL & "'" & Replace(NEAG56_txtHiHKNNo.Text, "'", "''") & "',"
                '被保険者氏名（カナ）
                strSQL = strSQL & "'" & Replace(Tab21.NEAG56_txtHiHKNKaNa.Text, "'", "''") & "',"
                '生年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboBirthdayGG.Text, 2), Tab21.NEAG56_cboBirthdayYY.Text, Tab21.NEAG56_cboBirthdayMM.Text, Tab21.NEAG56_cboBirthdayDD.Text)
                ' Column 11, N9011_BIRTHDAY, is built from the Tab21 birthday combos in the same
                ' way as the date above.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '性別
                strValue = NEA_GetValue(Tab21.NEAG56_cboSex.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '資格取得年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSKAKGetYMDGG.Text, 2), Tab21.NEAG56_cboSKAKGetYMDYY.Text, Tab21.NEAG56_cboSKAKGetYMDMM.Text, Tab21.NEAG56_cboSKAKGetYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '資格喪失年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSKAKLosYMDGG.Text, 2), Tab21.NEAG56_cboSKAKLosYMDYY.Text, Tab21.NEAG56_cboSKAKLosYMDMM.Text, Tab21.NEAG56_cboSKAKLosYMDDD.Text)
                ' Column 14, N9011_SKAKLOSYMD, is the last value before the first fixed NULLs.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Columns 15 and 16, N9011_RJNSICYOSNNO and N9011_RJNJUKYUNO, are always written
                ' as NULL from this form.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                '公費負担者番号
                strSQL = strSQL & "'" & Replace(NEAG56_txtKouhiFutanNo.Text, "'", "''") & "',"
                '後期高齢被保険者番号
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtKouikiHIHKNNo.Text, "'", "''") & "',"

                '申請種別
                strValue = NEA_GetValue(Tab21.NEAG56_cboSNSeiSBT.Text, 1)
                ' Columns 19 to 23: N9011_SNSEISBT and its NM, N9011_HNSNSEIKBN and its NM, then
                ' N9011_SNSEIYMD.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboSNSeiSBT.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '変更申請区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboHNSNSeiKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboHNSNSeiKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '申請年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSNSeiYMDGG.Text, 2), Tab21.NEAG56_cboSNSeiYMDYY.Text, Tab21.NEAG56_cboSNSeiYMDMM.Text, Tab21.NEAG56_cboSNSeiYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Columns 24 and 25, N9011_MYOKAIGKBN and N9011_MYOKAIGKBNNM, come from
                ' cboMYoKaiGKBN with indexes 1 and 2.
                strValue = NEA_GetValue(Tab21.NEAG56_cboMYoKaiGKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboMYoKaiGKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '要介護区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboYoKaiGKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboYoKaiGKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Columns 28 and 29 take the start and end dates from the NyuKoStr and NyuKoEnd
                ' combo sets.
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboNyuKoStrYMDGG.Text, 2), Tab21.NEAG56_cboNyuKoStrYMDYY.Text, Tab21.NEAG56_cboNyuKoStrYMDMM.Text, Tab21.NEAG56_cboNyuKoStrYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboNyuKoEndYMDGG.Text, 2), Tab21.NEAG56_cboNyuKoEndYMDYY.Text, Tab21.NEAG56_cboNyuKoEndYMDMM.Text, Tab21.NEAG56_cboNyuKoEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '作成区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboSaKuSeiKBN.Text, 1)
                ' Columns 30 and 31 are the SaKuSei code and name. Column 32 is the text of
                ' txtSienJGYSyoNo, and column 33, N9011_SIENJGYSYONAME, is written as NULL.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboSaKuSeiKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '支援事業所番号
                strSQL = strSQL & "'" & Replace(Tab21.NEAG56_txtSienJGYSyoNo.Text, "'", "''") & "',"
                '支援事業所名称
                strSQL = strSQL & "NULL" & ","
                '計画作成開始年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboKTKPLNStrYMDGG.Text, 2), Tab21.NEAG56_cboKTKPLNStrYMDYY.Text, Tab21.NEAG56_cboKTKPLNStrYMDMM.Text, Tab21.NEAG56_cboKTKPLNStrYMDDD.Text)
                ' Columns 34 and 35, the KTKPLN start and end dates, both go through
                ' NEAG56_GetTYMD.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '計画作成終了年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboKTKPLNEndYMDGG.Text, 2), Tab21.NEAG56_cboKTKPLNEndYMDYY.Text, Tab21.NEAG56_cboKTKPLNEndYMDMM.Text, Tab21.NEAG56_cboKTKPLNEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Column 36, N9011_HMNGNDGK, goes in as a quoted string of the box's text; its
                ' start and end dates follow in columns 37 and 38.
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtHMNGNDGK.Text, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab22.NEAG56_cboHMNGNDStrYMDGG.Text, 2), Tab22.NEAG56_cboHMNGNDStrYMDYY.Text, Tab22.NEAG56_cboHMNGNDStrYMDMM.Text, Tab22.NEAG56_cboHMNGNDStrYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab22.NEAG56_cboHMNGNDEndYMDGG.Text, 2), Tab22.NEAG56_cboHMNGNDEndYMDYY.Text, Tab22.NEAG56_cboHMNGNDEndYMDMM.Text, Tab22.NEAG56_cboHMNGNDEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Columns 39 to 41, the N9011_TNKGND amount and its two dates, are NULL.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                ' Column 42, N9011_KOHIFTJGNUM, takes only the index-1 value of its combo and has
                ' no name column beside it.
                strValue = NEA_GetValue(Tab21.NEAG56_cboKoHiFTJGNum.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' These 36 NULLs fill columns 43 to 78, from N9011_SKNSTRYMD to N9011_FUKUENDYMD.
                ' A miscount shifts every later value into the wrong column, and a value count
                ' different from the 107 names makes the INSERT fail.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                '小規模居宅サービス利用
                strValue = NEA_GetValue(Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text, 1)
                ' Columns 79 and 80, N9011_SKBFKIGSVCUSE and its NM, come from the Tab22 combo
                ' with indexes 1 and 2.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' These 18 NULLs fill columns 81 to 98, N9011_KOKIHKNNO to N9011_SANWARIENDYMD;
                ' the joined postcode that follows is column 99.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","


                '郵便番号
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtPostCode3Bit.Text & Tab22.NEAG56_txtPostCode4Bit.Text, "'", "''") & "',"
                '取込区分（未取込）
                strSQL = strSQL & "'0',"
                '取込日時
                strSQL = strSQL & "NULL" & ","
                '診査年月
                strSQL = strSQL & "NULL" & ","
                '媒体区分
                strSQL = strSQL & "'1',"
                'ログインユーザーID
                strSQL = strSQL & "'NEA01',"
                ' 登録日時
                strSQL = strSQL & "#" & datLogTime & "#,"
                ' 更新日時
                strSQL = strSQL & "#" & datLogTime & "#,"
                'ダミー
                strSQL = strSQL & "NULL" & ")"

                'SQL文実行
                blnRet = NEA_RequestQuery(strSQL, lngRtn, strErrInfo)

                '処理の失敗
                If blnRet = False Then
                    ' No transaction is open in this path, so the only cleanup is the message and
                    ' the cursor reset. The form stays open with its input, and a later click
                    ' builds the statement again with a new timestamp.
                    MessageBox.Show("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf & strErrInfo, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.Cursor = Cursors.Default  'マウスカーソルを元に戻す
                    Exit Sub
                End If

            Else
                'DBから一旦削除
                strUpDate = "DELETE FROM N9011_HIHGSIDOTBL WHERE N9011_FUKUSJMSNO = '" & Replace(m_strHonkenId, "'", "''") & "' AND "
                ' The old row is matched on both the id and the stored creation date passed
                ' through NEAG00.FormatDate, so rows for the same id with another N9011_CREDATE
                ' are left untouched.
                strUpDate = strUpDate & "N9011_CREDATE = #" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
                ' The replacement row gets datLogTime as its creation date, which is a key
                ' different from the old one. Without this delete, the old row would stay beside
                ' the new one.
                ' The delete and the insert below run in one transaction: a failing statement (or
                ' anything else that throws before the commit) goes to the Catch, which rolls it
                ' back and leaves the stored entry as it was.
                g_objADOCn.BeginTrans()
                ' Set right after BeginTrans so that a raised error from either Execute is rolled
                ' back. If BeginTrans itself throws, the flag stays False and the Catch makes no
                ' rollback call.
                blnTrans = True
                ' ADO reports a failed statement by raising an error, which lands in the Catch;
                ' unlike the insert path, there is no Boolean check here.
                g_objADOCn.Execute(strUpDate)

                'ヘッダー履歴_該当者管理テーブルに更新する場合
                strSQL = "INSERT INTO N9011_HIHGSIDOTBL(N9011_FUKUSJMSNO,N9011_CREDATE," & _
                    "N9011_RECSEQ,N9011_IDOYMD,N9011_IDOKBNCD,N9011_IDOJIYU,N9011_IDOJIYUNM," & _
                    "N9011_KISAIHKNNO,N9011_HIHKNNO,N9011_HIHKNKANA,N9011_BIRTHDAY," & _
                    "N9011_SEX,N9011_SKAKGETYMD,N9011_SKAKLOSYMD," & _
                    "N9011_RJNSICYOSNNO,N9011_RJNJUKYUNO,N9011_KOHIFTNNO,N9011_KOUIKIRAHKNNO," & _
                    "N9011_SNSEISBT,N9011_SNSEISBTNM,N9011_HNSNSEIKBN,N9011_HNSNSEIKBNNM,N9011_SNSEIYMD," & _
                    "N9011_MYOKAIGKBN,N9011_MYOKAIGKBNNM,N9011_YOKAIGKBN,N9011_YOKAIGKBNNM," & _
                    "N9011_NYUKOSTRYMD,N9011_NYUKOENDYMD," & _
                    "N9011_SAKUSEIKBN,N9011_SAKUSEIKBNNM,N9011_SIENJGYSYONO,N9011_SIENJGYSYONAME," & _
                    "N9011_KTKPLNSTRYMD,N9011_KTKPLNENDYMD," & _
                    "N9011_HMNGNDGK,N9011_HMNGNDSTRYMD,N9011_HMNGNDENDYMD," & _
                    "N9011_TNKGNDGK,N9011_TNKGNDSTRYMD,N9011_TNKGNDENDYMD,N9011_KOHIFTJGNUM," & _
                    "N9011_SKNSTRYMD,N9011_SKNENDYMD,N9011_KYFDWNSTRYMD,N9011_KYFDWNENDYMD," & _
                    "N9011_GENSNSEIKBN,N9011_GENSNSEIKBNNM,N9011_RIYOKBN,N9011_RIYOKBNNM," & _
                    "N9011_RIYOKYFRIT,N9011_RIYOSTRYMD,N9011_RIYOENDYMD,N9011_HYJNKBN,N9011_HYJNKBNNM," & _
                    "N9011_NFTNGK,N9011_HYJNSTRYMD,N9011_HYJNENDYMD,N9011_TOKSINCHUKBN,N9011_TOKSINCHUKBNNM," & _
                    "N9011_TOKKAISAKBN,N9011_TOKKAISAKBNNM,N9011_TOKGENTAI,N9011_TOKGENTAINM," & _
                    "N9011_TOKSYOKUGENGAK,N9011_TOKUNIKOGENGAK,N9011_TOKUNIJUNGENGAK," & _
                    "N9011_TOKJURTOKGENGAK,N9011_TOKJURROUGENGAK,N9011_TOKTATOGENGAK," & _
                    "N9011_SIN1GENGAK,N9011_SIN2GENGAK,N9011_SIN3GENGAK,N9011_TOKSTRYMD," & _
                    "N9011_TOKENDYMD,N9011_FUKUKEIGENRT,N9011_FUKUSTRYMD,N9011_FUKUENDYMD," & _
                    "N9011_SKBFKIGSVCUSE,N9011_SKBFKIGSVCUSENM,N9011_KOKIHKNNO,N9011_KOKIHIHKNNO," & _
                    "N9011_KNPHKNNO,N9011_KNPHIHKNNO,N9011_KNPKJNNO,N9011_YOBOUKBN,N9011_YOBOUKBNNM," & _
                    "N9011_YOBOUSTRYMD,N9011_YOBOUENDYMD,N9011_TOKUREITSKBN,N9011_TOKUREITSKBNNM," & _
                    "N9011_SISETUSZHKNNO,N9011_TOKUREISTRYMD,N9011_TOKUREIENDYMD," & _
                    "N9011_NIWARISTRYMD,N9011_NIWARIENDYMD,N9011_SANWARISTRYMD,N9011_SANWARIENDYMD," & _
                    "N9011_POSTCODE,N9011_TRANSKBN,N9011_TRANSDATE,N9011_SINSAYM,N9011_MEDIAKBN," & _
                    "N9011_SYSUSERID,N9011_SYSREGDATE,N9011_SYSUPDDATE,N9011_DUMMY) VALUES("

                '本券管理ID
                strSQL = strSQL & "'" & Replace(m_strHonkenId, "'", "''") & "',"
                '作成日
                strSQL = strSQL & "#" & datLogTime & "#,"
                '連番0001固定
                strSQL = strSQL & "'" & NEAG00.FormatDate(1, "0000") & "',"
                '異動年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(NEAG56_cboIDoYMDGG.Text, 2), NEAG56_cboIDoYMDYY.Text, NEAG56_cboIDoYMDMM.Text, NEAG56_cboIDoYMDDD.Text)
                ' From here to the postcode the values are identical to the plain-insert path,
                ' position for position, so both copies must change together.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboIdouKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動事由コード
                strValue = NEA_GetValue(Tab21.NEAG56_cboIDoJiYu.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '異動事由名称
                strValue = NEA_GetValue(Tab21.NEAG56_cboIDoJiYu.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strSQL = strSQL & "'" & Replace(NEAG56_txtKiSaiHKNNo.Text, "'", "''") & "',"
                '新被保険者証記号番号
                strSQL = strSQL & "'" & Replace(NEAG56_txtHiHKNNo.Text, "'", "''") & "',"
                '被保険者氏名（カナ）
                strSQL = strSQL & "'" & Replace(Tab21.NEAG56_txtHiHKNKaNa.Text, "'", "''") & "',"
                '生年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboBirthdayGG.Text, 2), Tab21.NEAG56_cboBirthdayYY.Text, Tab21.NEAG56_cboBirthdayMM.Text, Tab21.NEAG56_cboBirthdayDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '性別
                strValue = NEA_GetValue(Tab21.NEAG56_cboSex.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '資格取得年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSKAKGetYMDGG.Text, 2), Tab21.NEAG56_cboSKAKGetYMDYY.Text, Tab21.NEAG56_cboSKAKGetYMDMM.Text, Tab21.NEAG56_cboSKAKGetYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '資格喪失年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSKAKLosYMDGG.Text, 2), Tab21.NEAG56_cboSKAKLosYMDYY.Text, Tab21.NEAG56_cboSKAKLosYMDMM.Text, Tab21.NEAG56_cboSKAKLosYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"

                ' Columns 15 and 16 are NULL again, matching the plain-insert path.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","

                '公費負担者番号
                strSQL = strSQL & "'" & Replace(NEAG56_txtKouhiFutanNo.Text, "'", "''") & "',"
                '後期高齢被保険者番号
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtKouikiHIHKNNo.Text, "'", "''") & "',"
                '申請種別
                strValue = NEA_GetValue(Tab21.NEAG56_cboSNSeiSBT.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboSNSeiSBT.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '変更申請区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboHNSNSeiKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboHNSNSeiKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '申請年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboSNSeiYMDGG.Text, 2), Tab21.NEAG56_cboSNSeiYMDYY.Text, Tab21.NEAG56_cboSNSeiYMDMM.Text, Tab21.NEAG56_cboSNSeiYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboMYoKaiGKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboMYoKaiGKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '要介護区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboYoKaiGKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboYoKaiGKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboNyuKoStrYMDGG.Text, 2), Tab21.NEAG56_cboNyuKoStrYMDYY.Text, Tab21.NEAG56_cboNyuKoStrYMDMM.Text, Tab21.NEAG56_cboNyuKoStrYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboNyuKoEndYMDGG.Text, 2), Tab21.NEAG56_cboNyuKoEndYMDYY.Text, Tab21.NEAG56_cboNyuKoEndYMDMM.Text, Tab21.NEAG56_cboNyuKoEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '作成区分
                strValue = NEA_GetValue(Tab21.NEAG56_cboSaKuSeiKBN.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab21.NEAG56_cboSaKuSeiKBN.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '支援事業所番号
                strSQL = strSQL & "'" & Replace(Tab21.NEAG56_txtSienJGYSyoNo.Text, "'", "''") & "',"
                '支援事業所名称
                strSQL = strSQL & "NULL" & ","
                '計画作成開始年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboKTKPLNStrYMDGG.Text, 2), Tab21.NEAG56_cboKTKPLNStrYMDYY.Text, Tab21.NEAG56_cboKTKPLNStrYMDMM.Text, Tab21.NEAG56_cboKTKPLNStrYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                '計画作成終了年月日
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab21.NEAG56_cboKTKPLNEndYMDGG.Text, 2), Tab21.NEAG56_cboKTKPLNEndYMDYY.Text, Tab21.NEAG56_cboKTKPLNEndYMDMM.Text, Tab21.NEAG56_cboKTKPLNEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtHMNGNDGK.Text, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab22.NEAG56_cboHMNGNDStrYMDGG.Text, 2), Tab22.NEAG56_cboHMNGNDStrYMDYY.Text, Tab22.NEAG56_cboHMNGNDStrYMDMM.Text, Tab22.NEAG56_cboHMNGNDStrYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEAG56_GetTYMD(NEA_GetValue(Tab22.NEAG56_cboHMNGNDEndYMDGG.Text, 2), Tab22.NEAG56_cboHMNGNDEndYMDYY.Text, Tab22.NEAG56_cboHMNGNDEndYMDMM.Text, Tab22.NEAG56_cboHMNGNDEndYMDDD.Text)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' Columns 39 to 41 are NULL, as in the plain-insert path.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strValue = NEA_GetValue(Tab21.NEAG56_cboKoHiFTJGNum.Text, 1)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' The same 36 NULLs for columns 43 to 78 as in the plain-insert path.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                '小規模居宅サービス利用
                strValue = NEA_GetValue(Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text, 1)
                ' Columns 79 and 80 come from the Tab22 combo, index 1 then index 2.
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                strValue = NEA_GetValue(Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text, 2)
                strSQL = strSQL & "'" & Replace(strValue, "'", "''") & "',"
                ' The same 18 NULLs for columns 81 to 98.
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                strSQL = strSQL & "NULL" & ","
                '郵便番号
                strSQL = strSQL & "'" & Replace(Tab22.NEAG56_txtPostCode3Bit.Text & Tab22.NEAG56_txtPostCode4Bit.Text, "'", "''") & "',"
                '取込区分（未取込）
                strSQL = strSQL & "'0',"
                '取込日時
                strSQL = strSQL & "NULL" & ","
                '診査年月
                strSQL = strSQL & "NULL" & ","
                '媒体区分
                strSQL = strSQL & "'1',"
                'ログインユーザーID
                strSQL = strSQL & "'NEA01',"
                ' 登録日時
                strSQL = strSQL & "#" & Trim(m_retNEAG56info.Fields("N9011_SYSREGDATE").Value) & "#,"
                ' 更新日時
                strSQL = strSQL & "#" & datLogTime & "#,"
                'ダミー
                strSQL = strSQL & "NULL" & ")"

                'SQL文実行
                g_objADOCn.Execute(strSQL)
                ' This commit is reached only after the DELETE and the INSERT both ran without
                ' raising. That INSERT differs from the plain-insert one only in N9011_SYSREGDATE,
                ' which is copied and trimmed from m_retNEAG56info. The replacement row therefore
                ' keeps the first registration time, while its creation and update times are
                ' datLogTime. If reading that field throws, the Catch rolls the delete back.
                g_objADOCn.CommitTrans()
                ' Cleared at once, so an exception from the closing steps below cannot make the
                ' Catch call RollbackTrans on a committed transaction.
                blnTrans = False

            End If

            ' Both paths reach this point only after their statements succeeded. g_strChange is
            ' set to this form's name before the form closes and NEAG00 is made visible.
            Me.Cursor = Cursors.Default  'マウスカーソルを元に戻す
            g_strChange = "NEAG56"
            Me.Close()
            NEAG00.Visible = True
        Catch ex As Exception
            ' Inside this Catch the VB Err object holds the caught exception and supplies its
            ' number and message.
            strErrInfo = "NEAG56(NEAG56_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf _
                    & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
            ' A save that failed between BeginTrans and CommitTrans undoes its delete.
            If blnTrans Then
                ' The flag is cleared before the rollback call, so it is never left True once the
                ' Catch has handled the transaction.
                blnTrans = False
                g_objADOCn.RollbackTrans()
            End If
            ' The cursor is reset before the message box, so no wait cursor shows while the dialog
            ' waits for the user.
            Me.Cursor = Cursors.Default  'マウスカーソルを元に戻す
            ' This path uses the Error icon, while input failures and insert-path SQL failures use
            ' the Exclamation icon.
            MessageBox.Show(strErrInfo, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
