' Sets up the correction-entry form when it loads. It centres the form and fills every era (GG)
' combo from the slash-separated era list. It fills the year, month and day combos through
' NEA_DateLoad, and fills the coded combos from lists returned by NEA_GetEntryDBInfo. Control then
' splits on m_strTblCreateDate: a value there means the stored correction rows are fetched into
' g_N9004Tbl and copied onto the four tab pages, while an empty value defaults the correction date
' to today and hands the combos to NEAG04_InitReflection. The lists must be loaded before the
' record is shown, because the sex combo is matched against arrSex. Afterwards the selection in
' '*' combos and in the text boxes is collapsed, and any run-time error ends the application after
' a message.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ADODB
Imports System.Data.Odbc

Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads and takes one of two paths depending on m_strTblCreateDate. A
    ''' non-empty value reloads an existing correction record for m_strHonkenId and leaves the
    ''' search button disabled. An empty value starts a fresh entry dated today and enables search.
    ''' Both paths share the list setup before them and the selection clean-up after them. Any error
    ''' ends the application through FORMLOAD_ERR.
    ''' </summary>
    Private Sub NEAG04_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

        '------------------------------------------------------------------------------------------------------------------------------------------
        '   機能：フォームの初期設定を行う
        '　引数：なし
        ' 戻値：なし
        ' 機能：フォームの初期表示設定を行う
        '------------------------------------------------------------------------------------------------------------------------------------------

        Dim iErrSyubetu As Integer

        ' Unstructured error handling covers the whole routine: from here on, any run-time error
        ' jumps to FORMLOAD_ERR. Option Strict is Off, so calls made through the objects returned
        ' by Controls_Renamed are bound late and resolved at run time. A misspelled control name,
        ' or a control without AddItem or Text, therefore fails here while the program runs and is
        ' never caught at compile time.
        On Error GoTo FORMLOAD_ERR

        ' Loop counter shared by every list-filling loop and by the outer loop over the fetched
        ' correction rows.
        Dim i As Integer
        ' Inner counter used only while matching the stored sex code against the entries of
        ' arrSex.
        Dim j As Integer

        ' Receives the reason text from NEAP01_GetN9004Info_proc, which is printed when the fetch
        ' fails. The error handler later overwrites it with its own message.
        Dim RtnErrCodeReson As String

        RtnErrCodeReson = ""

        'フォームの表示位置を設定
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' Centres the form on the primary screen, which is not necessarily the screen the
        ' application runs on. The division yields a Double that is converted to Integer on
        ' assignment, rounding half to even. For example, a 1920-pixel screen and a 1001-pixel
        ' form give 919 / 2 = 459.5, which is stored as 460.
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' The wait cursor stays on through all the list loading and database work. It is set back
        ' to Default just before the normal exit and just before the End that follows a failed
        ' fetch.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        'モジュール変数.個人番号を取得 2ケタ目から10ケタを切り出し
        m_strHonkenId = Mid(g_strHihknNo, 2, 10)

        'タブ「住基住民・資格情報」を一番手前にする
        Tab11.BringToFront()

        '年号の配列を作成
        g_arrNengou = Split(g_strNengou, "/")

        '異動年月日（GG）に年号をセット
        For i = 0 To UBound(g_arrNengou) Step 1
            ' g_arrNengou comes from splitting g_strNengou on '/', so each era combo lists the
            ' eras in the order they appear in that string; the third slash-separated field, for
            ' example, lands at index 2. The new-entry branch searches the same array again to
            ' preselect the current era. An entry is only picked there if it ends with the era
            ' text that NEAG00.FormatDate produces.
            Call NEAG04_cboIDoYMDGG.Items.Add(g_arrNengou(i))
        Next

        '訂正年月日（GG）に年号をセット
        For i = 0 To UBound(g_arrNengou) Step 1
            ' The correction-date era combo sits directly on the form, unlike the tab-page combos
            ' below. The new-entry branch later preselects it from the current system date.
            Call NEAG04_cboTeiSeiYMDGG.Items.Add(g_arrNengou(i))
        Next

        '介護保険タブ（Tab11）の日付のコンボボックス（GG）に年号をセット
        For i = 0 To UBound(g_arrNengou) Step 1
            ' Tab-page combos are looked up by name through Controls_Renamed and filled with
            ' AddItem. Each date on the tab pages has its own GG combo and its own loop with an
            ' identical item list, and the same pattern repeats for every start and end date
            ' below.
            Call Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").AddItem(g_arrNengou(i))
        Next

        ' The NyuKo start and end dates each have their own era combo. The two are filled
        ' independently, and nothing here ties the end era to the start era.
        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").AddItem(g_arrNengou(i))
        Next

        ' The SKAKLos date gets the same era list as the SKAKGet date filled above. The call goes
        ' to the object returned by the lookup without a cast, which Option Strict Off permits.
        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            ' Tab12 holds the start/end pairs for the HMNGND, TNKGND, HYJN, RiYo, SKN and KYFDWN
            ' periods. Each pair gets two separate loops, one per combo, with the same items.
            Call Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            ' Tab13's two date pairs, Tok and Fuku, get the same era list. Their YY, MM and DD
            ' parts are filled afterwards by NEA_DateLoad in the same start-then-end order.
            Call Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            ' Tab14 has four date pairs, and each of its eight GG combos receives the full era
            ' list. Any era can be chosen for any period, whatever dates are already entered
            ' elsewhere.
            Call Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").AddItem(g_arrNengou(i))
        Next

        For i = 0 To UBound(g_arrNengou) Step 1
            ' Last era loop. After it, the YY, MM and DD combos of the same dates are filled by
            ' NEA_DateLoad, which always takes the three combos of one date in that order.
            Call Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").AddItem(g_arrNengou(i))
        Next

        '訂正年月日（YY,MM,DD）のコンボボックスに年月日をセット
        Call NEA_DateLoad(NEAG04_cboTeiSeiYMDYY, NEAG04_cboTeiSeiYMDMM, NEAG04_cboTeiSeiYMDDD)

        '異動日のコンボボックスに年月日をセット
        Call NEA_DateLoad(NEAG04_cboIDoYMDYY, NEAG04_cboIDoYMDMM, NEAG04_cboIDoYMDDD)

        '生年月日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboBirthdayYY"), Tab11.Controls_Renamed("NEAG04_cboBirthdayMM"), Tab11.Controls_Renamed("NEAG04_cboBirthdayDD"))

        '介護資格取得日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY"), Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM"), Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD"))

        '介護資格喪失日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY"), Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM"), Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD"))

        '入所(院)開始年月日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY"), Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM"), Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD"))

        '入所(院)終了年月日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY"), Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM"), Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD"))

        '居宅計画作成開始年月日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY"), Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM"), Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD"))

        '居宅計画作成終了年月日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY"), Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM"), Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD"))

        '負担(給付)額減額と所得照会の請求日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY"), Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM"), Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD"))

        '負担割合（給付割合）開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD"))

        '負担割合（給付割合）終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD"))

        '段階（給付額）額開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD"))

        '段階（給付額）額終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD"))

        '非該当開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD"))

        '非該当終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD"))

        '要介護度利用者割合開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD"))

        '要介護度利用者割合終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD"))

        '旧措置者開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD"))

        '旧措置者終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD"))

        '経過措置の割増と減額開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY"), Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM"), Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD"))

        '経過措置の割増と減額終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY"), Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM"), Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD"))

        '特養費補足給付額開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY"), Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM"), Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD"))

        '特養費補足給付額終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY"), Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM"), Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD"))

        '入院時中食費給付額開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY"), Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM"), Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD"))

        '入院時中食費給付額終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY"), Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM"), Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD"))

        '養護・軽費者開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY"), Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM"), Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD"))

        '養護・軽費者終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY"), Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM"), Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD"))

        '特例特別措置開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY"), Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM"), Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD"))

        '特例特別措置終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY"), Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM"), Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD"))

        '二割開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY"), Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM"), Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD"))

        '二割終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY"), Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM"), Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD"))

        '三割開始日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY"), Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM"), Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD"))

        '三割終了日のコンボボックスに年月日をセット
        Call NEA_DateLoad(Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY"), Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM"), Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD"))

        '異動事由をセット
        arrIDoJiYu = NEA_GetEntryDBInfo(25)
        ' Each coded list comes from NEA_GetEntryDBInfo called with a fixed selector and is kept
        ' in a form-level array, not a local. This lets the same entries be compared against
        ' stored codes later in this routine. The combos receive the entries unchanged and in
        ' array order.
        For i = 0 To UBound(arrIDoJiYu) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").AddItem(arrIDoJiYu(i))
        Next

        '性別をセット
        arrSex = NEA_GetEntryDBInfo(18)
        ' arrSex is reused in the record branch, where the stored sex code is compared with the
        ' first character of each entry. An entry is found only if it begins with that code.
        For i = 0 To UBound(arrSex) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboSex").AddItem(arrSex(i))
        Next

        'マイナンバー保険者区分をセット
        arrMYoKaiGKBN = NEA_GetEntryDBInfo(27)
        ' The MYoKaiGKBN list is loaded with a different selector from the YoKaiGKBN list below.
        ' In the record branch the two combos are filled from separate code and name fields of the
        ' row.
        For i = 0 To UBound(arrMYoKaiGKBN) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").AddItem(arrMYoKaiGKBN(i))
        Next

        '要介護区分をセット
        arrYoKaiGKBN = NEA_GetEntryDBInfo(1)
        For i = 0 To UBound(arrYoKaiGKBN) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").AddItem(arrYoKaiGKBN(i))
        Next

        '差区生成区分をセット
        arrSaKuSeiKBN = NEA_GetEntryDBInfo(17)
        ' This combo and several later ones may hold '*' as a stored value. The record branch
        ' writes the '*' straight into the combo's Text rather than selecting one of the list
        ' entries added here.
        For i = 0 To UBound(arrSaKuSeiKBN) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").AddItem(arrSaKuSeiKBN(i))
        Next

        '把握送信生成区分をセット
        arrHNSNSeiKBN = NEA_GetEntryDBInfo(30)
        ' The record branch fills this combo from strTblHNSnSeiKBN and its NM field. The letter
        ' case of those names differs from the control name without effect, because Visual Basic
        ' identifiers are case-insensitive.
        For i = 0 To UBound(arrHNSNSeiKBN) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").AddItem(arrHNSNSeiKBN(i))
        Next

        '高齢受給者証情報の件数をセット
        arrKoHiFTJGNum = NEA_GetEntryDBInfo(28)
        For i = 0 To UBound(arrKoHiFTJGNum) Step 1
            ' This list comes from the database, but the record branch builds the displayed text
            ' for codes '1' and '2' from fixed labels and does not look the code up in this array.
            Call Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").AddItem(arrKoHiFTJGNum(i))
        Next

        '送信種別をセット
        arrSNSeiSBT = NEA_GetEntryDBInfo(29)
        For i = 0 To UBound(arrSNSeiSBT) Step 1
            Call Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").AddItem(arrSNSeiSBT(i))
        Next


        '費用限度額・対象額の非該当区分をセット
        arrHYJNKBN = NEA_GetEntryDBInfo(31)
        For i = 0 To UBound(arrHYJNKBN) Step 1
            ' From here the lists go to Tab12, and later to Tab13 and Tab14. Each lookup must find
            ' a control of the given name on the tab it is called on, or the late-bound AddItem
            ' fails and the error handler ends the application.
            Call Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").AddItem(arrHYJNKBN(i))
        Next

        '減額利用者割合の減額生成区分をセット
        arrGenSNSeiKBN = NEA_GetEntryDBInfo(32)
        For i = 0 To UBound(arrGenSNSeiKBN) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").AddItem(arrGenSNSeiKBN(i))
        Next

        '要介護度利用者割合の利用者割合区分をセット
        arrRiYoKBN = NEA_GetEntryDBInfo(33)
        For i = 0 To UBound(arrRiYoKBN) Step 1
            Call Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").AddItem(arrRiYoKBN(i))
        Next

        '特別措置の申請区分をセット
        arrTokSinchuKbn = NEA_GetEntryDBInfo(510)
        For i = 0 To UBound(arrTokSinchuKbn) Step 1
            ' Tab13's three coded lists are filled in sequence. In the record branch, each of
            ' these combos compares its trimmed stored code with '*' before building 'code:name'
            ' text.
            Call Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").AddItem(arrTokSinchuKbn(i))
        Next

        '特別措置の解除区分
        arrTokKaisaKbn = NEA_GetEntryDBInfo(511)
        For i = 0 To UBound(arrTokKaisaKbn) Step 1
            Call Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").AddItem(arrTokKaisaKbn(i))
        Next

        '特別措置の減額対象
        arrTokGenTai = NEA_GetEntryDBInfo(512)
        For i = 0 To UBound(arrTokGenTai) Step 1
            Call Tab13.Controls_Renamed("NEAG04_cboTokGenTai").AddItem(arrTokGenTai(i))
        Next

        '初期帳票特記の利用選択区分
        arrSyokiboSvKbn = NEA_GetEntryDBInfo(513)
        For i = 0 To UBound(arrSyokiboSvKbn) Step 1
            ' This Tab12 list is loaded after the Tab13 lists. In the record branch its displayed
            ' value is chosen from fixed texts for '1', '2' and '*', not taken from this array.
            Call Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").AddItem(arrSyokiboSvKbn(i))
        Next

        '任意情報の区分
        arrNIJIKBN = NEA_GetEntryDBInfo(514)
        For i = 0 To UBound(arrNIJIKBN) Step 1
            Call Tab14.Controls_Renamed("NEAG04_cboYobouKBN").AddItem(arrNIJIKBN(i))
        Next

        '特例特別措置の種類区分
        arrTokureiKBN = NEA_GetEntryDBInfo(520)
        For i = 0 To UBound(arrTokureiKBN) Step 1
            ' Last list loaded. All lists are filled before the branch on m_strTblCreateDate, so
            ' both the record display and NEAG04_InitReflection run after the combos have their
            ' items.
            Call Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").AddItem(arrTokureiKBN(i))
        Next


        '訂正区分の初期化
        g_intTeiseiInfKbn = 1

        'テーブル変数を初期化
        g_tblJikyuTbl = Nothing


        '訂正年月日が設定されているか
        If m_strTblCreateDate <> "" Then
            'あり
            NEAG04_cmdSearch.Enabled = False
            '受給者訂正連絡票情報を全て取得する
            If Not NEAP01_GetN9004Info_proc(m_strHonkenId, NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss"), iErrSyubetu, RtnErrCodeReson) Then
                ' Reached when NEAP01_GetN9004Info_proc returns False. The fetch is keyed by
                ' m_strHonkenId, which holds the ten characters of g_strHihknNo starting at the
                ' second character, and by m_strTblCreateDate reformatted to yyyy/MM/dd HH:mm:ss.
                ' The failure is reported through iErrSyubetu and RtnErrCodeReson, and both are
                ' printed in this message.
                MsgBox("受給者訂正連絡票情報取得でエラーが発生しました。" & vbCrLf & _
                       "処理を終了します。" & vbCrLf & vbCrLf & _
                       " Code=" & iErrSyubetu & vbCrLf & _
                       " Reason=" & RtnErrCodeReson, MsgBoxStyle.Critical, Me.Text)
                ' The cursor is restored before End, because End stops the whole process at once
                ' without returning to this routine or reaching the normal exit path.
                Me.Cursor = System.Windows.Forms.Cursors.Default
                End
            End If

            '訂正区分が「すべての訂正」の場合
            If g_N9004Tbl(0).strTblTeiSeiKBN = "2" Then
                ' Only the first fetched row decides the correction type: '2' checks this option
                ' and '3' checks the deletion option. Any other value leaves both options as they
                ' were before load.
                NEAG04_optSyuuSei.Checked = True
                '訂正区分が「差し区削除」の場合
            ElseIf g_N9004Tbl(0).strTblTeiSeiKBN = "3" Then
                NEAG04_optSaKuJyo.Checked = True
            End If
            'g_N9004Tblの個数分だけループ
            For i = 0 To UBound(g_N9004Tbl) Step 1
                '訂正年月日(画面左上コンボボックス)にセット。
                NEAG04_cboTeiSeiYMDGG.Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTeiSeiYMD)
                ' NEAG04_GetGYMD is called once per part, with selector 1 to 4 for the GG, YY, MM
                ' and DD combos, and the same selector-to-combo pattern is used for every date
                ' below. The loop visits every row of g_N9004Tbl but writes to the same controls
                ' each time, so the values left on screen are those of the last row.
                NEAG04_cboTeiSeiYMDYY.Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTeiSeiYMD)
                NEAG04_cboTeiSeiYMDMM.Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTeiSeiYMD)
                NEAG04_cboTeiSeiYMDDD.Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTeiSeiYMD)

                '被保険者番号をセット
                NEAG04_txtHiHKNNo.Text = Trim(g_N9004Tbl(i).strTblHiHKNNo)
                '基礎年金番号をセット
                NEAG04_txtKiSaiHKNNo.Text = Trim(g_N9004Tbl(i).strTblKiSaiHKNNo)

                '異動年月日(GG)
                NEAG04_cboIDoYMDGG.Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblIdoYMD)
                '異動年月日(YY)
                NEAG04_cboIDoYMDYY.Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblIdoYMD)
                '異動年月日(MM)
                NEAG04_cboIDoYMDMM.Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblIdoYMD)
                '異動年月日(DD)
                NEAG04_cboIDoYMDDD.Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblIdoYMD)

                '被保険者カナをセット
                Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text = Trim(g_N9004Tbl(i).strTblHiHKNKaNa)

                '異動事由
                Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text = IIf(Trim(g_N9004Tbl(i).strTblIdoJiYu & g_N9004Tbl(i).strTblIdoJiYuNM) = "", "", Trim(g_N9004Tbl(i).strTblIdoJiYu & ":" & g_N9004Tbl(i).strTblIdoJiYuNM))

                '生年月日(年号)をセット
                Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblBirthday)
                '生年月日(年)をセット
                Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblBirthday)
                '生年月日(月)をセット
                Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblBirthday)
                '生年月日(日)をセット
                Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblBirthday)

                '性別
                For j = 0 To UBound(arrSex)
                    ' The loop has no Exit For, so if several entries share the first character,
                    ' the last of them wins. If none matches, the combo keeps whatever text it
                    ' already had, which may be the value from the previous row. For example, a
                    ' stored '2' selects the entry whose text begins with '2'.
                    If g_N9004Tbl(i).strTblSex = Strings.Left(arrSex(j), 1) Then
                        Tab11.Controls_Renamed("NEAG04_cboSex").Text = arrSex(j)
                    End If
                Next

                '介護保険資格取得年月日(GG)
                Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSKAKGetYMD)
                '介護保険資格取得年月日(YY)
                Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSKAKGetYMD)
                '介護保険資格取得年月日(MM)
                Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSKAKGetYMD)
                '介護保険資格取得年月日(DD)
                Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSKAKGetYMD)

                '介護保険資格喪失年月日(GG)
                Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSKAKLosYMD)
                '介護保険資格喪失年月日(YY)
                Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSKAKLosYMD)
                '介護保険資格喪失年月日(MM)
                Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSKAKLosYMD)
                '介護保険資格喪失年月日(DD)
                Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSKAKLosYMD)

                ''マイナンバー保険区分(nn:NN)
                Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblMyoKaiGKBN & g_N9004Tbl(i).strTblMyoKaiGKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblMyoKaiGKBN & ":" & g_N9004Tbl(i).strTblMyoKaiGKBNNM))


                ''要介護区分(nn:NN)
                Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblYoKaiGKBN & g_N9004Tbl(i).strTblYoKaiGKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblYoKaiGKBN & ":" & g_N9004Tbl(i).strTblYoKaiGKBNNM))

                '入所(院)開始年月日(GG)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblNyuKoStrYMD)
                '入所(院)開始年月日(YY)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblNyuKoStrYMD)
                '入所(院)開始年月日(MM)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblNyuKoStrYMD)
                '入所(院)開始年月日(DD)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblNyuKoStrYMD)

                '入所(院)終了年月日(GG)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblNyuKoEndYMD)
                '入所(院)終了年月日(YY)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblNyuKoEndYMD)
                '入所(院)終了年月日(MM)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblNyuKoEndYMD)
                '入所(院)終了年月日(DD)
                Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblNyuKoEndYMD)

                '差区生成区分
                If g_N9004Tbl(i).strTblSaKuSeiKBN = "*" Then
                    '無しの場合は「＊」のみ
                    Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = "*"
                Else
                    ' IIf evaluates both branches before choosing. The blank test joins code and
                    ' name without the colon: a code '01' with a blank name gives '01:', while a
                    ' blank code and a blank name leave the combo empty instead of showing a lone
                    ' ':'. The '*' test above compares the untrimmed value, so only an exact
                    ' single '*' takes the star-only branch.
                    Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblSaKuSeiKBN & g_N9004Tbl(i).strTblSaKuSeiKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblSaKuSeiKBN & ":" & g_N9004Tbl(i).strTblSaKuSeiKBNNM))
                End If
                '支給決定通知書番号をセット
                Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text = Trim(g_N9004Tbl(i).strTblSienJGYSyoNo)
                '居宅計画作成開始日(GG)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblKTKPLNStrYMD)
                '居宅計画作成開始日(YY)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblKTKPLNStrYMD)
                '居宅計画作成開始日(MM)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblKTKPLNStrYMD)
                '居宅計画作成開始日(DD)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblKTKPLNStrYMD)

                '居宅計画作成終了日(GG)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblKTKPLNEndYMD)
                '居宅計画作成終了日(YY)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblKTKPLNEndYMD)
                '居宅計画作成終了日(MM)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblKTKPLNEndYMD)
                '居宅計画作成終了日(DD)
                Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblKTKPLNEndYMD)

                '負担額減額所得証明書の生成区分
                If g_N9004Tbl(i).strTblHNSnSeiKBN = "*" Then
                    '無しの場合は「＊」のみ
                    Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = "*"
                Else
                    ' Same rules as the other coded combos: an exact '*' is shown alone, otherwise
                    ' code and name are joined with a colon, and when both are blank the combo is
                    ' emptied.
                    Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblHNSnSeiKBN & g_N9004Tbl(i).strTblHNSnSeiKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblHNSnSeiKBN & ":" & g_N9004Tbl(i).strTblHNSnSeiKBNNM))
                End If


                '負担額減額所得証明書の生成年月日(年号)
                Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSnSeiYMD)
                '負担額減額所得証明書の生成年月日(年)
                Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSnSeiYMD)
                '負担額減額所得証明書の生成年月日(月)
                Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSnSeiYMD)
                '負担額減額所得証明書の生成年月日(日)
                Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSnSeiYMD)

                '高齢受給者証情報の件数
                If Trim(g_N9004Tbl(i).strTblKoHiFTJGNum) = "1" Then   '無し
                    ' Codes '1' and '2' are shown with a fixed label after the code. A stored ' 2
                    ' ' trims to '2' and displays as '2:有り'. Any other value, including '*' or
                    ' blank, is shown trimmed and without a label.
                    Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = Trim(g_N9004Tbl(i).strTblKoHiFTJGNum) & ":無し"
                ElseIf Trim(g_N9004Tbl(i).strTblKoHiFTJGNum) = "2" Then  '有り
                    Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = Trim(g_N9004Tbl(i).strTblKoHiFTJGNum) & ":有り"
                Else
                    Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = Trim(g_N9004Tbl(i).strTblKoHiFTJGNum)
                End If

                '送信種別
                If g_N9004Tbl(i).strTblSnSeiSBT = "*" Then
                    '無しの場合は「＊」のみ
                    Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text = "*"
                Else
                    ' The SNSeiSBT combo follows the same '*' and 'code:name' rules. Its name
                    ' comes from the strTblSnSeiSBTNM field of the same row.
                    Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text = IIf(Trim(g_N9004Tbl(i).strTblSnSeiSBT & g_N9004Tbl(i).strTblSnSeiSBTNM) = "", "", Trim(g_N9004Tbl(i).strTblSnSeiSBT & ":" & g_N9004Tbl(i).strTblSnSeiSBTNM))
                End If
                '負担額（給付額）
                Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text = Trim(g_N9004Tbl(i).strTblHMNGNDGK)
                '負担割合(給付割合)開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblHMNGNDStrYMD)
                '負担割合(給付割合)開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblHMNGNDStrYMD)
                '負担割合(給付割合)開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblHMNGNDStrYMD)
                '負担割合(給付割合)開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblHMNGNDStrYMD)
                '負担割合(給付割合)終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblHMNGNDEndYMD)
                '負担割合(給付割合)終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblHMNGNDEndYMD)
                '負担割合(給付割合)終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblHMNGNDEndYMD)
                '負担割合(給付割合)終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblHMNGNDEndYMD)

                '段階（給付額）額
                Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text = Trim(g_N9004Tbl(i).strTblTNKGNDGK)
                '段階（給付額）開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTNKGNDStrYMD)
                '段階（給付額）開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTNKGNDStrYMD)
                '段階（給付額）開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTNKGNDStrYMD)
                '段階（給付額）開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTNKGNDStrYMD)
                '段階（給付額）終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTNKGNDEndYMD)
                '段階（給付額）終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTNKGNDEndYMD)
                '段階（給付額）終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTNKGNDEndYMD)
                '段階（給付額）終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTNKGNDEndYMD)

                '非該当区分
                If g_N9004Tbl(i).strTblHYJNKBN = "*" Then
                    '無しの場合は「＊」のみ
                    Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = "*"
                Else
                    ' This classification goes through the '*' check and the colon join. The
                    ' amount and date fields around it are copied trimmed, or split into parts,
                    ' without any '*' handling.
                    Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblHYJNKBN & g_N9004Tbl(i).strTblHYJNKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblHYJNKBN & ":" & g_N9004Tbl(i).strTblHYJNKBNNM))
                End If

                '非該当負担(給付)額
                Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text = Trim(g_N9004Tbl(i).strTblNFTNGK)

                '非該当開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblHYJNStrYMD)
                '非該当開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblHYJNStrYMD)
                '非該当開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblHYJNStrYMD)
                '非該当開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblHYJNStrYMD)
                '非該当終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblHYJNEndYMD)
                '非該当終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblHYJNEndYMD)
                '非該当終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblHYJNEndYMD)
                '非該当終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblHYJNEndYMD)

                '減額生成区分
                If g_N9004Tbl(i).strTblGenSnSeiKBN = "*" Then
                    '無しの場合は「＊」のみ
                    Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = "*"
                Else
                    Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblGenSnSeiKBN & g_N9004Tbl(i).strTblGenSnSeiKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblGenSnSeiKBN & ":" & g_N9004Tbl(i).strTblGenSnSeiKBNNM))
                End If

                '利用者割合区分
                If g_N9004Tbl(i).strTblRiYoKBN = "*" Then
                    '無しの場合は「＊」のみ
                    Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = "*"
                Else
                    ' The GenSNSeiKBN and RiYoKBN combos are handled one after the other with
                    ' identical rules. The ratio text box after them receives the stored ratio
                    ' trimmed, with no formatting or range check here.
                    Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblRiYoKBN & g_N9004Tbl(i).strTblRiYoKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblRiYoKBN & ":" & g_N9004Tbl(i).strTblRiYoKBNNM))
                End If

                '利用者割合
                Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text = Trim(g_N9004Tbl(i).strTblRiYoKYFRit)
                '利用者割合開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblRiYoStrYMD)
                '利用者割合開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblRiYoStrYMD)
                '利用者割合開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblRiYoStrYMD)
                '利用者割合開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblRiYoStrYMD)
                '利用者割合終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblRiYoEndYMD)
                '利用者割合終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblRiYoEndYMD)
                '利用者割合終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblRiYoEndYMD)
                '利用者割合終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblRiYoEndYMD)

                '旧措置者開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSKNStrYMD)
                '旧措置者開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSKNStrYMD)
                '旧措置者開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSKNStrYMD)
                '旧措置者開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSKNStrYMD)

                '旧措置者終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSKNEndYMD)
                '旧措置者終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSKNEndYMD)
                '旧措置者終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSKNEndYMD)
                '旧措置者終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSKNEndYMD)

                '経過措置開始日(GG)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblKYFDWNStrYMD)
                '経過措置開始日(YY)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblKYFDWNStrYMD)
                '経過措置開始日(MM)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblKYFDWNStrYMD)
                '経過措置開始日(DD)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblKYFDWNStrYMD)

                '経過措置終了日(GG)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblKYFDWNEndYMD)
                '経過措置終了日(YY)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblKYFDWNEndYMD)
                '経過措置終了日(MM)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblKYFDWNEndYMD)
                '経過措置終了日(DD)
                Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblKYFDWNEndYMD)

                'リハビリ提供者・事業者登録時事業所番号
                Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text = Trim(g_N9004Tbl(i).strTblRJNSICYOSNNo)

                'リハビリ受給支援システムの受給者番号
                Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text = Trim(g_N9004Tbl(i).strTblRJNJUKYUNo)

                '特別措置費補足給付の申請区分(補足の申請)
                If Trim(g_N9004Tbl(i).strTblTokSinchuKbn) = "*" Then
                    ' On Tab13 the '*' test trims the stored code first, so a padded '* ' also
                    ' shows as a lone '*'. The Tab11 and Tab12 tests above compare the raw value.
                    Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = "*"
                Else
                    Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = IIf(Trim(g_N9004Tbl(i).strTblTokSinchuKbn & g_N9004Tbl(i).strTblTokSinchuKbnNM) = "", "", Trim(g_N9004Tbl(i).strTblTokSinchuKbn & ":" & g_N9004Tbl(i).strTblTokSinchuKbnNM))
                End If
                '特別措置費補足給付の解除区分
                If Trim(g_N9004Tbl(i).strTblTokKaisaKbn) = "*" Then
                    Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = "*"
                Else
                    Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = IIf(Trim(g_N9004Tbl(i).strTblTokKaisaKbn & g_N9004Tbl(i).strTblTokKaisaKbnNM) = "", "", Trim(g_N9004Tbl(i).strTblTokKaisaKbn & ":" & g_N9004Tbl(i).strTblTokKaisaKbnNM))
                End If
                '特別措置費補足給付の減額対象
                If Trim(g_N9004Tbl(i).strTblTokGenTai) = "*" Then
                    Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = "*"
                Else
                    ' Third of the Tab13 coded combos, each reading its own code field and
                    ' matching NM field from the same row. A blank code with a blank name leaves
                    ' it empty.
                    Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = IIf(Trim(g_N9004Tbl(i).strTblTokGenTai & g_N9004Tbl(i).strTblTokGenTaiNM) = "", "", Trim(g_N9004Tbl(i).strTblTokGenTai & ":" & g_N9004Tbl(i).strTblTokGenTaiNM))
                End If
                ' The Tab13 amount fields are copied as trimmed strings. No numeric conversion
                ' happens here, so whatever text the row holds, including an empty string, appears
                ' as is.
                Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text = Trim(g_N9004Tbl(i).strTblTokSyokugenGak)
                Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text = Trim(g_N9004Tbl(i).strTblTokUniKoGenGak)
                Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text = Trim(g_N9004Tbl(i).strTblTokUniJunGenGak)
                Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text = Trim(g_N9004Tbl(i).strTblTokJurTokGenGak)

                Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text = Trim(g_N9004Tbl(i).strTblTokJurRouGenGak)

                Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text = Trim(g_N9004Tbl(i).strTblTokTatoGenGak)

                ' This box takes strTblTokSyokuGenGakTan. The two Sin boxes below take
                ' strTblSin2GenGak and strTblSin3GenGak, whose field names lack the Tok prefix
                ' that their controls carry.
                Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text = Trim(g_N9004Tbl(i).strTblTokSyokuGenGakTan)
                Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text = Trim(g_N9004Tbl(i).strTblSin2GenGak)
                Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text = Trim(g_N9004Tbl(i).strTblSin3GenGak)

                '特別措置費補足給付開始年月日(GG)
                Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTokStrYMD)
                '特別措置費補足給付開始年月日(YY)
                Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTokStrYMD)
                '特別措置費補足給付開始年月日(MM)
                Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTokStrYMD)
                '特別措置費補足給付開始年月日(DD)
                Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTokStrYMD)

                '特別措置費補足給付終了年月日(GG)
                Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTokEndYMD)
                '特別措置費補足給付終了年月日(YY)
                Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTokEndYMD)
                '特別措置費補足給付終了年月日(MM)
                Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTokEndYMD)
                '特別措置費補足給付終了年月日(DD)
                Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTokEndYMD)
                '入院時中食費給付額減額率の適用
                Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text = Trim(g_N9004Tbl(i).strTblFukuKeigenRt)

                '入院時中食費給付額減額の開始日(GG)
                Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblFukuStrYMD)
                '入院時中食費給付額減額の開始日(YY)
                Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblFukuStrYMD)
                '入院時中食費給付額減額の開始日(MM)
                Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblFukuStrYMD)
                '入院時中食費給付額減額の開始日(DD)
                Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblFukuStrYMD)

                '入院時中食費給付額減額の終了日(GG)
                Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblFukuEndYMD)
                '入院時中食費給付額減額の終了日(YY)
                Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblFukuEndYMD)
                '入院時中食費給付額減額の終了日(MM)
                Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblFukuEndYMD)
                '入院時中食費給付額減額の終了日(DD)
                Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblFukuEndYMD)

                '初期帳票特記の利用選択
                If Trim(g_N9004Tbl(i).strTblSyokibo) = "1" Then  '無し
                    ' This combo uses fixed label text instead of a name field. '1' shows as
                    ' '1:利用無し', '2' as '2:利用有り', an exact trimmed '*' as '*', and anything else as
                    ' the trimmed stored value.
                    Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_N9004Tbl(i).strTblSyokibo) & ":利用無し"
                ElseIf Trim(g_N9004Tbl(i).strTblSyokibo) = "2" Then  '有り
                    Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_N9004Tbl(i).strTblSyokibo) & ":利用有り"
                ElseIf Trim(g_N9004Tbl(i).strTblSyokibo) = "*" Then  '設定なし
                    Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = "*"
                Else
                    Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_N9004Tbl(i).strTblSyokibo)
                End If

                '後期保険番号
                Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text = Trim(g_N9004Tbl(i).strTblKOKIHKNNo)

                '後期被保険者番号
                Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text = Trim(g_N9004Tbl(i).strTblKOKIHIHKNNo)

                '国保保険者番号
                Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text = Trim(g_N9004Tbl(i).strTblKNPHKNNo)

                '国保被保険者番号
                Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text = Trim(g_N9004Tbl(i).strTblKNPHIHKNNo)

                '国保記号番号
                Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text = Trim(g_N9004Tbl(i).strTblKNPKJNNo)

                '任意情報の区分
                If Trim(g_N9004Tbl(i).strTblYobouKBN) = "*" Then
                    Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = "*"
                Else
                    Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblYobouKBN & g_N9004Tbl(i).strTblYobouKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblYobouKBN & ":" & g_N9004Tbl(i).strTblYobouKBNNM))
                End If


                Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = Trim(g_N9004Tbl(i).strTblYobouKBN)

                '養護・軽費者開始日(GG)
                Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblYobouStrYMD)
                '養護・軽費者開始日(YY)
                Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblYobouStrYMD)
                '養護・軽費者開始日(MM)
                Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblYobouStrYMD)
                '養護・軽費者開始日(DD)
                Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblYobouStrYMD)

                '養護・軽費者終了日(GG)
                Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblYobouEndYMD)
                '養護・軽費者終了日(YY)
                Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblYobouEndYMD)
                '養護・軽費者終了日(MM)
                Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblYobouEndYMD)
                '養護・軽費者終了日(DD)
                Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblYobouEndYMD)
                '施設基金番号
                Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text = Trim(g_N9004Tbl(i).strTblSisetuszhknNO)

                '特例特別措置種類区分
                If Trim(g_N9004Tbl(i).strTblTokureitsSKBN) = "*" Then
                    Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = "*"
                Else
                    ' Here the code and name are trimmed separately before the colon is inserted,
                    ' so a code ' 3' with name 'X ' shows as '3:X'. The other combos trim only the
                    ' joined string, so inner spaces next to the colon stay there.
                    Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = IIf(Trim(g_N9004Tbl(i).strTblTokureitsSKBN & g_N9004Tbl(i).strTblTokureitsKBNNM) = "", "", Trim(g_N9004Tbl(i).strTblTokureitsSKBN) & ":" & Trim(g_N9004Tbl(i).strTblTokureitsKBNNM))
                End If

                '特例特別措置開始年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTokureiSTRYMD)
                '特例特別措置開始年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTokureiSTRYMD)
                '特例特別措置開始年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTokureiSTRYMD)
                '特例特別措置開始年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTokureiSTRYMD)

                '特例特別措置終了年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblTokureiENDYMD)
                '特例特別措置終了年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblTokureiENDYMD)
                '特例特別措置終了年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblTokureiENDYMD)
                '特例特別措置終了年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblTokureiENDYMD)

                '二割開始年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblNiwariSTRYMD)
                '二割開始年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblNiwariSTRYMD)
                '二割開始年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblNiwariSTRYMD)
                '二割開始年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblNiwariSTRYMD)

                '二割終了年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblNiwariENDYMD)
                '二割終了年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblNiwariENDYMD)
                '二割終了年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblNiwariENDYMD)
                '二割終了年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblNiwariENDYMD)

                '三割開始年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSanwariSTRYMD)
                '三割開始年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSanwariSTRYMD)
                '三割開始年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSanwariSTRYMD)
                '三割開始年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSanwariSTRYMD)

                '三割終了年月日(GG)
                Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text = NEAG04_GetGYMD(1, g_N9004Tbl(i).strTblSanwariENDYMD)
                '三割終了年月日(YY)
                Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text = NEAG04_GetGYMD(2, g_N9004Tbl(i).strTblSanwariENDYMD)
                '三割終了年月日(MM)
                Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text = NEAG04_GetGYMD(3, g_N9004Tbl(i).strTblSanwariENDYMD)
                '三割終了年月日(DD)
                Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text = NEAG04_GetGYMD(4, g_N9004Tbl(i).strTblSanwariENDYMD)

                '郵便番号を分割して3bit,4bitそれぞれにセット。
                Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text = NEA_GetPostCodeInfo(g_N9004Tbl(i).strTblPostCode)(0)
                ' NEA_GetPostCodeInfo returns an array for the stored postal code: element 0 goes
                ' to the 3Bit box and element 1 to the 4Bit box. The function is called once for
                ' each element, so it runs twice per row.
                Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text = NEA_GetPostCodeInfo(g_N9004Tbl(i).strTblPostCode)(1)
            Next

        Else
            '空の場合

            '訂正年月日
            Dim strArray() As String

            ' New-entry branch. The correction date defaults to the current system date: the era
            ' and era year come from the era-formatted text, and the month and day come from the
            ' default string form of Now.
            Dim strWNen As String

            'システムの現在年月日をセット
            Dim tmpDate() As String = Split(Now, "/")

            ' NEAG00.FormatDate receives the date as yyyy/MM/dd together with an era pattern. Its
            ' result is split on '年', so strArray(0) holds everything before the first '年': the
            ' era followed by the era year.
            strWNen = NEAG00.FormatDate(Now.ToString("yyyy/MM/dd"), "ggge年m月d日")
            strArray = Split(strWNen, "年")

            '年号区分を判定してC/Bの年号にセットする
            For i = 0 To UBound(g_arrNengou, 1) Step 1
                ' An era entry matches when it ends with the first two characters of the formatted
                ' text, so an entry may carry a leading code before the era name. The first match
                ' is taken, and if none matches, the era combo keeps its current text.
                If g_arrNengou(i).EndsWith(Mid(strWNen, 1, 2)) Then
                    NEAG04_cboTeiSeiYMDGG.Text = g_arrNengou(i)
                    Exit For
                End If
            Next

            ' Mid from position 3 drops the first two characters of strArray(0), leaving the era
            ' year. This gives the year only when the era name is exactly two characters long.
            NEAG04_cboTeiSeiYMDYY.Text = Mid(strArray(0), 3)
            ' Split(Now, "/") converts Now to text using the current culture's default format.
            ' With a yyyy/MM/dd HH:mm:ss style form, element 1 is the month, and element 2 starts
            ' with the day followed by a space and the time.
            NEAG04_cboTeiSeiYMDMM.Text = tmpDate(1)
            ' Strings.Left with 2 keeps the first two characters of that third element, dropping
            ' the time that follows the day.
            NEAG04_cboTeiSeiYMDDD.Text = Strings.Left(tmpDate(2), 2)

            ' From here to the matching On Error GoTo, any error is skipped and execution
            ' continues with the next statement. A failure to open the connection therefore still
            ' lets NEAG04_InitReflection run and the search button be enabled.
            On Error Resume Next

            'DB接続
            Using cnt As New OdbcConnection("DSN=HCAJukyuusha")

                ' The connection is opened and closed with no command in between, and the Using
                ' block also disposes it at End Using.
                cnt.Open()

                'DB切断
                cnt.Close()

                ''コンボボックスの初期設定
                Call NEAG04_InitReflection()

                ' Search is enabled only in this branch. The record branch disables it before
                ' fetching and nothing in this routine turns it back on there.
                NEAG04_cmdSearch.Enabled = True

            End Using

            ' Restores the routine's error handler, so the clean-up loops below again end the
            ' application on any error instead of skipping failures.
            On Error GoTo FORMLOAD_ERR

        End If

        'Tab11内で、*以外選択するとすべてのアイテムの選択が消える為対象アイテムの選択をリセットする処理追加
        For Each ctls As Control In Tab11.Controls
            '【データ】コンボボックスは選択テキスト無し処理
            If TypeOf ctls Is ComboBox Then
                ' Only combos placed directly on the tab, or one level down inside a GroupBox, are
                ' visited; combos inside panels or nested group boxes are not reached. Setting
                ' both SelectionStart and SelectionLength to 0 leaves the caret before the '*'
                ' with nothing highlighted.
                If CType(ctls, ComboBox).Text = "*" Then
                    CType(ctls, ComboBox).SelectionStart = 0
                    CType(ctls, ComboBox).SelectionLength = 0
                End If
            End If
            If TypeOf ctls Is GroupBox Then
                ' The inner loop applies the same check to GroupBox children. A combo is touched
                ' only when its text is exactly '*', so combos showing a real value keep their
                ' current selection.
                For Each ctls2 As Control In CType(ctls, GroupBox).Controls
                    '【データ】コンボボックスは選択テキスト無し処理
                    If TypeOf ctls2 Is ComboBox Then
                        If CType(ctls2, ComboBox).Text = "*" Then
                            CType(ctls2, ComboBox).SelectionStart = 0
                            CType(ctls2, ComboBox).SelectionLength = 0
                        End If
                    End If
                Next
            End If
        Next

        'Tab12内で、*以外選択するとすべてのアイテムの選択が消える為対象アイテムの選択をリセットする処理追加
        For Each ctls As Control In Tab12.Controls
            '【データ】コンボボックスは選択テキスト無し処理
            If TypeOf ctls Is ComboBox Then
                ' Same clean-up for Tab12. The four tab loops are identical except for the
                ' container they walk.
                If CType(ctls, ComboBox).Text = "*" Then
                    CType(ctls, ComboBox).SelectionStart = 0
                    CType(ctls, ComboBox).SelectionLength = 0
                End If
            End If
            If TypeOf ctls Is GroupBox Then
                For Each ctls2 As Control In CType(ctls, GroupBox).Controls
                    '【データ】コンボボックスは選択テキスト無し処理
                    If TypeOf ctls2 Is ComboBox Then
                        If CType(ctls2, ComboBox).Text = "*" Then
                            CType(ctls2, ComboBox).SelectionStart = 0
                            CType(ctls2, ComboBox).SelectionLength = 0
                        End If
                    End If
                Next
            End If
        Next

        'Tab13内で、*以外選択するとすべてのアイテムの選択が消える為対象アイテムの選択をリセットする処理追加
        For Each ctls As Control In Tab13.Controls
            '【データ】コンボボックスは選択テキスト無し処理
            If TypeOf ctls Is ComboBox Then
                If CType(ctls, ComboBox).Text = "*" Then
                    CType(ctls, ComboBox).SelectionStart = 0
                    CType(ctls, ComboBox).SelectionLength = 0
                End If
            End If
            If TypeOf ctls Is GroupBox Then
                For Each ctls2 As Control In CType(ctls, GroupBox).Controls
                    '【データ】コンボボックスは選択テキスト無し処理
                    If TypeOf ctls2 Is ComboBox Then
                        If CType(ctls2, ComboBox).Text = "*" Then
                            CType(ctls2, ComboBox).SelectionStart = 0
                            CType(ctls2, ComboBox).SelectionLength = 0
                        End If
                    End If
                Next
            End If
        Next

        'Tab14内で、*以外選択するとすべてのアイテムの選択が消える為対象アイテムの選択をリセットする処理追加
        For Each ctls As Control In Tab14.Controls
            '【データ】コンボボックスは選択テキスト無し処理
            If TypeOf ctls Is ComboBox Then
                If CType(ctls, ComboBox).Text = "*" Then
                    CType(ctls, ComboBox).SelectionStart = 0
                    CType(ctls, ComboBox).SelectionLength = 0
                End If
            End If
            If TypeOf ctls Is GroupBox Then
                For Each ctls2 As Control In CType(ctls, GroupBox).Controls
                    '【データ】コンボボックスは選択テキスト無し処理
                    If TypeOf ctls2 Is ComboBox Then
                        ' Tab14 is the last page cleaned. Combos that sit on the form itself, such
                        ' as the TeiSei and IDo date combos, are outside these loops.
                        If CType(ctls2, ComboBox).Text = "*" Then
                            CType(ctls2, ComboBox).SelectionStart = 0
                            CType(ctls2, ComboBox).SelectionLength = 0
                        End If
                    End If
                Next
            End If
        Next

        '（20050921）特養補足の制約チェック関連修正
        'テキストボックスに「0」が表示されている場合、全選択状態にならずキー入力すると後ろに入力された。その為、入力時は０をクリアする処理追加
        NEAG04_txtHiHKNNo.SelectionLength = 0
        ' Text boxes are reset one by one rather than in a loop, so a text box added to any tab
        ' needs its own pair of lines here. The order of the two assignments does not change the
        ' end state: both leave the caret at position 0 with no selection.
        NEAG04_txtHiHKNNo.SelectionStart = 0
        NEAG04_txtKiSaiHKNNo.SelectionStart = 0
        NEAG04_txtKiSaiHKNNo.SelectionLength = 0
        Tab11.NEAG04_txtHiHKNKaNa.SelectionLength = 0
        ' The kana box is reached here as a member of Tab11, whereas the record branch writes its
        ' text through Controls_Renamed by name.
        Tab11.NEAG04_txtHiHKNKaNa.SelectionStart = 0
        Tab12.NEAG04_txtHMNGNDGK.SelectionLength = 0
        Tab12.NEAG04_txtHMNGNDGK.SelectionStart = 0
        Tab12.NEAG04_txtTNKGNDGK.SelectionLength = 0
        Tab12.NEAG04_txtTNKGNDGK.SelectionStart = 0
        Tab12.NEAG04_txtHYJNFTNGK.SelectionLength = 0
        Tab12.NEAG04_txtHYJNFTNGK.SelectionStart = 0
        Tab12.NEAG04_txtRiYoKYFRIT.SelectionLength = 0
        Tab12.NEAG04_txtRiYoKYFRIT.SelectionStart = 0
        Tab12.NEAG04_txtRJNSiCyoSNNo.SelectionLength = 0
        Tab12.NEAG04_txtRJNSiCyoSNNo.SelectionStart = 0
        Tab12.NEAG04_txtRJNJuKyuNo.SelectionLength = 0
        Tab12.NEAG04_txtRJNJuKyuNo.SelectionStart = 0

        ' On Tab13 all SelectionLength assignments come before the SelectionStart ones. Each box
        ' still ends with the caret at 0 and nothing selected, as on the other tabs.
        Tab13.NEAG04_txtTokSyokugenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokUniKoGenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokUniJunGenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokJurTokGenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokJurRouGenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokTatoGenGak.SelectionLength = 0
        Tab13.NEAG04_txtFukuKeigenRt.SelectionLength = 0
        Tab13.NEAG04_txtTokSyokugenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokUniKoGenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokUniJunGenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokJurTokGenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokJurRouGenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokTatoGenGak.SelectionStart = 0
        Tab13.NEAG04_txtFukuKeigenRt.SelectionStart = 0
        Tab13.NEAG04_txtTokSyokugenGakTan.SelectionLength = 0
        Tab13.NEAG04_txtTokSin2GenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokSin3GenGak.SelectionLength = 0
        Tab13.NEAG04_txtTokSyokugenGakTan.SelectionStart = 0
        Tab13.NEAG04_txtTokSin2GenGak.SelectionStart = 0
        Tab13.NEAG04_txtTokSin3GenGak.SelectionStart = 0

        ' The Tab14 number boxes, including NEAG04_txtSisetuHKNNo, are reset last. The postal-code
        ' boxes filled in the record branch are not in this list.
        Tab14.NEAG04_txtKOKIHKNNo.SelectionLength = 0
        Tab14.NEAG04_txtKOKIHKNNo.SelectionStart = 0
        Tab14.NEAG04_txtKOKIHIHKNNo.SelectionLength = 0
        Tab14.NEAG04_txtKOKIHIHKNNo.SelectionStart = 0
        Tab14.NEAG04_txtKNPHKNNo.SelectionLength = 0
        Tab14.NEAG04_txtKNPHKNNo.SelectionStart = 0
        Tab14.NEAG04_txtKNPHIHKNNo.SelectionLength = 0
        Tab14.NEAG04_txtKNPHIHKNNo.SelectionStart = 0
        Tab14.NEAG04_txtKNPKJNNo.SelectionLength = 0
        Tab14.NEAG04_txtKNPKJNNo.SelectionStart = 0
        Tab14.NEAG04_txtSisetuHKNNo.SelectionLength = 0
        Tab14.NEAG04_txtSisetuHKNNo.SelectionStart = 0
        ' The cursor goes back to Default only on the normal path. The End exits in the fetch
        ' failure and in the error handler stop the process instead.
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Exit Sub keeps the normal path from falling into the error label below.
        Exit Sub

FORMLOAD_ERR:

        ' Err.Number and Err.Description still describe the error that caused the jump. The
        ' message replaces whatever reason the fetch had left in RtnErrCodeReson.
        RtnErrCodeReson = "NEAG04(Form_Load関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                            " Code=" & Err.Number & vbCrLf & _
                            " Reason=" & Err.Description

        ' After the message, End terminates the application. There is no Resume, so a load error
        ' never returns to the caller and the form is never shown.
        MsgBox(RtnErrCodeReson, MsgBoxStyle.Critical, Me.Text)
        End

    End Sub


End Class
