' Fills form NEAG53 when it loads. It centres the window, stamps the status bar with the current
' date and time, and loads ten code lists through NEA_Comn.NEA_GetEntryDBInfo. It then binds those
' lists to combo cell types with typed completion and places the combo cell types on row 0 of the
' spread sheet. When m_strTblCreateDate is not empty, it reads the matching N9008_SGSARVTSTBL rows
' for the insured number in N9008_RECSEQ order and writes one grid row per record. Each stored
' code is shown as the list entry whose first one or two characters match it. Any runtime error,
' or an empty result, shows a message box and then ends the whole application through End.
Option Strict Off
Option Explicit On

Imports ADODB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices

Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form

    'UPGRADE_WARNING: イベント NEAG53.Load には新しい動作があります。クリックしてください
    '新しい動作'" をクリックしてください。
    Private Sub NEAG53_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Serves as the row index of the fill loop. It is also printed as "Code=" in the
        ' empty-result message, where it is still 0 because that check runs before the loop.
        Dim i As Integer
        ' Stays empty until an error handler fills it. The empty-result message therefore shows a
        ' blank "Reason=".
        Dim strMSG As String
        ' Each dropdown gets its own completion list, except autoCompleteJissiKBN, which is one
        ' collection shared by all eight cmb…Type dropdowns that list arrJissiKBN. Adding to it
        ' changes the completions of all eight.
        Dim autoCompleteTeiseikbn As New AutoCompleteStringCollection
        ' Each collection is filled once by AddRange from its own array and becomes one combo's
        ' AutoCompleteCustomSource.
        Dim autoCompleteSvcesr As New AutoCompleteStringCollection
        Dim autoCompleteSougojgstty As New AutoCompleteStringCollection
        Dim autoCompleteSanteikys As New AutoCompleteStringCollection
        Dim autoCompleteSikyugd As New AutoCompleteStringCollection
        Dim autoCompleteJissiKBN As New AutoCompleteStringCollection
        Dim autoCompleteUndoknktSei As New AutoCompleteStringCollection
        Dim autoCompleteEiyomngtSei As New AutoCompleteStringCollection
        Dim autoCompleteKokuknktSei As New AutoCompleteStringCollection
        Dim autoCompleteJigyohyokkSn As New AutoCompleteStringCollection


        '初期処理
        i = 0
        ' These starting values are what the empty-result message reports, because nothing changes
        ' them before that check: "Code=0" and an empty "Reason".
        strMSG = ""

100:

        ' From here on, any runtime error jumps to STEP_ERR, which shows the error number and
        ' description and terminates the program. Before the database read, the handler is
        ' switched to SQL_ERR, so errors after that point get the DB-specific message instead.
        On Error GoTo STEP_ERR

        '処理開始
        Me.Cursor = Cursors.WaitCursor
        ' A fresh, closed Recordset is in place before the query runs. This lets the State check
        ' before the query run without a null reference on the first load. The Execute call later
        ' replaces this object with its own result.
        m_retNEAG53info = New ADODB.Recordset

        'リターンコード退避変数クリア

        m_strHonkenId = Mid(NEA_Comn.g_strHihknNo, 2, 10)
        ' m_strHonkenId, set just above, uses Mid, which is 1-based. It keeps up to ten characters
        ' starting at the second one, so "ABCDEFGHIJKL" gives "BCDEFGHIJK". The result filters the
        ' query on N9008_HOKENSYANO.
        strCode = ""

        '画面中央表示
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' The same centring is applied vertically, using the screen height and the form height.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        'デフォルトテキストセット
        _StatusBar1_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
        ' "HH" gives a 24-hour clock, so 3 p.m. shows as 15:00.
        _StatusBar1_Panel3.Text = Date.Now.ToString("HH:mm")

        'コントロール初期化
        NEAG53_InitControl()

        '日付成型用
        NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")

        ' 編集可能TextBoxにフォーカス
        NEAG53_EditEnter()

        '引数区分情報の取得
        arrTeiseikbn = NEA_Comn.NEA_GetEntryDBInfo("26")
        ' Each call returns an array of display strings for one category key. Later lookups
        ' compare a stored code with the first one or two characters of these strings, so each
        ' entry must begin with its code. Every array must be loaded before the For loops below,
        ' which take its UBound.
        arrSvcesr = NEA_Comn.NEA_GetEntryDBInfo("515")
        arrSougojgstty = NEA_Comn.NEA_GetEntryDBInfo("516")
        arrSanteikys = NEA_Comn.NEA_GetEntryDBInfo("517")
        arrSikyugd = NEA_Comn.NEA_GetEntryDBInfo("518")
        arrJissiKBN = NEA_Comn.NEA_GetEntryDBInfo("519")
        arrUndoknktSei = NEA_Comn.NEA_GetEntryDBInfo("524")
        arrEiyomngtSei = NEA_Comn.NEA_GetEntryDBInfo("525")
        arrKokuknktSei = NEA_Comn.NEA_GetEntryDBInfo("526")
        arrJigyohyokkSn = NEA_Comn.NEA_GetEntryDBInfo("527")

        '値の設定
        ' 訂正区分情報 
        autoCompleteTeiseikbn.AddRange(arrTeiseikbn)
        ' The combo shows the same array that fed the completion list. Editable lets the user
        ' type. Append with CustomSource completes the typed prefix from autoCompleteTeiseikbn,
        ' and a full match is appended as selected text.
        cmbTeiseikbnType.Items = arrTeiseikbn
        cmbTeiseikbnType.Editable = True
        cmbTeiseikbnType.AutoCompleteCustomSource = autoCompleteTeiseikbn
        cmbTeiseikbnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbTeiseikbnType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' サービス種類情報
        autoCompleteSvcesr.AddRange(arrSvcesr)
        ' Stored service-type codes are matched against the first two characters of these entries,
        ' not one.
        cmbSvcesrType.Items = arrSvcesr
        cmbSvcesrType.Editable = True
        cmbSvcesrType.AutoCompleteCustomSource = autoCompleteSvcesr
        cmbSvcesrType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSvcesrType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' 総合事業実施区分情報
        autoCompleteSougojgstty.AddRange(arrSougojgstty)
        ' These entries are later matched on their first two characters, against the
        ' N9008_SANTEITANICD value shown in column 10.
        cmbSougojgsttyType.Items = arrSougojgstty
        cmbSougojgsttyType.Editable = True
        cmbSougojgsttyType.AutoCompleteCustomSource = autoCompleteSougojgstty
        cmbSougojgsttyType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSougojgsttyType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' 算定方法区分情報
        autoCompleteSanteikys.AddRange(arrSanteikys)
        ' Entries here are matched on two leading characters when the rows are filled.
        cmbSanteikysType.Items = arrSanteikys
        cmbSanteikysType.Editable = True
        cmbSanteikysType.AutoCompleteCustomSource = autoCompleteSanteikys
        cmbSanteikysType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSanteikysType.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' 適用額算出上減上限区分算定コード
        autoCompleteSikyugd.AddRange(arrSikyugd)
        ' Entries here are matched on a single leading character, against N9008_GENDOTSKBNCD.
        cmbSikyugdType.Items = arrSikyugd
        cmbSikyugdType.Editable = True
        cmbSikyugdType.AutoCompleteCustomSource = autoCompleteSikyugd
        cmbSikyugdType.AutoCompleteMode = AutoCompleteMode.Append
        cmbSikyugdType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 共通化Code設定
        autoCompleteJissiKBN.AddRange(arrJissiKBN)

        '事業対象者情報
        cmbJigyotysType.Items = arrJissiKBN
        ' These eight dropdowns share both arrJissiKBN and autoCompleteJissiKBN, so they always
        ' offer identical values.
        cmbJigyotysType.Editable = True
        cmbJigyotysType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbJigyotysType.AutoCompleteMode = AutoCompleteMode.Append
        cmbJigyotysType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要支援1）	
        cmbYosienYitiType.Items = arrJissiKBN
        ' This combo and the six that follow repeat the same four settings as the one above. Only
        ' the cell type object differs, so each grid column keeps its own cell type while the
        ' values offered stay identical.
        cmbYosienYitiType.Editable = True
        cmbYosienYitiType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYosienYitiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYosienYitiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要支援2）
        cmbYosienNiType.Items = arrJissiKBN
        cmbYosienNiType.Editable = True
        cmbYosienNiType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYosienNiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYosienNiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要介護1）	
        cmbYokaigoYitiType.Items = arrJissiKBN
        cmbYokaigoYitiType.Editable = True
        cmbYokaigoYitiType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYokaigoYitiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYokaigoYitiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要介護2）	
        cmbYokaigoNiType.Items = arrJissiKBN
        cmbYokaigoNiType.Editable = True
        cmbYokaigoNiType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYokaigoNiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYokaigoNiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要介護3）	
        cmbYokaigoSanType.Items = arrJissiKBN
        cmbYokaigoSanType.Editable = True
        cmbYokaigoSanType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYokaigoSanType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYokaigoSanType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要介護4）	
        cmbYokaigoShiType.Items = arrJissiKBN
        cmbYokaigoShiType.Editable = True
        cmbYokaigoShiType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYokaigoShiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYokaigoShiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 総合事業の対象者かどうかの判断情報（要介護5）	
        cmbYokaigoGoType.Items = arrJissiKBN
        cmbYokaigoGoType.Editable = True
        cmbYokaigoGoType.AutoCompleteCustomSource = autoCompleteJissiKBN
        cmbYokaigoGoType.AutoCompleteMode = AutoCompleteMode.Append
        cmbYokaigoGoType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 運動機能向上加算の算定有無情報
        autoCompleteUndoknktSei.AddRange(arrUndoknktSei)
        ' Each of the last four code lists has its own completion collection, so adding items to
        ' one does not change the others.
        cmbUndoknktSeiType.Items = arrUndoknktSei
        cmbUndoknktSeiType.Editable = True
        cmbUndoknktSeiType.AutoCompleteCustomSource = autoCompleteUndoknktSei
        cmbUndoknktSeiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbUndoknktSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 栄養マネジメント加算の算定有無情報
        autoCompleteEiyomngtSei.AddRange(arrEiyomngtSei)
        ' Stored values for this column are matched on one leading character.
        cmbEiyomngtSeiType.Items = arrEiyomngtSei
        cmbEiyomngtSeiType.Editable = True
        cmbEiyomngtSeiType.AutoCompleteCustomSource = autoCompleteEiyomngtSei
        cmbEiyomngtSeiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbEiyomngtSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 口腔機能向上加算の算定有無情報
        autoCompleteKokuknktSei.AddRange(arrKokuknktSei)
        ' Stored values for this column are matched on one leading character.
        cmbKokuknktSeiType.Items = arrKokuknktSei
        cmbKokuknktSeiType.Editable = True
        cmbKokuknktSeiType.AutoCompleteCustomSource = autoCompleteKokuknktSei
        cmbKokuknktSeiType.AutoCompleteMode = AutoCompleteMode.Append
        cmbKokuknktSeiType.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' 事業所評価加算の算定有無情報
        autoCompleteJigyohyokkSn.AddRange(arrJigyohyokkSn)
        ' Stored values for this column are matched on one leading character.
        cmbJigyohyokkSnType.Items = arrJigyohyokkSn
        cmbJigyohyokkSnType.Editable = True
        cmbJigyohyokkSnType.AutoCompleteCustomSource = autoCompleteJigyohyokkSn
        cmbJigyohyokkSnType.AutoCompleteMode = AutoCompleteMode.Append
        cmbJigyohyokkSnType.AutoCompleteSource = AutoCompleteSource.CustomSource


        ' Only row 0 receives combo cell types here, in columns 2, 4, 10, 12, 13 and 16 to 27. The
        ' other columns stay as the sheet's default cells. The same cell type instances are
        ' assigned to every loaded row below, so changing one instance's items or settings affects
        ' every cell that uses it.
        With NEAG53_vaSp.Sheets(0)
            ' 訂正区分
            .Cells(0, 2).CellType = cmbTeiseikbnType
            ' サービス種類
            .Cells(0, 4).CellType = cmbSvcesrType
            ' 総合事業実施区分
            .Cells(0, 10).CellType = cmbSougojgsttyType
            ' 算定方法区分
            .Cells(0, 12).CellType = cmbSanteikysType
            ' 減額の有無
            .Cells(0, 13).CellType = cmbSikyugdType
            ' 事業対象者
            .Cells(0, 16).CellType = cmbJigyotysType
            ' 要支援１
            .Cells(0, 17).CellType = cmbYosienYitiType
            ' 要支援２
            .Cells(0, 18).CellType = cmbYosienNiType
            ' 要介護１
            .Cells(0, 19).CellType = cmbYokaigoYitiType
            ' 要介護２
            .Cells(0, 20).CellType = cmbYokaigoNiType
            ' 要介護３
            .Cells(0, 21).CellType = cmbYokaigoSanType
            ' 要介護４
            .Cells(0, 22).CellType = cmbYokaigoShiType
            ' 要介護５
            .Cells(0, 23).CellType = cmbYokaigoGoType
            ' 運動機能向上加算の算定有無
            .Cells(0, 24).CellType = cmbUndoknktSeiType
            ' 栄養マネジメント加算の算定有無
            .Cells(0, 25).CellType = cmbEiyomngtSeiType
            ' 口腔機能向上加算の算定有無
            .Cells(0, 26).CellType = cmbKokuknktSeiType
            ' 事業所評価加算の算定有無
            .Cells(0, 27).CellType = cmbJigyohyokkSnType

        End With

        ' 前月作成/前月取込(初めの時)以外の表示用
        If m_strTblCreateDate <> "" Then

            'レコードセットの取得
200:

            ' From this point the handler is SQL_ERR. It covers both the query and the whole
            ' row-filling loop, so a conversion error in any cell is also reported as a DB read
            ' failure.
            On Error GoTo SQL_ERR


            ' An open recordset is closed before it is replaced. On a normal first load the object
            ' created earlier is still closed, so nothing happens here.
            If m_retNEAG53info.State = ADODB.ObjectStateEnum.adStateOpen Then m_retNEAG53info.Close()

            'DB値設定
            strSQL = "SELECT * FROM N9008_SGSARVTSTBL where N9008_HOKENSYANO='" & Replace(m_strHonkenId, "'", "''") & "' and  N9008_CREDATE =#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "# order by N9008_RECSEQ"
            ' The id has each single quote doubled so it stays inside its string literal. The
            ' creation date is formatted to seconds and wrapped in # date delimiters, so only rows
            ' stamped with exactly that second match. ORDER BY N9008_RECSEQ sets the grid row
            ' order.
            m_retNEAG53info = NEA_Comn.g_objADOCn.Execute(strSQL)

            ' No rows for a non-empty creation date is treated as fatal. The message box is
            ' followed by End, which stops the whole application rather than just this form.
            If m_retNEAG53info.RecordCount = 0 Then
                ' The Code and Reason shown here come from i and strMSG, which at this point are
                ' still 0 and empty.
                MsgBox("介護予防・日常生活支援総合事業サービスコード訂正連絡票情報取得でエラーが発生しました。" & vbCrLf _
                           & "処理を終了します。" & vbCrLf & vbCrLf & " Code=" & i & vbCrLf & " Reason=" & strMSG, MsgBoxStyle.Critical, Me.Text)
                End ' システムを終了する
            End If


            ' The grid is sized to exactly one row per record. Row 0, which already carries its
            ' cell types, stays in place, and each row's combo cell types are assigned again
            ' inside the loop.
            NEAG53_vaSp.Sheets(0).RowCount = m_retNEAG53info.RecordCount
            ' The cursor is put on the first record. MoveNext at the end of each pass keeps record
            ' number i aligned with grid row i.
            m_retNEAG53info.MoveFirst()

            ' 明細にデータセット
            For i = 0 To m_retNEAG53info.RecordCount - 1

                ' Each pass writes columns 0 to 27 of row i from the current record. Columns whose
                ' source field is DBNull are not written, so they keep the sheet's default empty
                ' text.
                With NEAG53_vaSp.Sheets(0)

                    ' 異動年月日
                    .Cells(i, 0).Text = NEAG53_FormatGYMD(m_retNEAG53info.Fields("N9008_IDOYMD").Value)
                    ' 訂正年月日
                    .Cells(i, 1).Text = NEAG53_FormatGYMD(m_retNEAG53info.Fields("N9008_TEISEIYMD").Value)
                    ' 訂正区分
                    .Cells(i, 2).CellType = cmbTeiseikbnType
                    ' The code lookup compares the field text with the first character of each
                    ' entry and stops at the first match. The cell then shows the whole entry. If
                    ' nothing matches, the cell text is not set. This field has no DBNull check,
                    ' and DBNull.ToString gives an empty string.
                    For j As Integer = 0 To UBound(arrTeiseikbn, 1)
                        If m_retNEAG53info.Fields("N9008_TEISEIKBNCD").Value.ToString = Strings.Left(arrTeiseikbn(j), 1) Then
                            .Cells(i, 2).Text = arrTeiseikbn(j)
                            Exit For
                        End If
                    Next
                    ' 介護予防・日常生活支援総合事業被保険者番号
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_KISAIHKNNO").Value) Then
                        ' The value is trimmed, which removes padding from fixed-width columns. A
                        ' null leaves column 3 blank.
                        .Cells(i, 3).Text = Trim(m_retNEAG53info.Fields("N9008_KISAIHKNNO").Value)
                    End If
                    ' サービス種類
                    .Cells(i, 4).CellType = cmbSvcesrType
                    ' Here the match uses two leading characters. A stored "12" selects the first
                    ' entry that begins with "12", and a one-character code cannot match any
                    ' entry.
                    For j As Integer = 0 To UBound(arrSvcesr, 1)
                        If m_retNEAG53info.Fields("N9008_SVCESRCD").Value.ToString = Strings.Left(arrSvcesr(j), 2) Then
                            .Cells(i, 4).Text = arrSvcesr(j)
                            Exit For
                        End If
                    Next
                    ' サービス項目コード
                    .Cells(i, 5).Text = Trim(m_retNEAG53info.Fields("N9008_SVCEKOCD").Value)
                    ' 適用開始年月日
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_TEKIYOUSTRYM").Value) Then
                        ' For the validity dates, null is skipped and the value is trimmed before
                        ' NEAG53_FormatGYMD. The two dates in columns 0 and 1 are passed to the
                        ' formatter raw, with neither a null check nor Trim.
                        .Cells(i, 6).Text = NEAG53_FormatGYMD(Trim(m_retNEAG53info.Fields("N9008_TEKIYOUSTRYM").Value))
                    End If
                    ' 適用終了年月日
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_TEKIYOUENDYM").Value) Then
                        ' The same null check and trimming apply to the end date before it is
                        ' formatted.
                        .Cells(i, 7).Text = NEAG53_FormatGYMD(Trim(m_retNEAG53info.Fields("N9008_TEKIYOUENDYM").Value))
                    End If
                    ' サービス項目名称
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_SVCENM").Value) Then
                        ' The name is copied as trimmed text, and a null leaves the cell empty.
                        .Cells(i, 8).Text = Trim(m_retNEAG53info.Fields("N9008_SVCENM").Value)
                    End If
                    ' 単位数
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_TANNISU").Value) Then
                        ' The units are shown as trimmed text with no numeric formatting, so the
                        ' grid shows whatever the database returns.
                        .Cells(i, 9).Text = Trim(m_retNEAG53info.Fields("N9008_TANNISU").Value)
                    End If
                    ' 算定単位数
                    .Cells(i, 10).CellType = cmbSougojgsttyType
                    ' Column 10 uses the arrSougojgstty cell type and list, with a two-character
                    ' match on N9008_SANTEITANICD.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_SANTEITANICD").Value) Then
                        ' A value equal to NEA_Comn.g_strInit is written literally without a list
                        ' lookup. A value not found in the list can still appear in the cell this
                        ' way. String.Equals compares ordinally, so case matters.
                        If String.Equals(m_retNEAG53info.Fields("N9008_SANTEITANICD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 10).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrSougojgstty, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_SANTEITANICD").Value.ToString, Strings.Left(arrSougojgstty(j), 2)) Then
                                    .Cells(i, 10).Text = arrSougojgstty(j)
                                    Exit For
                                End If
                            Next
                        End If

                    End If

                    '区分支給限度
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_SEIGENSU").Value) Then
                        ' The limit value is copied as trimmed text when it is not null.
                        .Cells(i, 11).Text = Trim(m_retNEAG53info.Fields("N9008_SEIGENSU").Value)
                    End If
                    ' 算定方法区分
                    .Cells(i, 12).CellType = cmbSanteikysType
                    ' This is the same three-way rule: null leaves the cell empty, g_strInit is
                    ' shown as is, and anything else is looked up on two leading characters.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_SANTEIKKNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_SANTEIKKNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 12).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrSanteikys, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_SANTEIKKNCD").Value.ToString, Strings.Left(arrSanteikys(j), 2)) Then
                                    .Cells(i, 12).Text = arrSanteikys(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '減額の有無
                    .Cells(i, 13).CellType = cmbSikyugdType
                    ' This is the same rule, but the lookup in arrSikyugd uses a single leading
                    ' character.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_GENDOTSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_GENDOTSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 13).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrSikyugd, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_GENDOTSKBNCD").Value.ToString, Strings.Left(arrSikyugd(j), 1)) Then
                                    .Cells(i, 13).Text = arrSikyugd(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '給付率
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_KYUUFURITU").Value) Then
                        ' The rate is shown as trimmed text, with no percentage or decimal
                        ' formatting.
                        .Cells(i, 14).Text = Trim(m_retNEAG53info.Fields("N9008_KYUUFURITU").Value)
                    End If
                    '負担額
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_FUTANNGAKU").Value) Then
                        ' The amount is also copied as trimmed text when present.
                        .Cells(i, 15).Text = Trim(m_retNEAG53info.Fields("N9008_FUTANNGAKU").Value)
                    End If

                    '事業対象者情報
                    .Cells(i, 16).CellType = cmbJigyotysType
                    ' Columns 16 to 23 all resolve their codes against the one shared arrJissiKBN
                    ' list on a single leading character. A stored "1" therefore shows the same
                    ' entry in every one of these columns.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_JIGYOTSSJSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_JIGYOTSSJSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 16).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_JIGYOTSSJSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 16).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要支援１）
                    .Cells(i, 17).CellType = cmbYosienYitiType
                    ' This repeats the column 16 rule for its own field and column.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOSIEN1JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOSIEN1JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 17).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOSIEN1JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 17).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要支援２）
                    .Cells(i, 18).CellType = cmbYosienNiType
                    ' This repeats the same rule for the next field, in column 18.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOSIEN2JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOSIEN2JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 18).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOSIEN2JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 18).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要介護1）	
                    .Cells(i, 19).CellType = cmbYokaigoYitiType
                    ' This repeats the same rule for column 19.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOKAIG1JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG1JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 19).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG1JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 19).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要介護2）	
                    .Cells(i, 20).CellType = cmbYokaigoNiType
                    ' This repeats the same rule for column 20.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOKAIG2JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG2JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 20).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG2JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 20).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要介護3）	
                    .Cells(i, 21).CellType = cmbYokaigoSanType
                    ' This repeats the same rule for column 21.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOKAIG3JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG3JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 21).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG3JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 21).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要介護4）	
                    .Cells(i, 22).CellType = cmbYokaigoShiType
                    ' This repeats the same rule for column 22.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOKAIG4JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG4JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 22).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG4JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 22).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '総合事業の対象者かどうかの判断情報（要介護5）
                    .Cells(i, 23).CellType = cmbYokaigoGoType
                    ' This is the last column that uses the shared list.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_YOKAIG5JSKBNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG5JSKBNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 23).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJissiKBN, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_YOKAIG5JSKBNCD").Value.ToString, Strings.Left(arrJissiKBN(j), 1)) Then
                                    .Cells(i, 23).Text = arrJissiKBN(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '運動機能向上加算の算定有無
                    .Cells(i, 24).CellType = cmbUndoknktSeiType
                    ' Columns 24 to 27 each use their own list, with a single-character match and
                    ' the same g_strInit pass-through.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_UNDOKNKTSEICD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_UNDOKNKTSEICD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 24).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrUndoknktSei, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_UNDOKNKTSEICD").Value.ToString, Strings.Left(arrUndoknktSei(j), 1)) Then
                                    .Cells(i, 24).Text = arrUndoknktSei(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '栄養マネジメント加算の算定有無
                    .Cells(i, 25).CellType = cmbEiyomngtSeiType
                    ' This follows the same single-character lookup, against arrEiyomngtSei.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_EIYOMNGTSEICD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_EIYOMNGTSEICD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 25).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrEiyomngtSei, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_EIYOMNGTSEICD").Value.ToString, Strings.Left(arrEiyomngtSei(j), 1)) Then
                                    .Cells(i, 25).Text = arrEiyomngtSei(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '口腔機能向上加算の算定有無
                    .Cells(i, 26).CellType = cmbKokuknktSeiType
                    ' This follows the same single-character lookup, against arrKokuknktSei.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_KOKUKNKTSEICD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_KOKUKNKTSEICD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 26).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrKokuknktSei, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_KOKUKNKTSEICD").Value.ToString, Strings.Left(arrKokuknktSei(j), 1)) Then
                                    .Cells(i, 26).Text = arrKokuknktSei(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    '事業所評価加算の算定有無
                    .Cells(i, 27).CellType = cmbJigyohyokkSnType
                    ' This is the final column of the row. After it the loop advances the
                    ' recordset.
                    If Not IsDBNull(m_retNEAG53info.Fields("N9008_JIGYOHYOKKSNCD").Value) Then
                        If String.Equals(m_retNEAG53info.Fields("N9008_JIGYOHYOKKSNCD").Value.ToString, NEA_Comn.g_strInit) Then
                            .Cells(i, 27).Text = NEA_Comn.g_strInit
                        Else
                            For j As Integer = 0 To UBound(arrJigyohyokkSn, 1)
                                If String.Equals(m_retNEAG53info.Fields("N9008_JIGYOHYOKKSNCD").Value.ToString, Strings.Left(arrJigyohyokkSn(j), 1)) Then
                                    .Cells(i, 27).Text = arrJigyohyokkSn(j)
                                    Exit For
                                End If
                            Next
                        End If
                    End If


                End With

                'Get next
                m_retNEAG53info.MoveNext()
            Next
        End If

        ' The cursor is reset only on this normal path. Both error paths end the program instead.
        Me.Cursor = Cursors.Default
        ' Exit Sub keeps the successful path from running into the error handlers below, which
        ' would end the application.
        Exit Sub

' This handler catches errors raised before the database read, such as a failing list fetch or
' cell setup.
STEP_ERR:
        ' The message carries the error number and description of the error that triggered the
        ' jump.
        strMSG = "NEAG53(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
           & " Code=" & Err.Number & vbCrLf _
           & " Reason=" & Err.Description

        ' After the message box is closed, End terminates the process immediately without running
        ' further form code.
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)
        End

' This handler catches errors in the query, the recordset access and the whole fill loop.
SQL_ERR:
        ' The DB-specific wording tells this path apart from STEP_ERR. It reports the same error
        ' number and description.
        strMSG = "NEAG53(Form_Load関数)でエラーが発生しました(DBレコード取得処理)。" & vbCrLf & vbCrLf _
          & " Code=" & Err.Number & vbCrLf _
          & " Reason=" & Err.Description

        ' As with the other handler, the application ends once the user closes the message.
        MsgBox(strMSG, MsgBoxStyle.Critical, Me.Text)
        End


    End Sub

End Class
