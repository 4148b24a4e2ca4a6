' Saves the rows of the form's grid to table N9008_SGSARVTSTBL when the execute button is clicked.
' When m_strTranskbn is "1" it first asks before overwriting rows already stored for
' m_strHonkenId. It then clears cell highlighting and passes each grid row, as a dictionary keyed
' 1 to 28, to NEAG53_InputSpCheck_Proc, stopping at the first row that fails. Depending on
' m_strTranskbn and m_strTblCreateDate it either deletes and inserts in the insert path, or
' deletes the stored version by create date and re-inserts it with some fields copied from
' m_retNEAG53info, each path inside one ADO transaction on g_objADOCn. On success the form closes
' and NEAG00 is shown again; any runtime error goes to FORMAT_ERR.
Option Strict Off
Option Explicit On

Imports ADODB
Imports FarPoint.Win.Spread

Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form

#Region "実行処理"
    Private Sub NEAG53_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG53_cmdExec.Click

        ' Carries the check's message text to the validation dialog, and is reused by FORMAT_ERR
        ' to build the runtime error text.
        Dim strRtnMsg As String

        Dim blnCheckRtn As Boolean

        ' Each of these locals receives one cell of the row being checked. Only the copies added
        ' to objExample reach the check procedure.
        Dim strhokensyano As String = String.Empty
        Dim strSVCESRCD As String = String.Empty
        Dim strSVCESRNM As String = String.Empty
        Dim strSVCEKOCD As String = String.Empty
        Dim strSVCENM As String = String.Empty
        Dim strTANNISU As String = String.Empty
        Dim strSANTEITANICD As String = String.Empty
        Dim strSANTEITANINM As String = String.Empty
        Dim strSEIGENSU As String = String.Empty
        Dim strSANTEIKKNCD As String = String.Empty
        Dim strSANTEIKKNNM As String = String.Empty
        Dim strGENDOTSKBNCD As String = String.Empty
        Dim strGENDOTSKBNNM As String = String.Empty
        Dim strKYUUFURITU As String = String.Empty
        Dim strFUTANNGAKU As String = String.Empty
        Dim strJIGYOTSSJSKBNCD As String = String.Empty
        Dim strJIGYOTSSJSKBNNM As String = String.Empty
        Dim strYOSIEN1JSKBNCD As String = String.Empty
        Dim strYOSIEN1JSKBNNM As String = String.Empty
        Dim strYOSIEN2JSKBNCD As String = String.Empty
        Dim strYOSIEN2JSKBNNM As String = String.Empty
        Dim strYOKAIG1JSKBNCD As String = String.Empty
        Dim strYOKAIG1JSKBNNM As String = String.Empty
        Dim strYOKAIG2JSKBNCD As String = String.Empty
        Dim strYOKAIG2JSKBNNM As String = String.Empty
        Dim strYOKAIG3JSKBNCD As String = String.Empty
        Dim strYOKAIG3JSKBNNM As String = String.Empty
        Dim strYOKAIG4JSKBNCD As String = String.Empty
        ' One timestamp, taken after validation. It goes into CREDATE and SYSUPDDATE of every
        ' inserted row, and into SYSREGDATE in the insert path, so all rows saved by one click
        ' share one create date. The replace path deletes a version by that column.
        Dim dteNowDatetime As Date
        ' True only between BeginTrans and CommitTrans. FORMAT_ERR rolls back only when it is set,
        ' so an error before a transaction starts or after a commit does not call RollbackTrans.
        Dim blnTrans As Boolean

        ' Used only by the existence check in mode "1". It is replaced by a new object before that
        ' query opens.
        Dim rs As New ADODB.Recordset
        Dim shlRtn As Short

        ' Reused for every row. Keys 1 to 28 hold the text of grid columns 0 to 27, so key =
        ' column + 1, the same offset the error highlighting reverses.
        Dim objExample As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()


        ' Receives the field numbers the check reports for a failing row, split on commas.
        Dim strErrField() As String = Nothing
        ' Starts empty. After a failed check the code reads it either as "0", meaning no field to
        ' highlight, or as a comma list such as "3,12".
        Dim strErrChk As String

        strErrChk = ""

        strRtnMsg = ""

        ' From here on, any runtime error jumps to FORMAT_ERR, which ends the handler without
        ' closing the form. This covers the existence query, the row checks and both save paths.
        On Error GoTo FORMAT_ERR

        ' Only in mode "1" is the user asked before overwriting. The query looks for rows of this
        ' ID whose TRANSKBN is '0', which are the same rows the insert path deletes in that mode.
        If m_strTranskbn = "1" Then 'データの有無チェック

            rs = CreateObject("ADODB.Recordset")
            Dim strSQL As String

            ' The ID is quoted with each single quote doubled, so an ID such as A'B is sent as
            ' 'A''B' and stays one literal. The same doubling is used for every quoted value
            ' below.
            strSQL = "SELECT * FROM N9008_SGSARVTSTBL" _
                        & " WHERE N9008_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "' AND N9008_TRANSKBN='0'"

            '１レコードの抽出
            rs.Open(strSQL, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset _
                                         , ADODB.LockTypeEnum.adLockReadOnly)

            ' Only EOF is read, so a single matching row is enough to raise the question. The
            ' recordset is closed in both branches before any dialog is shown.
            If rs.EOF = True Then
                rs.Close()
            Else
                rs.Close()
                ' The Yes/No question carries the form's title. The button pressed is kept in
                ' shlRtn.
                shlRtn = MsgBox("既に入力データが存在します。" & vbCrLf &
                "このデータで置き換えますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)

                ' Answering No leaves the table and the grid untouched. The wait cursor has not
                ' been set yet, so there is nothing to restore.
                If shlRtn = vbNo Then
                    Exit Sub
                End If

            End If
        End If

        ' The wait cursor stays on until one of the three exits below restores it: a failed check,
        ' the normal end, or FORMAT_ERR.
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim i As Integer

        ' Every cell gets the same base background before checking. This way highlighting left by
        ' an earlier failed click does not stay on rows that now pass.
        For i = 0 To NEAG53_vaSp.Sheets(0).RowCount - 1
            For j As Integer = 0 To NEAG53_vaSp.Sheets(0).ColumnCount - 1
                NEAG53_vaSp.Sheets(0).Cells(i, j).BackColor = ColorTranslator.FromOle(CInt(&HFFFFFF))
            Next
        Next

        Dim iRow As Integer

        ' Every row is checked before any database change. The first row that fails stops the
        ' loop, so later rows are neither checked nor highlighted in that click.
        For iRow = 0 To NEAG53_vaSp.Sheets(0).RowCount - 1

            ' Clear is needed because Dictionary.Add throws on a key that already exists. Without
            ' it, the second row would fail on key 1 and jump to FORMAT_ERR.
            objExample.Clear()

            With NEAG53_vaSp.Sheets(0)
                ' Cell text is read, not the cell value, so the check receives the text as shown
                ' in the grid.
                strhokensyano = .Cells(iRow, 0).Text
                objExample.Add(1, strhokensyano)
                strSVCESRCD = .Cells(iRow, 1).Text
                objExample.Add(2, strSVCESRCD)
                strSVCESRNM = .Cells(iRow, 2).Text
                objExample.Add(3, strSVCESRNM)
                strSVCEKOCD = .Cells(iRow, 3).Text
                objExample.Add(4, strSVCEKOCD)
                strSVCENM = .Cells(iRow, 4).Text
                objExample.Add(5, strSVCENM)
                strTANNISU = .Cells(iRow, 5).Text
                objExample.Add(6, strTANNISU)
                strSANTEITANICD = .Cells(iRow, 6).Text
                objExample.Add(7, strSANTEITANICD)
                strSANTEITANINM = .Cells(iRow, 7).Text
                objExample.Add(8, strSANTEITANINM)
                strSEIGENSU = .Cells(iRow, 8).Text
                objExample.Add(9, strSEIGENSU)
                strSANTEIKKNCD = .Cells(iRow, 9).Text
                objExample.Add(10, strSANTEIKKNCD)
                strSANTEIKKNNM = .Cells(iRow, 10).Text
                objExample.Add(11, strSANTEIKKNNM)
                ' Columns 11 to 13 are read out of order, but each key still equals its column
                ' plus one. Column 12 goes to key 13 and column 11 to key 12, so the dictionary
                ' ends with the same layout as the other columns.
                strGENDOTSKBNCD = .Cells(iRow, 12).Text
                objExample.Add(13, strGENDOTSKBNCD)
                strGENDOTSKBNNM = .Cells(iRow, 13).Text
                objExample.Add(14, strGENDOTSKBNNM)
                strKYUUFURITU = .Cells(iRow, 11).Text
                objExample.Add(12, strKYUUFURITU)
                strFUTANNGAKU = .Cells(iRow, 14).Text
                objExample.Add(15, strFUTANNGAKU)
                strJIGYOTSSJSKBNCD = .Cells(iRow, 15).Text
                objExample.Add(16, strJIGYOTSSJSKBNCD)
                strJIGYOTSSJSKBNNM = .Cells(iRow, 16).Text
                objExample.Add(17, strJIGYOTSSJSKBNNM)
                strYOSIEN1JSKBNCD = .Cells(iRow, 17).Text
                objExample.Add(18, strYOSIEN1JSKBNCD)
                strYOSIEN1JSKBNNM = .Cells(iRow, 18).Text
                objExample.Add(19, strYOSIEN1JSKBNNM)
                strYOSIEN2JSKBNCD = .Cells(iRow, 19).Text
                objExample.Add(20, strYOSIEN2JSKBNCD)
                strYOSIEN2JSKBNNM = .Cells(iRow, 20).Text
                objExample.Add(21, strYOSIEN2JSKBNNM)
                strYOKAIG1JSKBNCD = .Cells(iRow, 21).Text
                objExample.Add(22, strYOKAIG1JSKBNCD)
                strYOKAIG1JSKBNNM = .Cells(iRow, 22).Text
                objExample.Add(23, strYOKAIG1JSKBNNM)
                strYOKAIG2JSKBNCD = .Cells(iRow, 23).Text
                objExample.Add(24, strYOKAIG2JSKBNCD)
                strYOKAIG2JSKBNNM = .Cells(iRow, 24).Text
                objExample.Add(25, strYOKAIG2JSKBNNM)
                strYOKAIG3JSKBNCD = .Cells(iRow, 25).Text
                objExample.Add(26, strYOKAIG3JSKBNCD)
                strYOKAIG3JSKBNNM = .Cells(iRow, 26).Text
                objExample.Add(27, strYOKAIG3JSKBNNM)
                ' Column 27 is the last one read, so the check always receives 28 entries per row.
                strYOKAIG4JSKBNCD = .Cells(iRow, 27).Text
                objExample.Add(28, strYOKAIG4JSKBNCD)

                'チェック関数をコール
                blnCheckRtn = NEAG53_InputSpCheck_Proc(objExample, strErrChk, strRtnMsg)

                ' On a False result the dialog shows strRtnMsg as the check left it, the reported
                ' cells of this row are highlighted, and the handler leaves without saving
                ' anything.
                If blnCheckRtn = False Then
                    MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf & strRtnMsg, MsgBoxStyle.Exclamation, Me.Text)
                    ' Field numbers are 1-based like the dictionary keys. For strErrChk "3,12",
                    ' the loop colors columns 2 and 11 of row iRow.
                    If strErrChk <> "0" Then
                        strErrField = strErrChk.Split(CChar(","))
                        For k As Integer = 0 To UBound(strErrField)
                            ' CInt turns each listed field number back into a number, and
                            ' subtracting one gives the grid column.
                            NEAG53_vaSp.Sheets(0).Cells(iRow, CInt(strErrField(k)) - 1).BackColor = ColorTranslator.FromOle(CInt(&HC0C0FF))
                        Next
                    End If
                    ' The cursor must be restored here because Exit Sub skips the normal end of
                    ' the handler.
                    Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub
                End If

            End With
        Next

        ' データベースの作成日付を取得
        dteNowDatetime = NEAG00.FormatDate(Now(), "yyyy/MM/dd HH:mm:ss")

        ' Mode "1" always takes this path. Any other mode takes it only when no create date is
        ' stored. The replace block below needs mode "0" with a stored create date, so at most one
        ' block runs. A mode other than "0" with a stored create date saves nothing and still
        ' closes the form.
        If String.Equals(m_strTblCreateDate, "") OrElse m_strTranskbn = "1" Then
            'データのインサート
            Dim strSQL As String

            ' This delete runs only after every row passed the check. The delete and the inserts
            ' run in one transaction: a failing statement or a value the insert loop cannot convert
            ' goes to FORMAT_ERR, which rolls it back and leaves the entered rows as they were.
            g_objADOCn.BeginTrans()
            ' Set right after BeginTrans, so that an error in the delete or in any insert is
            ' rolled back by FORMAT_ERR.
            blnTrans = True
            ' In mode "1", every stored row of this ID with TRANSKBN '0' is removed, whatever its
            ' create date, before the grid rows are inserted. In other modes this path only adds
            ' rows.
            If m_strTranskbn = "1" Then
                ' 削除
                strSQL = "delete from N9008_SGSARVTSTBL where "
                strSQL = strSQL & "N9008_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "'"
                strSQL = strSQL & " and N9008_TRANSKBN= '0'"

                g_objADOCn.Execute(strSQL)
            End If

            Dim strInsertSql As String
            Dim cntSheetsTotal As Integer
            ' The row count is read once. The loop writes one row per grid row, numbered from 1 up
            ' to this count. Rows are not skipped, even when their cells are empty.
            cntSheetsTotal = NEAG53_vaSp.Sheets(0).RowCount

            ' clm_i counts grid rows, not columns. It is the row number passed to
            ' NEAG53_GetMatrixValue, whose second argument selects the field, and it also gives
            ' RECSEQ.
            For clm_i As Integer = 1 To cntSheetsTotal

                ' The values appended below must follow this column list one for one. Each pair
                ' field adds two values in every branch and each single field adds one, and the
                ' last value closes the parenthesis. Moving a column in this list means moving its
                ' value block the same way.
                strInsertSql = "insert into N9008_SGSARVTSTBL " &
                "(" &
                "N9008_HOKENSYANO," &
                "N9008_CREDATE," &
                "N9008_RECSEQ," &
                "N9008_IDOYMD," &
                "N9008_TEISEIYMD," &
                "N9008_TEISEIKBNCD," &
                "N9008_TEISEIKBNNM," &
                "N9008_IDOJIYUU," &
                "N9008_KISAIHKNNO," &
                "N9008_SVCESRCD," &
                "N9008_SVCESRNM," &
                "N9008_SVCEKOCD," &
                "N9008_TEKIYOUSTRYM," &
                "N9008_TEKIYOUENDYM," &
                "N9008_SVCENM," &
                "N9008_TANNISU," &
                "N9008_SANTEITANICD," &
                "N9008_SANTEITANINM," &
                "N9008_SEIGENSU," &
                "N9008_SANTEIKKNCD," &
                "N9008_SANTEIKKNNM," &
                "N9008_GENDOTSKBNCD," &
                "N9008_GENDOTSKBNNM," &
                "N9008_KYUUFURITU," &
                "N9008_FUTANNGAKU," &
                "N9008_JIGYOTSSJSKBNCD," &
                "N9008_JIGYOTSSJSKBNNM," &
                "N9008_YOSIEN1JSKBNCD," &
                "N9008_YOSIEN1JSKBNNM," &
                "N9008_YOSIEN2JSKBNCD," &
                "N9008_YOSIEN2JSKBNNM," &
                "N9008_TRANSKBN," &
                "N9008_TRANSDATE," &
                "N9008_SINSAYM," &
                "N9008_MEDIAKBN," &
                "N9008_SYSUSERID," &
                "N9008_SYSREGDATE," &
                "N9008_SYSUPDDATE," &
                "N9008_DUMMY," &
                "N9008_UNDOKNKTSEICD," &
                "N9008_UNDOKNKTSEINM," &
                "N9008_EIYOMNGTSEICD," &
                "N9008_EIYOMNGTSEINM," &
                "N9008_KOKUKNKTSEICD," &
                "N9008_KOKUKNKTSEINM," &
                "N9008_JIGYOHYOKKSNCD," &
                "N9008_JIGYOHYOKKSNNM," &
                "N9008_YOKAIG1JSKBNCD," &
                "N9008_YOKAIG1JSKBNNM," &
                "N9008_YOKAIG2JSKBNCD," &
                "N9008_YOKAIG2JSKBNNM," &
                "N9008_YOKAIG3JSKBNCD," &
                "N9008_YOKAIG3JSKBNNM," &
                "N9008_YOKAIG4JSKBNCD," &
                "N9008_YOKAIG4JSKBNNM," &
                "N9008_YOKAIG5JSKBNCD," &
                "N9008_YOKAIG5JSKBNNM" &
                ")" &
                " values("
                ' The ID and CREDATE open every row. CREDATE is written between # delimiters,
                ' using the implicit Date-to-text conversion of dteNowDatetime.
                strInsertSql += CType("'" & Replace(m_strHonkenId, "'", "''") & "',", String)
                strInsertSql += CType("#" & dteNowDatetime & "#,", String)
                ' RECSEQ is the row number passed through NEAG00.FormatDate with the pattern
                ' "0000". For example, row 3 sends the text "3" through that pattern.
                strInsertSql += CType("'" & NEAG00.FormatDate(CType(clm_i, String), "0000") & "',", String)
                ' Fields 1 and 2 go through NEAG53_FormatYMD and are always quoted. An empty cell
                ' is therefore stored as whatever that function returns for empty text, not as
                ' null.
                strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 1)), "'", "''") & "',", String)
                strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 2)), "'", "''") & "',", String)
                ' Field 3 is read twice through NEA_GetValue. Part 1 goes to TEISEIKBNCD and part
                ' 2 goes to TEISEIKBNNM.
                strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 3), 1), "'", "''") & "',", String)
                strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 3), 2), "'", "''") & "',", String)
                ' IDOJIYUU is always null in this path. The replace path copies it from the stored
                ' record instead.
                strInsertSql += CType("null,", String)
                ' Fields 4, 5 and 6 feed KISAIHKNNO, the SVCESR code and name pair, and SVCEKOCD.
                ' They are always quoted, even when empty, unlike the optional fields from 7 on.
                strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 4), "'", "''") & "',", String)
                strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 5), 1), "'", "''") & "',", String)
                strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 5), 2), "'", "''") & "',", String)
                strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 6), "'", "''") & "',", String)
                ' From field 7 on, an empty value becomes SQL null. Fields 7 and 8 fill
                ' TEKIYOUSTRYM and TEKIYOUENDYM, and go through NEAG53_FormatYMD only when not
                ' empty.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 7) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 7)), "'", "''") & "',", String)
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 8) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 8)), "'", "''") & "',", String)
                End If
                ' Field 9 fills SVCENM as text, quoted with doubled single quotes.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 9) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 9), "'", "''") & "',", String)
                End If
                ' Fields 10, 12, 15 and 16 are numeric. A value equal to g_strInit is written as
                ' it is, and any other is converted with CInt and back to text. So "007" is stored
                ' as '7', and "2.5" as '2' because CInt rounds half to even. Text CInt cannot
                ' convert raises an error, and FORMAT_ERR rolls back.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 10) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 10), g_strInit)) Then
                        strInsertSql += CType("'" & g_strInit & "',", String)
                    Else
                        strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 10))) & "',", String)
                    End If
                End If
                ' Code and name pair fields always emit two values: null,null when empty; the
                ' g_strInit value unchanged followed by a null name; otherwise parts 1 and 2 from
                ' NEA_GetValue. Fields 11, 13, 14, 17, 18, 19 and 20 to 28 follow this pattern.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 11) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 11) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        ' Both parts are taken from the same field value and are quoted
                        ' separately, each with its single quotes doubled.
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), 2), "'", "''") & "',", String)
                    End If
                End If
                ' Field 12 fills SEIGENSU with the same numeric handling as field 10.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 12) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 12), g_strInit)) Then
                        strInsertSql += CType("'" & g_strInit & "',", String)
                    Else
                        strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 12))) & "',", String)
                    End If
                End If
                ' Fields 13 and 14 fill the SANTEIKKN pair and the GENDOTSKBN pair, in the order
                ' of the column list.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 13) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 13) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 14) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 14) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), 2), "'", "''") & "',", String)
                    End If
                End If
                ' Fields 15 and 16 fill KYUUFURITU and FUTANNGAKU, each as a single numeric value.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 15) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 15), g_strInit)) Then
                        strInsertSql += CType("'" & g_strInit & "',", String)
                    Else
                        strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 15))) & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 16) = "" Then
                    strInsertSql += CType("null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 16), g_strInit)) Then
                        strInsertSql += CType("'" & g_strInit & "',", String)
                    Else
                        strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 16))) & "',", String)
                    End If
                End If
                ' Fields 17, 18 and 19 fill the JIGYOTSSJSKBN, YOSIEN1JSKBN and YOSIEN2JSKBN
                ' pairs, in that order, matching the column list.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 17) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 17) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 18) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 18) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 19) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 19) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), 2), "'", "''") & "',", String)
                    End If
                End If
                ' Fixed values follow the data. TRANSKBN is '0', the mark that the existence check
                ' and the mode "1" delete look for. TRANSDATE, SINSAYM and MEDIAKBN are null.
                strInsertSql += CType("'" & "0" & "',", String)
                strInsertSql += CType("null,", String)
                strInsertSql += CType("null,", String)
                strInsertSql += CType("null,", String)
                ' SYSUSERID is the fixed text 'NEA01' here, and SYSREGDATE and SYSUPDDATE both
                ' take the save timestamp. The replace path keeps the stored user and registration
                ' date instead.
                strInsertSql += CType("'" & "NEA01" & "',", String)
                strInsertSql += CType("#" & dteNowDatetime & "#,", String)
                strInsertSql += CType("#" & dteNowDatetime & "#,", String)
                ' DUMMY is null in this path. The replace path copies the stored value.
                strInsertSql += CType("null,", String)
                ' Fields 25 to 28 are written before fields 20 to 24, because the column list puts
                ' the UNDOKNKTSEI, EIYOMNGTSEI, KOKUKNKTSEI and JIGYOHYOKKSN pairs ahead of the
                ' YOKAIG pairs. Field 25 therefore feeds UNDOKNKTSEICD and UNDOKNKTSEINM.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 25) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 25) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 26) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 26) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 27) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 27) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 28) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 28) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), 2), "'", "''") & "',", String)
                    End If
                End If
                ' Fields 20 to 24 fill the YOKAIG1 to YOKAIG5 pairs, so field 20 feeds
                ' YOKAIG1JSKBNCD and YOKAIG1JSKBNNM.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 20) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 20) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 21) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 21) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 22) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 22) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), 2), "'", "''") & "',", String)
                    End If
                End If
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 23) = "" Then
                    strInsertSql += CType("null,null,", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 23) & "',", String)
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), 2), "'", "''") & "',", String)
                    End If
                End If
                ' Field 24 is last, so each of its branches ends with ")" instead of a comma.
                ' Adding a column after it means moving the closing parenthesis too.
                If NEAG53_GetMatrixValue(CType(clm_i, Short), 24) = "" Then
                    strInsertSql += CType("null,null)", String)
                Else
                    If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), g_strInit)) Then
                        strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 24) & "',", String)
                        strInsertSql += CType("null)", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), 1), "'", "''") & "',", String)
                        strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), 2), "'", "''") & "')", String)
                    End If
                End If

                ' An insert error stops the loop at this row and rolls back the delete and the rows
                ' before it. The form stays open and the menu is not shown.
                g_objADOCn.Execute(strInsertSql)

            Next
            ' The commit follows the last insert. blnTrans is cleared right after, so a later
            ' error does not try to roll back a finished transaction.
            g_objADOCn.CommitTrans()
            blnTrans = False

        End If

        ' データの置き換え
        If m_strTranskbn = "0" Then
            ' With "0" the stored version is replaced. Its rows are deleted by create date, then
            ' the grid rows are inserted with some columns carried over from m_retNEAG53info. The
            ' delete and the inserts run in one transaction: a failing statement or a value the
            ' insert loop cannot convert goes to FORMAT_ERR, which rolls it back and leaves the
            ' stored version as it was.
            If Not String.Equals(m_strTblCreateDate, "") Then
                Dim strSQL As String

                ' blnTrans is set together with BeginTrans, so the delete by create date is undone
                ' if anything later fails.
                g_objADOCn.BeginTrans()
                blnTrans = True
                strSQL = "delete from N9008_SGSARVTSTBL where "
                strSQL = strSQL & "N9008_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "'"
                ' Only rows whose CREDATE equals the stored create date are removed, so other
                ' versions of this ID stay. m_strTblCreateDate is reformatted through
                ' NEAG00.FormatDate into the # literal.
                strSQL = strSQL & " and N9008_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"
                g_objADOCn.Execute(strSQL)

                'データのインサート
                Dim strInsertSql As String
                Dim cntSheetsTotal As Integer
                ' As in the insert path, one row is written per grid row, numbered from 1, with
                ' empty rows included.
                cntSheetsTotal = NEAG53_vaSp.Sheets(0).RowCount

                For clm_i As Integer = 1 To cntSheetsTotal
                    ' MoveFirst is called for every grid row, so every inserted row takes
                    ' IDOJIYUU, TRANSKBN, SYSUSERID, SYSREGDATE and DUMMY from the first stored
                    ' record. The recordset must hold at least one record, or MoveFirst raises an
                    ' error and control goes to FORMAT_ERR, which rolls back the delete.
                    m_retNEAG53info.MoveFirst()

                    ' Same column list and value order as the insert path. Only IDOJIYUU,
                    ' TRANSKBN, SYSUSERID, SYSREGDATE and DUMMY come from m_retNEAG53info instead
                    ' of fixed values.
                    strInsertSql = "insert into N9008_SGSARVTSTBL " &
                        "(" &
                        "N9008_HOKENSYANO," &
                        "N9008_CREDATE," &
                        "N9008_RECSEQ," &
                        "N9008_IDOYMD," &
                        "N9008_TEISEIYMD," &
                        "N9008_TEISEIKBNCD," &
                        "N9008_TEISEIKBNNM," &
                        "N9008_IDOJIYUU," &
                        "N9008_KISAIHKNNO," &
                        "N9008_SVCESRCD," &
                        "N9008_SVCESRNM," &
                        "N9008_SVCEKOCD," &
                        "N9008_TEKIYOUSTRYM," &
                        "N9008_TEKIYOUENDYM," &
                        "N9008_SVCENM," &
                        "N9008_TANNISU," &
                        "N9008_SANTEITANICD," &
                        "N9008_SANTEITANINM," &
                        "N9008_SEIGENSU," &
                        "N9008_SANTEIKKNCD," &
                        "N9008_SANTEIKKNNM," &
                        "N9008_GENDOTSKBNCD," &
                        "N9008_GENDOTSKBNNM," &
                        "N9008_KYUUFURITU," &
                        "N9008_FUTANNGAKU," &
                        "N9008_JIGYOTSSJSKBNCD," &
                        "N9008_JIGYOTSSJSKBNNM," &
                        "N9008_YOSIEN1JSKBNCD," &
                        "N9008_YOSIEN1JSKBNNM," &
                        "N9008_YOSIEN2JSKBNCD," &
                        "N9008_YOSIEN2JSKBNNM," &
                        "N9008_TRANSKBN," &
                        "N9008_TRANSDATE," &
                        "N9008_SINSAYM," &
                        "N9008_MEDIAKBN," &
                        "N9008_SYSUSERID," &
                        "N9008_SYSREGDATE," &
                        "N9008_SYSUPDDATE," &
                        "N9008_DUMMY," &
                        "N9008_UNDOKNKTSEICD," &
                        "N9008_UNDOKNKTSEINM," &
                        "N9008_EIYOMNGTSEICD," &
                        "N9008_EIYOMNGTSEINM," &
                        "N9008_KOKUKNKTSEICD," &
                        "N9008_KOKUKNKTSEINM," &
                        "N9008_JIGYOHYOKKSNCD," &
                        "N9008_JIGYOHYOKKSNNM," &
                        "N9008_YOKAIG1JSKBNCD," &
                        "N9008_YOKAIG1JSKBNNM," &
                        "N9008_YOKAIG2JSKBNCD," &
                        "N9008_YOKAIG2JSKBNNM," &
                        "N9008_YOKAIG3JSKBNCD," &
                        "N9008_YOKAIG3JSKBNNM," &
                        "N9008_YOKAIG4JSKBNCD," &
                        "N9008_YOKAIG4JSKBNNM," &
                        "N9008_YOKAIG5JSKBNCD," &
                        "N9008_YOKAIG5JSKBNNM" &
                        ")" &
                        " values("
                    strInsertSql += CType("'" & Replace(m_strHonkenId, "'", "''") & "',", String)
                    ' CREDATE gets the new timestamp, not the deleted version's create date, so
                    ' the replaced rows carry the time of this save as their create date.
                    strInsertSql += CType("#" & dteNowDatetime & "#,", String)
                    strInsertSql += CType("'" & NEAG00.FormatDate(CType(clm_i, String), "0000") & "',", String)
                    strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 1)), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 2)), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 3), 1), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 3), 2), "'", "''") & "',", String)
                    ' The & "" turns a Null field into empty text before the quotes are doubled,
                    ' so a Null IDOJIYUU is stored as an empty string rather than null.
                    strInsertSql += CType("'" & Replace(m_retNEAG53info.Fields("N9008_IDOJIYUU").Value & "", "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 4), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 5), 1), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 5), 2), "'", "''") & "',", String)
                    strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 6), "'", "''") & "',", String)

                    ' Fields 7 to 19 are handled exactly as in the insert path: empty becomes
                    ' null, numbers go through CInt, and pairs through NEA_GetValue.
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 7) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 7)), "'", "''") & "',", String)
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 8) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEAG53_FormatYMD(NEAG53_GetMatrixValue(CType(clm_i, Short), 8)), "'", "''") & "',", String)
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 9) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        strInsertSql += CType("'" & Replace(NEAG53_GetMatrixValue(CType(clm_i, Short), 9), "'", "''") & "',", String)
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 10) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 10), g_strInit)) Then
                            strInsertSql += CType("'" & g_strInit & "',", String)
                        Else
                            strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 10))) & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 11) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 11) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 11), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 12) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 12), g_strInit)) Then
                            strInsertSql += CType("'" & g_strInit & "',", String)
                        Else
                            strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 12))) & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 13) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 13) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 13), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 14) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 14) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 14), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 15) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 15), g_strInit)) Then
                            strInsertSql += CType("'" & g_strInit & "',", String)
                        Else
                            strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 15))) & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 16) = "" Then
                        strInsertSql += CType("null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 16), g_strInit)) Then
                            strInsertSql += CType("'" & g_strInit & "',", String)
                        Else
                            strInsertSql += CType("'" & CStr(CInt(NEAG53_GetMatrixValue(CType(clm_i, Short), 16))) & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 17) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 17) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 17), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 18) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 18) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 18), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 19) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 19) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 19), 2), "'", "''") & "',", String)
                        End If
                    End If
                    ' TRANSKBN keeps the stored record's value instead of '0', so a replace does
                    ' not change that mark.
                    strInsertSql += CType("'" & Replace(m_retNEAG53info.Fields("N9008_TRANSKBN").Value & "", "'", "''") & "',", String)
                    strInsertSql += CType("null,", String)
                    strInsertSql += CType("null,", String)
                    strInsertSql += CType("null,", String)
                    ' SYSUSERID comes from the first stored record rather than the fixed 'NEA01'
                    ' used by the insert path.
                    strInsertSql += CType("'" & Replace(m_retNEAG53info.Fields("N9008_SYSUSERID").Value & "", "'", "''") & "',", String)
                    ' SYSREGDATE is converted with CType to String before formatting. A Null value
                    ' there raises an error, which goes to FORMAT_ERR and rolls back.
                    strInsertSql += CType("#" & NEAG00.FormatDate(CType(m_retNEAG53info.Fields("N9008_SYSREGDATE").Value, String), "yyyy/MM/dd HH:mm:ss") & "#,", String)
                    ' SYSUPDDATE is the only system date taken from this save; the registration
                    ' date stays as stored.
                    strInsertSql += CType("#" & dteNowDatetime & "#,", String)
                    ' DUMMY is copied from the stored record, with a Null turned into empty text.
                    strInsertSql += CType("'" & Replace(m_retNEAG53info.Fields("N9008_DUMMY").Value & "", "'", "''") & "',", String)
                    ' The remaining pairs follow the insert path's order: fields 25 to 28 first,
                    ' then 20 to 24, with field 24 closing the parenthesis.
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 25) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 25) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 25), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 26) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 26) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 26), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 27) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 27) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 27), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 28) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 28) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 28), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 20) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 20) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 20), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 21) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 21) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 21), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 22) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 22) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 22), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 23) = "" Then
                        strInsertSql += CType("null,null,", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 23) & "',", String)
                            strInsertSql += CType("null,", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 23), 2), "'", "''") & "',", String)
                        End If
                    End If
                    If NEAG53_GetMatrixValue(CType(clm_i, Short), 24) = "" Then
                        strInsertSql += CType("null,null)", String)
                    Else
                        If (String.Equals(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), g_strInit)) Then
                            strInsertSql += CType("'" & NEAG53_GetMatrixValue(CType(clm_i, Short), 24) & "',", String)
                            strInsertSql += CType("null)", String)
                        Else
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), 1), "'", "''") & "',", String)
                            strInsertSql += CType("'" & Replace(NEA_GetValue(NEAG53_GetMatrixValue(CType(clm_i, Short), 24), 2), "'", "''") & "')", String)
                        End If
                    End If

                    g_objADOCn.Execute(strInsertSql)

                Next
                ' Commit and flag reset mirror the insert path, so FORMAT_ERR does not roll back
                ' after this point.
                g_objADOCn.CommitTrans()
                blnTrans = False
            End If

        End If

        'NEAG00から参照される変数にフォーカスを当てている
        g_strChange = "NEAG53"

        ' Reached after a successful save, and also when neither save block ran. g_strChange is
        ' set before this, then the cursor is restored before the form closes.
        Cursor = System.Windows.Forms.Cursors.Default

        'メニューの表示
        Close()
        ' The menu form is made visible after Close; the grid is not shown again by this handler.
        NEAG00.Visible = True
        ' Exit Sub keeps the normal end from falling into the error handler below.
        Exit Sub
' Any runtime error after On Error GoTo lands here, including ADO errors and failed CInt
' conversions. The message shows Err.Number and Err.Description, and the handler ends. An error
' inside the insert's or the replace's transaction rolls it back first.
FORMAT_ERR:
        ' The text names this handler and adds Err.Number and Err.Description on separate lines.
        strRtnMsg = "NEAG53(NEAG53_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf _
                & vbCrLf & " Code=" & Err.Number _
                & vbCrLf & " Reason=" & Err.Description
        ' Rolls back only while a transaction is open, and clears the flag first.
        If blnTrans Then
            blnTrans = False
            g_objADOCn.RollbackTrans()
        End If
        ' The cursor is restored before the dialog, so the wait cursor is not left showing while
        ' the message is open.
        Cursor = System.Windows.Forms.Cursors.Default
        ' After the dialog the handler ends. The form stays open, and a rolled-back save leaves
        ' the table as it was before the click.
        MsgBox(strRtnMsg, MsgBoxStyle.Critical, Me.Text)
    End Sub


#End Region

End Class
