' Shows and loads one benefit-management record in a FarPoint Spread grid and a set of era-date
' combo boxes. On load, the form fills its fixed combo lists, builds the five-column grid, and,
' when m_strTblCreateDate is set, runs two parameterised ADO queries against N9001_KYUFUTBL for
' the same insurer number and creation date. The first query returns the detail rows, which fill
' the header controls and the grid rows; the second returns the single '0099' summary row, which
' fills the amount and specialist fields. Closing the form makes NEAG00 visible again.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Friend Class NEAG01
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs when the form first loads; with m_strTblCreateDate empty only the empty layout is
	''' prepared, otherwise the stored record is read back into the controls.
	''' </summary>
	Private Sub NEAG01_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        '===============================================================================
        'Runtime名    :給付管理票入力情報(NEAG01) Load
        '===============================================================================

        Dim strslistJGYKBN As String 'リストリストフォーマット用
        ' Tab-joined copies of the two Spread combo lists.
        Dim strslistSVCESRCD As String 'リストリストフォーマット用

        Dim strWork As String
        Dim arrWork() As String
        Dim arrSituation() As String
        Dim arrSVCType() As String
        Dim k As Integer
        Dim cmdSel As ADODB.Command


        strslistJGYKBN = ""
        strslistSVCESRCD = ""

        ' Records the active window handle in lActiveNum before anything else on the form changes.
        lActiveNum = NEA_Comn.GetActiveWindow()

        _NEAG01_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        _NEAG01_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")

        ' Errors raised before this line are not routed to Form_Load_Err; from here on, any
        ' runtime error jumps there and ends the application.
        On Error GoTo Form_Load_Err

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        m_retNEAG01info = New ADODB.Recordset
        m_retNEAG01info_SUM = New ADODB.Recordset

        strCode = ""
        ' The insurer number used as the query key is characters 2 to 11 of g_strHihknNo, so its
        ' first character is dropped.
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)

        '画面表示初期位置
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Centres the form on the primary screen; the same centring is repeated after
        ' NEAG01_EditEnter runs.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' g_strNengou holds the era names separated by "/", and all four era combos get the same
        ' list in the same order.
        g_arrNengou = Split(g_strNengou, "/")

        'コンボボックスセット用処理
        For i = 0 To UBound(g_arrNengou)
            NEAG01_cboSYOGG.Items.Add(g_arrNengou(i))
            NEAG01_cboStartGG.Items.Add(g_arrNengou(i))
            NEAG01_cboStartFGG.Items.Add(g_arrNengou(i))
            NEAG01_cboEndGG.Items.Add(g_arrNengou(i))
        Next

        ''年号+年'月コンボセット（初期日付は当月)
        NEA_Comn.NEA_DateLoad(NEAG01_cboSYOYY, NEAG01_cboSYOMM, NEAG01_cboStartDD)
        ' Each NEA_DateLoad call fills one year and month pair, and every call is handed the same
        ' day combo, NEAG01_cboStartDD.
        NEA_Comn.NEA_DateLoad(NEAG01_cboStartYY, NEAG01_cboStartMM, NEAG01_cboStartDD)
        NEA_Comn.NEA_DateLoad(NEAG01_cboStartFYY, NEAG01_cboStartFMM, NEAG01_cboStartDD)
        ' Empties the shared day combo before the last NEA_DateLoad call.
        NEAG01_cboStartDD.Items.Clear()
        NEA_Comn.NEA_DateLoad(NEAG01_cboEndYY, NEAG01_cboEndMM, NEAG01_cboStartDD)

        '性別の選択データをセット
        NEAG01_cboSex.Items.Add("1:男")
        ' Items start with the stored code and a colon, so the saved N9001_SEX value "1" or "2"
        ' maps to one of these two entries.
        NEAG01_cboSex.Items.Add("2:女")

        '要介護を設定
        '要介護状況
        arrSituation = NEA_Comn.NEA_GetEntryDBInfo(1)
        For i = 0 To UBound(arrSituation)
            NEAG01_cboSituation.Items.Add(arrSituation(i))
        Next

        'スプレッド表示
        With NEAG01_vaSp.Sheets(0)
            .ColumnCount = 5
            ' A single empty row is created here; when a record is loaded, the row count is reset
            ' to the number of detail records.
            .RowCount = 1
        End With

        NEAG01_vaSp.ActiveSheet.Columns(0).Width = 120
        NEAG01_vaSp.ActiveSheet.ColumnHeader.Cells(0, 0).Value = "事業所番号"
        NEAG01_vaSp.ActiveSheet.Columns(1).Width = 340
        NEAG01_vaSp.ActiveSheet.ColumnHeader.Cells(0, 1).Value = "事業所名"
        NEAG01_vaSp.ActiveSheet.Columns(2).Width = 155
        NEAG01_vaSp.ActiveSheet.ColumnHeader.Cells(0, 2).Value = "指定／基準該当等"
        NEAG01_vaSp.ActiveSheet.Columns(3).Width = 157
        NEAG01_vaSp.ActiveSheet.ColumnHeader.Cells(0, 3).Value = "サービス種類"
        NEAG01_vaSp.ActiveSheet.Columns(4).Width = 130
        NEAG01_vaSp.ActiveSheet.ColumnHeader.Cells(0, 4).Value = "給付計画単位数"

        Call NEAG01_EditEnter()

        '画面表示初期位置
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Centres the form again after NEAG01_EditEnter.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        '給付事業所名称スプレットコンボボックスの設定
        arrJGYK = NEA_Comn.NEA_GetEntryDBInfo(19)
        ' Joins the items with tabs, adding a tab only before the second and later items, so the
        ' string never starts with a tab.
        For i = 0 To UBound(arrJGYK)
            If Len(strslistJGYKBN) <> 0 Then
                strslistJGYKBN = strslistJGYKBN & vbTab & arrJGYK(i)
            Else
                strslistJGYKBN = arrJGYK(i)
            End If
        Next i

        'サービス種類スプレットコンボボックスの設定
        arrSvcesr = NEA_Comn.NEA_GetEntryDBInfo(521)
        For i = 0 To UBound(arrSvcesr)
            If Len(strslistSVCESRCD) <> 0 Then
                strslistSVCESRCD = strslistSVCESRCD & vbTab & arrSvcesr(i)
            Else
                strslistSVCESRCD = arrSvcesr(i)
            End If
        Next i

        '選択一覧　コンボボックスの初期値

        cmbJGYKType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbSvcesrType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmbJGYKType.Items = arrJGYK
        cmbSvcesrType.Items = arrSvcesr
        ' MultipleCharacter lets the user type several characters in a service-type cell to jump
        ' to the matching list entry.
        cmbSvcesrType.AutoSearch = FarPoint.Win.AutoSearch.MultipleCharacter

        With NEAG01_vaSp.Sheets(0)
            ' Only the rows that exist now get the combo cell types; rows added while loading a
            ' record get them again inside the load loop.
            For i = 0 To .RowCount - 1
                .Cells(i, 2).CellType = cmbJGYKType
            Next
        End With

        With NEAG01_vaSp.Sheets(0)
            For i = 0 To .RowCount - 1
                .Cells(i, 3).CellType = cmbSvcesrType
            Next
        End With

        '選択されたレコードから合計レコードを読み込み
        If m_strTblCreateDate <> "" Then

            ' An open recordset is closed before the variable is reused.
            If m_retNEAG01info.State = ADODB.ObjectStateEnum.adStateOpen Then m_retNEAG01info.Close()

            ' The "?" markers are bound by position, so the parameters must be appended in the
            ' order insurer number, then creation date. Row '0099' is left out here because it
            ' holds the totals and is read by the second query.
            strSQL = "SELECT * FROM N9001_KYUFUTBL where N9001_HOKENSYANO=? and  N9001_CREDATE =? and N9001_RECSEQ<>'0099' ORDER BY N9001_RECSEQ"

            cmdSel = New ADODB.Command
            cmdSel.ActiveConnection = g_objADOCn
            cmdSel.CommandText = strSQL
            cmdSel.Parameters.Append(cmdSel.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, m_strHonkenId))
            cmdSel.Parameters.Append(cmdSel.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, , CDate(NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss"))))
            m_retNEAG01info = cmdSel.Execute()
            'レコードカウントチェック
            If m_retNEAG01info.RecordCount = 0 Then
                ' If no detail rows are found, the message is shown and loading stops with the
                ' controls left empty.
                MsgBox("給付管理票情報取得でエラーが発生しました。" & vbCrLf & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If

            '選択されたレコードの情報標示
            Select Case m_retNEAG01info.Fields("N9001_SAKUSEIKBN").Value

                ' N9001_SAKUSEIKBN values "1", "2" and "3" select the first, second and third mode
                ' option; any other value leaves the options unchanged.
                Case "1"
                    _NEAG01_optMode_0.Checked = True
                Case "2"
                    _NEAG01_optMode_1.Checked = True
                Case "3"
                    _NEAG01_optMode_2.Checked = True
            End Select

            ' N9001_SYORIYM is read as a yyyyMM string: the first four characters are the year and
            ' characters 5 and 6 are the month. The result is then formatted as era name, era year
            ' and month.
            strWork = NEAG00.FormatDate(Microsoft.VisualBasic.Left(m_retNEAG01info.Fields("N9001_SYORIYM").Value, 4) & "/" & Mid(m_retNEAG01info.Fields("N9001_SYORIYM").Value, 5, 2), "gggee年mm月")

            ' Splitting at "年" leaves the era name followed by the era year in arrWork(0); its
            ' first two characters are taken as the era text.
            arrWork = Split(strWork, "年")

            strWork = Microsoft.VisualBasic.Left(arrWork(0), 2)

            For i = 0 To UBound(g_arrNengou)

                ' The era text is matched against the last two characters of each g_arrNengou
                ' entry. On a match, the first two characters of that entry are placed in front of
                ' it, so the combo text takes the entry's form. Without a match, the two-character
                ' era text is used as it is.
                If strWork = Microsoft.VisualBasic.Right(g_arrNengou(i), 2) Then
                    strWork = Microsoft.VisualBasic.Left(g_arrNengou(i), 2) + strWork
                    Exit For
                End If
            Next

            NEAG01_cboSYOGG.Text = strWork
            ' The era year is everything in arrWork(0) after the two era characters.
            NEAG01_cboSYOYY.Text = Mid(arrWork(0), 3, Len(arrWork(0)) - 2)
            NEAG01_cboSYOMM.Text = Mid(m_retNEAG01info.Fields("N9001_SYORIYM").Value, 5, 2)

            NEAG01_txtHokenNo.Text = m_retNEAG01info.Fields("N9001_KISAIHKNNO").Value
            NEAG01_txtHihokenNo.Text = m_retNEAG01info.Fields("N9001_HIHKNNO").Value

            ' IIf evaluates both branches, but only the null check decides the result; a null name
            ' is shown as an empty label.
            NEAG01_lblNameText.Text = IIf(IsDBNull(m_retNEAG01info.Fields("N9001_HIHKNNAME").Value) = True, "", m_retNEAG01info.Fields("N9001_HIHKNNAME").Value)

            If m_retNEAG01info.Fields("N9001_SEX").Value <> "" Then
                ' Any value other than "1" is shown as "2:女".
                NEAG01_cboSex.Text = IIf(m_retNEAG01info.Fields("N9001_SEX").Value = "1", "1:男", "2:女")
            Else
                ' For a blank value, the list is rebuilt with the same two entries instead of
                ' choosing one.
                NEAG01_cboSex.Items.Clear()
                NEAG01_cboSex.Items.Add("1:男")
                NEAG01_cboSex.Items.Add("2:女")
            End If

            ' N9001_BIRTHDAY is read as yyyyMMdd: the first four, middle two and last two
            ' characters.
            strWork = NEAG00.FormatDate(Microsoft.VisualBasic.Left(m_retNEAG01info.Fields("N9001_BIRTHDAY").Value, 4) & "/" & Mid(m_retNEAG01info.Fields("N9001_BIRTHDAY").Value, 5, 2) & "/" & Microsoft.VisualBasic.Right(m_retNEAG01info.Fields("N9001_BIRTHDAY").Value, 2), "gggee年mm月dd日")

            arrWork = Split(strWork, "年")
            strWork = Microsoft.VisualBasic.Left(arrWork(0), 2)

            For i = 0 To UBound(g_arrNengou)

                If strWork = Microsoft.VisualBasic.Right(g_arrNengou(i), 2) Then
                    strWork = Microsoft.VisualBasic.Left(g_arrNengou(i), 2) + strWork
                    Exit For
                End If
            Next

            NEAG01_cboStartGG.Text = strWork

            NEAG01_cboStartYY.Text = Mid(arrWork(0), 3, Len(arrWork(0)) - 2)
            NEAG01_cboStartMM.Text = Mid(m_retNEAG01info.Fields("N9001_BIRTHDAY").Value, 5, 2)
            NEAG01_cboStartDD.Text = Microsoft.VisualBasic.Right(m_retNEAG01info.Fields("N9001_BIRTHDAY").Value, 2)


            For i = 0 To NEAG01_cboSituation.Items.Count - 1

                ' Takes each entry's first two characters and splits them at ":". For example,
                ' "1:..." yields "1" and "12..." yields "12", which is then compared with
                ' N9001_YOKAIGOKBN. The first match is selected; with no match, the combo text
                ' stays unchanged.
                arrSVCType = Split(Microsoft.VisualBasic.Left(NEAG01_cboSituation.Items(i), 2), ":")

                If m_retNEAG01info.Fields("N9001_YOKAIGOKBN").Value = arrSVCType(0) Then
                    NEAG01_cboSituation.Text = NEAG01_cboSituation.Items(i).ToString
                    Exit For
                End If

            Next


            ' Only the year and month of N9001_GENDOSTRYMD are used, and day 01 is added so the
            ' string is a full date for the era conversion.
            strWork = NEAG00.FormatDate(Microsoft.VisualBasic.Left(m_retNEAG01info.Fields("N9001_GENDOSTRYMD").Value, 4) & "/" & Mid(m_retNEAG01info.Fields("N9001_GENDOSTRYMD").Value, 5, 2) & "/01", "gggee年mm月dd日")
            arrWork = Split(strWork, "年")
            strWork = Microsoft.VisualBasic.Left(arrWork(0), 2)

            For i = 0 To UBound(g_arrNengou)
                If strWork = Microsoft.VisualBasic.Right(g_arrNengou(i), 2) Then
                    strWork = Microsoft.VisualBasic.Left(g_arrNengou(i), 2) + strWork
                    Exit For
                End If
            Next

            NEAG01_cboStartFGG.Text = strWork

            NEAG01_cboStartFYY.Text = Mid(arrWork(0), 3, Len(arrWork(0)) - 2)

            NEAG01_cboStartFMM.Text = Mid(m_retNEAG01info.Fields("N9001_GENDOSTRYMD").Value, 5, 2)

            strWork = NEAG00.FormatDate(Microsoft.VisualBasic.Left(m_retNEAG01info.Fields("N9001_GENDOENDYMD").Value, 4) & "/" & Mid(m_retNEAG01info.Fields("N9001_GENDOENDYMD").Value, 5, 2) & "/01", "gggee年mm月dd日")

            ' The end-date combos are filled only when the conversion returns text; otherwise they
            ' keep what NEA_DateLoad put in them.
            If Not String.IsNullOrEmpty(strWork) Then
                arrWork = Split(strWork, "年")
                strWork = Microsoft.VisualBasic.Left(arrWork(0), 2)

                For i = 0 To UBound(g_arrNengou)
                    If strWork = Microsoft.VisualBasic.Right(g_arrNengou(i), 2) Then
                        strWork = Microsoft.VisualBasic.Left(g_arrNengou(i), 2) + strWork
                        Exit For
                    End If
                Next

                NEAG01_cboEndGG.Text = strWork
                NEAG01_cboEndYY.Text = Mid(arrWork(0), 3, Len(arrWork(0)) - 2)

                NEAG01_cboEndMM.Text = Mid(m_retNEAG01info.Fields("N9001_GENDOENDYMD").Value, 5, 2)

            End If

            If m_retNEAG01info_SUM.State = ADODB.ObjectStateEnum.adStateOpen Then m_retNEAG01info_SUM.Close()
            ' Reads the totals row for the same insurer number and creation date; exactly this
            ' RECSEQ value is excluded from the first query.
            strSQL = "SELECT * FROM N9001_KYUFUTBL where N9001_HOKENSYANO=? and  N9001_CREDATE =? and N9001_RECSEQ='0099'"

            cmdSel = New ADODB.Command
            cmdSel.ActiveConnection = g_objADOCn
            cmdSel.CommandText = strSQL
            cmdSel.Parameters.Append(cmdSel.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, m_strHonkenId))
            cmdSel.Parameters.Append(cmdSel.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, , CDate(m_strTblCreateDate)))
            m_retNEAG01info_SUM = cmdSel.Execute()
            If m_retNEAG01info_SUM.RecordCount = 0 Then
                ' Unlike a missing detail set, a missing totals row closes the form.
                MsgBox("選択されたレコードに該当する合計レコード(99)がありませんので、確認してください。", MsgBoxStyle.Critical, Me.Text)
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Me.Close()
                Exit Sub
            End If

            ' A null payment amount is shown as 0.
            NEAG01_txtMoney.Text = IIf(m_retNEAG01info_SUM.Fields("N9001_SIKYUGAKU").Value Is DBNull.Value, 0, m_retNEAG01info_SUM.Fields("N9001_SIKYUGAKU").Value)

            NEAG01_txtSenmoninNo.Text = IIf(IsDBNull(m_retNEAG01info_SUM.Fields("N9001_SENMONINNO").Value) = True, "", m_retNEAG01info_SUM.Fields("N9001_SENMONINNO").Value)

            NEAG01_txtItakuJigyosyoNo.Text = IIf(IsDBNull(m_retNEAG01info_SUM.Fields("N9001_ITAKUJIGYOSYONO").Value) = True, "", m_retNEAG01info_SUM.Fields("N9001_ITAKUJIGYOSYONO").Value)

            NEAG01_txtItakuSenmoninNo.Text = IIf(IsDBNull(m_retNEAG01info_SUM.Fields("N9001_ITAKUSENMONINNO").Value) = True, "", m_retNEAG01info_SUM.Fields("N9001_ITAKUSENMONINNO").Value)

            ' Gives the grid one row per detail record, and the loop below reads the records in
            ' N9001_RECSEQ order.
            NEAG01_vaSp.Sheets(0).RowCount = m_retNEAG01info.RecordCount
            ' Rewinds the recordset so the loop starts at the first detail record.
            m_retNEAG01info.MoveFirst()

            For i = 0 To m_retNEAG01info.RecordCount - 1
                With NEAG01_vaSp.Sheets(0)
                    .Cells(i, 0).Text = m_retNEAG01info.Fields("N9001_SVCJGYSYONO").Value
                End With

                With NEAG01_vaSp.Sheets(0)
                    .Cells(i, 1).Text = IIf(IsDBNull(m_retNEAG01info.Fields("N9001_SVCJGYSYONAME").Value) = True, "", Trim(m_retNEAG01info.Fields("N9001_SVCJGYSYONAME").Value))
                End With

                With NEAG01_vaSp.Sheets(0)
                    .Cells(i, 2).CellType = cmbJGYKType
                    ' Cell text is built as code, ":" and name, matching the "code:name" form of
                    ' the list items.
                    .Cells(i, 2).Text = Trim(m_retNEAG01info.Fields("N9001_JGYKBN").Value & ":" & m_retNEAG01info.Fields("N9001_JGYKBNNM").Value)
                End With

                With NEAG01_vaSp.Sheets(0)
                    .Cells(i, 3).CellType = cmbSvcesrType
                    .Cells(i, 3).Text = ""
                    For k = 0 To UBound(arrSvcesr)
                        ' The stored service code is compared with the first two characters of
                        ' each list item. The first match is shown; if nothing matches, the cell
                        ' stays empty.
                        If m_retNEAG01info.Fields("N9001_SVCESRCD").Value.ToString = arrSvcesr(k).Substring(0, 2) Then
                            .Cells(i, 3).Text = arrSvcesr(k)
                            Exit For
                        End If
                    Next

                End With

                With NEAG01_vaSp.Sheets(0)
                    ' A null unit count is shown as "0".
                    .Cells(i, 4).Text = IIf(IsDBNull(m_retNEAG01info.Fields("N9001_TANISU").Value) = True, "0", Trim(m_retNEAG01info.Fields("N9001_TANISU").Value))
                End With

                m_retNEAG01info.MoveNext()
            Next
        End If

        NEAG01_txtHokenNo.SelectionLength = 0
        ' Resets the selection in each text box so that the loaded values are not shown
        ' highlighted.
        NEAG01_txtHokenNo.SelectionStart = 0
        NEAG01_txtHihokenNo.SelectionLength = 0
        NEAG01_txtHihokenNo.SelectionStart = 0
        NEAG01_txtMoney.SelectionLength = 0
        NEAG01_txtMoney.SelectionStart = 0
        NEAG01_txtSenmoninNo.SelectionLength = 0
        NEAG01_txtSenmoninNo.SelectionStart = 0
        NEAG01_txtItakuJigyosyoNo.SelectionLength = 0
        NEAG01_txtItakuJigyosyoNo.SelectionStart = 0
        NEAG01_txtItakuSenmoninNo.SelectionLength = 0
        NEAG01_txtItakuSenmoninNo.SelectionStart = 0


        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

Form_Load_Err:
        ' Reports the runtime error number and description, and the End that follows stops the
        ' whole application at once.
        strErrMsg = "NEAG01(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
        End
	End Sub


	''' <summary>
	''' After the form closes, it is disposed and NEAG00 is shown again; errors here are only
	''' reported, and the application keeps running.
	''' </summary>
	Private Sub NEAG01_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		'===============================================================================
		'説明         :給付管理票入力情報(NEAG01) Formクローズイベント
		'===============================================================================

		On Error GoTo Form_Unload_Err

		Me.Dispose()
		Me.Close()

		NEAG00.Visible = True

		Exit Sub

Form_Unload_Err:
		strErrMsg = "NEAG01(Form_Unload関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
	End Sub


End Class
