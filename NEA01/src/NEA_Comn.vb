' Holds the shared text and state for the insurer entry application: the Japanese messages that
' forms show on failures, confirmations and input checks, plus global variables for user and mail
' settings, CSV folders, the keys of the record being worked on, ADO connections and recordsets,
' and Win32 declarations for reading INI files and searching list boxes. All members are module
' level, so a value one form writes stays visible to every other form until overwritten; nothing
' here resets or locks them. Fields declared with New, and the DAO engine, are created the first
' time the module is touched. Option Strict Off lets callers late-bind and narrow implicitly.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports ADODB

Partial Module NEA_Comn

    '機能名
    Public Const NEA_MSG_ID As String = "保険者エントリー機能"
    Public Const NEA_DB_PASSWORD As String = "password"
    ''' <summary>
    ''' Input and output CSV sub-paths begin with a backslash, so they are meant to be appended
    ''' directly to a base folder with no trailing separator; adding one gives a doubled backslash.
    ''' </summary>
    Public Const NEA_USE_CSV_IN As String = "\Csv\入力"
    Public Const NEA_USE_CSV_OUT As String = "\Csv\出力"

    'メッセージ
    Public Const NEA_MSG_MILTI_ERR As String = "二重に処理が起動されました。" & vbNewLine & _
                                                "処理を終了します。"

    ''' <summary>
    ''' Messages that end with the line saying processing will end go with fatal startup failures
    ''' such as INI, user or folder errors; whether the program really stops is up to the caller
    ''' that shows the message.
    ''' </summary>
    Public Const NEA_MSG_INIFILE_ERR As String = "iniファイルの読み込みでエラーが発生しました。" & vbNewLine & _
                                                "処理を終了します。"

    ''' <summary>
    ''' Failure to read user information, as distinct from the next message, where the lookup worked
    ''' but no user ID is registered.
    ''' </summary>
    Public Const NEA_MSG_USERID_GETERR As String = "ユーザ情報取得でエラーが発生しました。" & vbNewLine & _
                                                "処理を終了します。"

    ''' <summary>
    ''' Four-line message that tells the user to register a user ID on the environment settings
    ''' screen of the transmission software before starting again.
    ''' </summary>
    Public Const NEA_MSG_USERID_NONERR As String = "ユーザ情報が設定されていません。" & vbNewLine & _
                                                   "伝送通信ソフトの環境設定情報画面にて、" & vbNewLine & _
                                                   "ユーザIDの登録を行ってください。 " & vbNewLine & _
                                                   "処理を終了します。"


    ''' <summary>
    ''' Shown when the working folders under the base path cannot be created.
    ''' </summary>
    Public Const NEA_MSG_CREATE_ERR As String = "利用フォルダの作成でエラーが発生しました。" & vbNewLine & _
                                                "処理を終了します。"

    ''' <summary>
    ''' General input error with no closing line, so the form stays open for correction.
    ''' </summary>
    Public Const NEA_MSG_INPUT_ERR As String = "入力された項目にエラーがあります。"

    ''' <summary>
    ''' Generic SQL execution failure text with no detail; callers that want the code or reason must
    ''' add it themselves.
    ''' </summary>
    Public Const NEA_MSG_SQL_ERR As String = "SQL文の実行エラーが発生しました。"

    ''' <summary>
    ''' One GETERR message per form code (NEAG01, NEAG02, and so on), each naming the document type
    ''' whose data could not be loaded.
    ''' </summary>
    Public Const NEA_MSG_NEAG01_GETERR As String = "給付管理票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG03_GETERR As String = "介護給付費再審査申立書情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG02_GETERR As String = "介護給付費過誤申立書情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG04_GETERR As String = "受給者訂正連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG11_GETERR As String = "地域密着型サービスコード異動連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG52_GETERR As String = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG51_GETERR As String = "介護予防・日常生活支援総合事業費過誤申立書取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG53_GETERR As String = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG54_GETERR As String = "介護予防ケアマネジメント負担金調整依頼書情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG56_GETERR As String = "被保護者異動連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG57_GETERR As String = "被保護者訂正連絡票情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    ''' <summary>
    ''' Lookup failures for office names and insured person names, read through the separate HCAD
    ''' and HCAJ connections declared below.
    ''' </summary>
    Public Const NEA_MSG_HCAD_GETERR As String = "事業所名情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_HCAJ_GETERR As String = "被保険者氏名情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_FOLDERCHK_ERR As String = "エントリー用印刷作業フォルダのチェック時にエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    ''' <summary>
    ''' Connection failure messages name the database that could not be opened, which lets support
    ''' tell which file is missing or locked.
    ''' </summary>
    Public Const NEA_MSG_UNIT1_ERR As String = "エントリー用MDB (N_EntryDB.mdb)の接続に失敗しました。"

    Public Const NEA_MSG_UNIT_ERR As String = "ユーザ情報MDBへの接続に失敗しました。"
    Public Const NEA_MSG_D5211UNIT_ERR As String = "事業所台帳サービスMDBへの接続に失敗しました。"
    Public Const NEA_MSG_D5311UNIT_ERR As String = "受給者台帳MDBへの接続に失敗しました。"
    Public Const NEA_MSG_N9002UNIT_ERR As String = "介護給付費再審査申立書MDBへの接続に失敗しました。"

    ''' <summary>
    ''' Record-count ceilings of 9999 and 98; the numbers sit inside the text, so changing a limit
    ''' in code also means editing these strings.
    ''' </summary>
    Public Const NEA_MSG_KISY_ERR As String = "レコード数が最大限の9999件を超えています。"

    Public Const NEA_MSG_KISY2_ERR As String = "レコード数が最大限の98件を超えています。"

    ''' <summary>
    ''' Uses vbCrLf where the others use vbNewLine; on Windows both give CR+LF, so the message
    ''' displays the same way.
    ''' </summary>
    Public Const NEA_MSG_EXISTINI_ERR As String = "伝送通信ソフトのINIファイルがありません。" & vbCrLf & _
                                                    "処理を終了します。"

    ''' <summary>
    ''' Phrased as a yes/no question about replacing existing input data, so it suits a confirmation
    ''' dialog rather than a plain notice.
    ''' </summary>
    Public Const NEA_MSG_KIKA As String = "既に入力データが存在します。" & vbNewLine & _
                                          "このデータで置き換えますか？"

    ''' <summary>
    ''' Confirmation despite the ERR suffix; it asks whether the selected row may be deleted.
    ''' </summary>
    Public Const NEA_MSG_GDEl_ERR As String = "選択された行を削除してもよろしいですか?"
    ''' <summary>
    ''' Two year-month messages: the first names the earliest allowed month, the second is the
    ''' general retry prompt for bad input.
    ''' </summary>
    Public Const NEA_MSG_INPUT2_ERR As String = "対象年月の入力に誤りがあります。平成18年4月以降の年月を入力してください。"
    Public Const NEA_MSG_INPUT3_ERR As String = "対象年月の入力に誤りがあります。もう一度入力してください。"
    ''' <summary>
    ''' Insured person lookup failure, closed with the processing-ends line like the other GETERR
    ''' texts.
    ''' </summary>
    Public Const NEA_MSG_HIHKN_GETERR As String = "被保険者情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"
    '給付管理票
    Public Const NEA_MSG_NEAG01_SUMERR As String = "選択されたレコードに該当する合計レコード(99)がありませんので、確認してください。"
    '介護給付費再審査申立書
    Public Const NEA_MSG_N9002_SAISINTBL_UPDATE_ERR As String = "N9002_SAISINTBLテーブルの更新でエラーが発生しました。"
    ''' <summary>
    ''' DENSO messages refer to CSV files built for transmission, and PRINTFILE messages to CSV
    ''' files built for printing forms; each document type has one of each.
    ''' </summary>
    Public Const NEA_MSG_SSCSVDENSOFILE_CERATE_ERR As String = "介護給付費再審査申立書伝送用CSVファイルの作成でエラーが発生しました。"
    '介護給付費過誤申立書
    Public Const NEA_MSG_N9003_KAGOTBL_UPDATE_ERR As String = "N9003_KAGOTBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_KGCSVDENSOFILE_CERATE_ERR As String = "介護給付費過誤申立書伝送用CSVファイルの作成でエラーが発生しました。"
    '給付管理票情報
    Public Const NEA_MSG_N9001_KYUFUTBL_UPDATE_ERR As String = "N9001_KYUFUTBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_KFCSVDENSOFILE_CERATE_ERR As String = "給付管理票伝送用CSVファイルの作成でエラーが発生しました。"
    '受給者訂正連絡票
    Public Const NEA_MSG_N9004_TEISEITBL_UPDATE_ERR As String = "N9004_TEISEITBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_TSCSVDENSOFILE_CERATE_ERR As String = "受給者訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。"
    '地域密着型サービスコード異動連絡票
    Public Const NEA_MSG_N9005_CMSARVTBL_UPDATE_ERR As String = "N9005_CMSARVTBLテーブルの更新でエラーが発生しました。"
    '介護予防・日常生活支援総合事業サービスコード異動連絡票情報
    Public Const NEA_MSG_N9006_SGSARVIDOTBL_Update_ERR As String = "N9006_SGSARVIDOTBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_SACSVDENSOFILE_CERATE_ERR As String = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報伝送用CSVファイルの作成でエラーが発生しました。"

    Public Const NEA_MSG_N9007_SGKAGOTBL_UPDATE_ERR As String = "N9007_SGKAGOTBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_SKCSVDENSOFILE_CERATE_ERR As String = "介護予防・日常生活支援総合事業費過誤申立書伝送用CSVファイルの作成でエラーが発生しました。"
    '介護予防・日常生活支援総合事業サービスコード訂正連絡票情報
    Public Const NEA_MSG_N9008_SGSARVTSTBL_UPDATE_ERR As String = "N9008_SGSARVTSTBLテーブルの更新でエラーが発生しました。"
    Public Const NEA_MSG_STCSVDENSOFILE_CERATE_ERR As String = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報伝送用CSVファイルの作成でエラーが発生しました。"
    '地域密着型サービスコード異動連絡票
    Public Const NEA_MSG_CRCSVDENSOFILE_CERATE_ERR As String = "地域密着型サービスコード異動連絡票伝送用CSVファイルの作成でエラーが発生しました。"
    '地域密着型サービスコード異動連絡票
    Public Const NEA_MSG_SSCSVPRINTFILE5_CERATE_ERR As String = "地域密着型サービスコード異動連絡票印刷用CSVファイルの作成でエラーが発生しました。"
    ''' <summary>
    ''' The numeric suffixes on PRINTFILE and PRINT messages do not follow the NEAG form codes: 5 is
    ''' the community-based service code change notice, 3 the billing error claim, 1 the benefit
    ''' management form, 4 the recipient correction notice.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINT5_ERR As String = "地域密着型サービスコード異動連絡票帳票印刷でエラーが発生しました。"

    '介護給付費再審査申立書情報
    Public Const NEA_MSG_SSCSVPRINTFILE_CERATE_ERR As String = "介護給付費再審査申立書印刷用CSVファイルの作成でエラーが発生しました。"
    ''' <summary>
    ''' Suffix-free print messages belong to the reexamination request, the first document type
    ''' given print support.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINT_ERR As String = "介護給付費再審査申立書帳票印刷でエラーが発生しました。"
    '介護給付費過誤申立書
    Public Const NEA_MSG_SSCSVDENSOFILE3_CERATE_ERR As String = "介護給付費過誤申立書伝送用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SSCSVPRINTFILE3_CERATE_ERR As String = "介護給付費過誤申立書印刷用CSVファイルの作成でエラーが発生しました。"
    ''' <summary>
    ''' The 過誤 (billing error) claim has both a DENSOFILE3 and the KGCSV transmission message above
    ''' with the same text, so either name gives the same output.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINT3_ERR As String = "介護給付費過誤申立書帳票印刷でエラーが発生しました。"
    '給付管理票情報
    Public Const NEA_MSG_SSCSVPRINTFILE1_CERATE_ERR As String = "給付管理票印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINT1_ERR As String = "給付管理票帳票印刷でエラーが発生しました。"
    '受給者訂正連絡票
    Public Const NEA_MSG_SSCSVPRINTFILE4_CERATE_ERR As String = "受給者訂正連絡票印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINT4_ERR As String = "受給者訂正連絡票帳票印刷でエラーが発生しました。"

    '介護予防・日常生活支援総合事業費過誤申立書の印刷
    Public Const NEA_MSG_SSCSVPRINTFILE6_CERATE_ERR As String = "介護予防・日常生活支援総合事業費過誤申立書印刷用CSVファイルの作成でエラーが発生しました。"
    ''' <summary>
    ''' Suffixes 6, 7 and 8 cover the comprehensive community support program: billing error claim,
    ''' service code change notice and service code correction notice.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINT6_ERR As String = "介護予防・日常生活支援総合事業費過誤申立書帳票印刷でエラーが発生しました。"
    '介護予防・日常生活支援総合事業サービスコード異動連絡票情報の印刷
    Public Const NEA_MSG_SSCSVPRINTFILE7_CERATE_ERR As String = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINT7_ERR As String = "介護予防・日常生活支援総合事業サービスコード異動連絡票帳票情報印刷でエラーが発生しました。"
    '介護予防・日常生活支援総合事業サービスコード訂正連絡票情報の印刷
    Public Const NEA_MSG_SSCSVPRINTFILE8_CERATE_ERR As String = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINT8_ERR As String = "介護予防・日常生活支援総合事業サービスコード訂正連絡票帳票情報印刷でエラーが発生しました。"
    '介護予防ケアマネジメント負担金調整依頼書情報
    Public Const NEA_MSG_N9009_CMFUTANTBL_UPDATE_ERR As String = "N9009_CMFUTANTBLテーブルの更新でエラーが発生しました。"
    ''' <summary>
    ''' Deletion failure for the care management cost adjustment request, kept next to its update,
    ''' transmission and print messages instead of with the other deletion texts below.
    ''' </summary>
    Public Const NEA_MSG_SS_N09DEL_ERR As String = "介護予防ケアマネジメント負担金調整依頼書情報データの削除に失敗しました。"
    Public Const NEA_MSG_FTCSVDENSOFILE_CERATE_ERR As String = "介護予防ケアマネジメント負担金調整依頼書情報伝送用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_SSCSVPRINTFILE9_CERATE_ERR As String = "介護予防ケアマネジメント負担金調整依頼書情報印刷用CSVファイルの作成でエラーが発生しました。"
    ''' <summary>
    ''' Print failure for the care management cost adjustment request, suffix 9.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINT9_ERR As String = "介護予防ケアマネジメント負担金調整依頼書情報帳票印刷でエラーが発生しました。"

    'ツリービュー関連
    Public Const NEA_MSG_SS_TREE_ERR As String = "ツリービューへの項目追加に失敗しました。"
    'データ削除の確認
    Public Const NEA_MSG_SS_DEL1_ERR As String = "選択されたデータを削除します。"
    ''' <summary>
    ''' DEL1 and DEL2 are confirmation text despite the ERR suffix; DEL1 states what will happen and
    ''' DEL2 asks for approval, so a caller can show one or both.
    ''' </summary>
    Public Const NEA_MSG_SS_DEL2_ERR As String = "よろしいですか?"
    '給付管理票
    Public Const NEA_MSG_SS_N01DEL_ERR As String = "給付管理票データの削除に失敗しました。"
    '介護給付費再審査申立書
    Public Const NEA_MSG_SS_N03DEL_ERR As String = "介護給付費再審査申立書データの削除に失敗しました。"
    '介護給付費過誤申立書
    Public Const NEA_MSG_SS_N02DEL_ERR As String = "介護給付費過誤申立書データの削除に失敗しました。"
    '受給者訂正連絡票
    Public Const NEA_MSG_SS_N04DEL_ERR As String = "受給者訂正連絡票データの削除に失敗しました。"
    '地域密着型サービスコード異動連絡票
    Public Const NEA_MSG_SS_N05DEL_ERR As String = "地域密着型サービスコード異動連絡票データの削除に失敗しました。"
    '介護予防・日常生活支援総合事業サービスコード異動連絡票情報
    Public Const NEA_MSG_SS_N07DEL_ERR As String = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報データの削除に失敗しました。"

    '介護予防・日常生活支援総合事業費過誤申立書
    Public Const NEA_MSG_SS_N06DEL_ERR As String = "介護予防・日常生活支援総合事業費過誤申立書データの削除に失敗しました。"
    '介護予防・日常生活支援総合事業サービスコード訂正連絡票情報
    Public Const NEA_MSG_SS_N08DEL_ERR As String = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報データの削除に失敗しました。"
    '■原案作成委託料異動連絡票
    Public Const NEA_MSG_SS_N0CDEL_ERR As String = "原案作成委託料異動連絡票データの削除に失敗しました。"
    '■原案作成委託料訂正連絡票
    Public Const NEA_MSG_SS_N0DDEL_ERR As String = "原案作成委託料訂正連絡票データの削除に失敗しました。"
    '-------------------------
    '印刷時の複数選択チェック
    Public Const NEA_MSG_PRINTNUM_ERR As String = "印刷対象レコードを複数件選択することはできません。"
    '-------------------------
    '削除時の複数選択チェック
    Public Const NEA_MSG_DELNUM_ERR As String = "修正対象レコードを複数件選択することはできません。"
    '-------------------------
    '入力時の複数選択チェック
    Public Const NEA_MSG_DATE_ERR As String = "入力データレコードを複数件選択することはできません。"
    '-------------------------
    '伝送時の複数選択チェック
    Public Const NEA_MSG_SEND_ERR As String = "作成済データレコードを複数件選択することはできません。"
    '-------------------------
    Public Const NEA_MSG_INPUT_YOBOUKBN_ERR As String = "二次予防事業区分コードに誤りがあります。もう一度入力してください。"
    ''' <summary>
    ''' Date-format messages for each start and end date field on the recipient correction input,
    ''' one per field so the user knows which box to fix.
    ''' </summary>
    Public Const NEA_MSG_INPUT_YOBOUSTRYMD_ERR As String = "二次予防事業有効期間開始年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_YOBOUENDYMD_ERR As String = "二次予防事業有効期間終了年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_TOKUREISTRYMD_ERR As String = "住所地特例適用開始年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_TOKUREIENDYMD_ERR As String = "住所地特例適用終了年月日が日付形式ではありません。もう一度入力してください。"
    ''' <summary>
    ''' Raised when the special address rule end date is earlier than its start date; equal dates
    ''' pass this rule as worded.
    ''' </summary>
    Public Const NEA_MSG_INPUT_TOKUREIKANRENYMD_ERR As String = "住所地特例適用終了年月日は住所地特例適用開始年月日以降を設定してください。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_NIWARISTRYMD_ERR As String = "二割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_NIWARIENDYMD_ERR As String = "二割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_SANWARISTRYMD_ERR As String = "三割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_SANWARIENDYMD_ERR As String = "三割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
    ''' <summary>
    ''' Postal code checks are split in two: a wrong digit count is one message, and any non-digit
    ''' character is the other.
    ''' </summary>
    Public Const NEA_MSG_INPUT_TXTYUBINNOKT_ERR As String = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
    Public Const NEA_MSG_INPUT_TXTYUBINNONUM_ERR As String = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
    '[CSV取り込み]ファイルの内容が不正な場合のチェック
    Public Const NEA_MSG_CSVREAD_CHECK_ERR As String = "[CSV取込]対象ファイルのデータ形式が誤っています。対象ファイルのデータ内容を確認し、再度[CSV取込]を実行してください。"
    '[CSV読み込み用]グローバル変数
    Public g_strCsvReadFileName As String
    '----
    '行を選択せずにCSVを作成する場合のチェック
    Public Const NEA_MSG_NOROWSEL_ERR As String = "処理対象行が選択されていません。" & vbNewLine & _
                                                    "データ表示領域で処理対象行を選択してください。"

    '被保護者関連
    '被保護者異動連絡票
    Public Const NEA_MSG_N9011_HIHGSIDOTBL_UPDATE_ERR As String = "N9011_HIHGSIDOTBLテーブルの更新でエラーが発生しました。"
    ''' <summary>
    ''' Welfare recipient change and correction notices each have an update, transmission, print
    ''' CSV, print and deletion message.
    ''' </summary>
    Public Const NEA_MSG_HIDOCSVDENSOFILE_CERATE_ERR As String = "被保護者異動連絡票伝送用CSVファイルの作成でエラーが発生しました。"

    '被保護者訂正連絡票
    Public Const NEA_MSG_N9012_HIHGSTSTBL_UPDATE_ERR As String = "N9012_HIHGSTSTBLテーブルの更新でエラーが発生しました。"
    ''' <summary>
    ''' Transmission CSV failure for the welfare recipient correction notice.
    ''' </summary>
    Public Const NEA_MSG_HTSICSVDENSOFILE_CERATE_ERR As String = "被保護者訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。"

    '被保護者異動連絡票情報
    Public Const NEA_MSG_IDOCSVPRINTFILE_CERATE_ERR As String = "被保護者異動連絡票情報印刷用CSVファイルの作成でエラーが発生しました。"
    '被保護者訂正連絡票情報
    Public Const NEA_MSG_TSICSVPRINTFILE_CERATE_ERR As String = "被保護者訂正連絡票情報印刷用CSVファイルの作成でエラーが発生しました。"

    '被保護者異動連絡票情報
    Public Const NEA_MSG_SS_PRINTIDO_ERR As String = "被保護者異動連絡票情報帳票印刷でエラーが発生しました。"
    '被保護者訂正連絡票
    Public Const NEA_MSG_SS_PRINTTS_ERR As String = "被保護者訂正連絡票情報帳票印刷でエラーが発生しました。"

    '被保護者異動連絡票
    Public Const NEA_MSG_SS_N0ADEL_ERR As String = "被保護者異動連絡票データの削除に失敗しました。"
    '被保護者訂正連絡票
    Public Const NEA_MSG_SS_N0BDEL_ERR As String = "被保護者訂正連絡票データの削除に失敗しました。"

    ''' <summary>
    ''' Care plan drafting fee change notices come in three layouts, basic, per insurer or
    ''' certificate insurer, and per office, and each layout has its own print CSV message.
    ''' </summary>
    Public Const NEA_MSG_GENIDO1_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料異動連絡票（基本）情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_GENIDO2_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_GENIDO3_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料異動連絡票（事業所単位）情報印刷用CSVファイルの作成でエラーが発生しました。"

    ''' <summary>
    ''' Same three-layout pattern for the drafting fee correction notices.
    ''' </summary>
    Public Const NEA_MSG_GENTEI1_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料訂正連絡票（基本）情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_GENTEI2_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報印刷用CSVファイルの作成でエラーが発生しました。"
    Public Const NEA_MSG_GENTEI3_CSVPRINTFILE_CERATE_ERR As String = "原案作成委託料訂正連絡票（事業所単位）情報印刷用CSVファイルの作成でエラーが発生しました。"

    ''' <summary>
    ''' Print failure messages for the three change notice layouts, in the same order as the CSV
    ''' messages above.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINTGENIDO1_ERR As String = "原案作成委託料異動連絡票（基本）情報帳票印刷でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINTGENIDO2_ERR As String = "原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報帳票印刷でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINTGENIDO3_ERR As String = "原案作成委託料異動連絡票（事業所単位）情報帳票印刷でエラーが発生しました。"

    ''' <summary>
    ''' Print failure messages for the three correction notice layouts.
    ''' </summary>
    Public Const NEA_MSG_SS_PRINTGENTEI1_ERR As String = "原案作成委託料訂正連絡票（基本）情報帳票印刷でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINTGENTEI2_ERR As String = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報帳票印刷でエラーが発生しました。"
    Public Const NEA_MSG_SS_PRINTGENTEI3_ERR As String = "原案作成委託料訂正連絡票（事業所単位）情報帳票印刷でエラーが発生しました。"

    '原案作成委託料情報入力時のエラーメッセージ：2014/04/03
    Public Const NEA_MSG_SELECT_Menu_ERR As String = "選択された情報は既に入力データが存在するため" & vbNewLine & _
                                                    "新規に作成できません。" & vbNewLine & vbNewLine & _
                                                    "入力データを修正してください。"

    ''' <summary>
    ''' Lookup failures for the six drafting fee layouts; NEAG61 to 63 are change notices and NEAG65
    ''' to 67 are corrections, which matches the NEAG60 and NEAG64 recordset pairs further down.
    ''' </summary>
    Public Const NEA_MSG_NEAG61_GETERR As String = "原案作成委託料異動連絡票（基本）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG62_GETERR As String = "原案作成委託料異動連絡票（保険者単位・証記載保険者単位）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG63_GETERR As String = "原案作成委託料異動連絡票（事業所単位）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG65_GETERR As String = "原案作成委託料訂正連絡票（基本）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG66_GETERR As String = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    Public Const NEA_MSG_NEAG67_GETERR As String = "原案作成委託料訂正連絡票（事業所単位）情報取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"
    '原案作成委託料異動連絡票
    Public Const NEA_MSG_N9014_GENIDOTBL_UPDATE_ERR As String = "N9014_GENIDOTBLテーブルの更新でエラーが発生しました。"
    '原案作成委託料訂正連絡票
    Public Const NEA_MSG_N9015_GENTEITBL_UPDATE_ERR As String = "N9015_GENTEITBLテーブルの更新でエラーが発生しました。"
    ''' <summary>
    ''' A single transmission CSV message covers all three change notice layouts, unlike printing,
    ''' which has one message per layout.
    ''' </summary>
    Public Const NEA_MSG_GENIDO_DENSOFILE_CERATE_ERR As String = "原案作成委託料異動連絡票伝送用CSVファイルの作成でエラーが発生しました。"
    '原案作成委託料訂正連絡票
    Public Const NEA_MSG_GENTEI_DENSOFILE_CERATE_ERR As String = "原案作成委託料訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。"

    ''' <summary>
    ''' Informational notice, not an error, shown while the database is being updated at startup
    ''' before the main screen appears.
    ''' </summary>
    Public Const NEA_MDB_CHECKVERSION_INFO As String = "MDBの更新処理を行います。" & vbNewLine & _
                                                       "保険者エントリー機能が起動するまで、" & vbNewLine & _
                                                       "しばらくお待ちください。"

    ''' <summary>
    ''' Text for when the database update fails; it tells the user to reinstall by following the
    ''' manual instead of retrying.
    ''' </summary>
    Public Const NEA_MSG_RECOVERY_MDB_ERR As String = "MDBの更新処理が失敗しました。" & vbNewLine & vbNewLine & _
                                                       "マニュアルを参照し、" & vbNewLine & _
                                                       "再度インストールを行ってください。"

    ''' <summary>
    ''' Two version failures: one when reading the version from the registry, and a general one for
    ''' any other version lookup.
    ''' </summary>
    Public Const NEA_MSG_GETREGISTRY_ERR As String = "レジストリよりバージョン情報の取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    ''' <summary>
    ''' Shown when version information cannot be obtained by a means other than the registry.
    ''' </summary>
    Public Const NEA_MSG_VERSION_ERR As String = "バージョン情報の取得でエラーが発生しました。" & vbNewLine & _
                                                    "処理を終了します。"

    'その他定数定義
    Public g_strFormName As String

    '----> 2011/03/14 START 介護保険再構築
    Public g_strDensoCsvFileDefPath As String
    '----> 2011/03/14 END   介護保険再構築

    '----> 2011/04/11 START 介護保険再構築
    Public g_strDensoCsvFileName As String
    '----> 2011/04/11 END   介護保険再構築

    '----> 2011/04/18 START 介護保険再構築
    Public g_strDataSr As String
    '----> 2011/04/18 END   介護保険再構築

    '----> 2011/04/15 START 介護保険再構築
    Public g_blnSendFlg As Boolean '作成済データ選択時True
    '----> 2011/04/15 END   介護保険再構築

    '---------1999/06/16
    Public g_strChange As String
    '---------

    Public g_strCreDate As String   '作成日付
    ''' <summary>
    ''' Together with the creation date, these keys identify the record chosen on a list form so the
    ''' next form can load it; they persist between forms and keep the last selection until
    ''' reassigned.
    ''' </summary>
    Public g_strSinsaYm As String   '審査年月
    Public g_strHihknNo As String   '被保険者番号
    Public g_strOwnNo As String     '証記載保険者番号
    Public g_strOwnNoSeq As String  '旧証記載保険者枝番

    'ユーザごとの環境設定
    Public g_strUserID As String
    ''' <summary>
    ''' User credentials and entry name loaded from the per-user settings; read by any form that
    ''' needs them, never cleared here.
    ''' </summary>
    Public g_strUserPassword As String
    Public g_strEntryName As String

    '2017.06.23 add start
    Public g_strSmtpServer As String
    ''' <summary>
    ''' Mail server, account and domain settings for sending and receiving CSV attachments, plus an
    ''' integer switch and password used for encryption; all start as Nothing or zero until settings
    ''' are read.
    ''' </summary>
    Public g_strPop3Server As String
    Public g_strKUserName As String
    Public g_strKDomain As String
    Public g_strNUserName As String
    Public g_strNDomain As String
    Public g_lngEncSW As Integer
    Public g_strEncPassword As String
    '2017.06.23 add end

    'メール添付用CSV保管ディレクトリ
    Public g_strInCsvFolder As String
    ''' <summary>
    ''' Folders for incoming and outgoing mail attachment CSVs, filled at startup from settings
    ''' rather than from the NEA_USE_CSV constants directly.
    ''' </summary>
    Public g_strOutCsvFolder As String

    ''' <summary>
    ''' Current era name text; the era table array further down holds the full list.
    ''' </summary>
    Public g_strNengou As String

    '-----2017.09.25 add start
    Public g_strInit As String = "*"
    '-----2017.09.25 add end

    'グローバル変数(データベース接続用)
    Public g_objADOCn As ADODB.Connection                 ''プライマリサーバ(LAN)
    ''' <summary>
    ''' Separate connections to the office register and insured person register databases, beside
    ''' the main connection; each stays Nothing until some caller creates and opens it.
    ''' </summary>
    Public g_objADOCn_HCAD As ADODB.Connection            ''事業者台帳サービスMDB(LAN)
    Public g_objADOCn_HCAJ As ADODB.Connection            ''介護被保険者台帳MDB(LAN)
    ''' <summary>
    ''' Declared without an initializer, so these start as Nothing; concatenation treats Nothing as
    ''' empty, but calling a member such as Length on it throws.
    ''' </summary>
    Public g_str1731_02 As String
    Public g_str1742_03 As String
    Public g_str5321_04 As String
    Public g_str8221_01 As String
    Public g_str5F11_11 As String

    ''' <summary>
    ''' Dynamic arrays with no size; they are Nothing until ReDim, so indexing or UBound before then
    ''' throws.
    ''' </summary>
    Public g_N9002Tbl() As N9002TBL
    Public g_N9004Tbl() As N9004TBL

    '2011/08/10    ADD START -------------------------------------------------------------------
    Public Const NEA_MSG_DAICHO_INP_ERR As String = "入力された項目にエラーがあります。" & vbNewLine & _
                                                      "入力された項目を確認し、もう一度入力してください。"

    ''' <summary>
    ''' Format string for String.Format: {0} takes an error code and {1} its reason text.
    ''' </summary>
    Public Const NEA_MSG_DAICHO_TBL_ERR As String = "受給者台帳検索処理でエラーが発生しました。" & vbNewLine & vbNewLine & _
                                                     " Code={0}" & vbNewLine & _
                                                     " Reason={1}"

    ''' <summary>
    ''' Four-argument format string: {0} where the error occurred, {1} the function name shown
    ''' before the word function, {2} the code and {3} the reason.
    ''' </summary>
    Public Const NEA_MSG_DAICHO_SYS_ERR As String = "{0}({1}関数)でエラーが発生しました。" & vbNewLine & vbNewLine & _
                                                     " Code={2}" & vbNewLine & _
                                                     " Reason={3}"

    ''' <summary>
    ''' Yes/no question raised when the insured person number, change date or certificate insurer
    ''' number differ from what was loaded, letting the user go on and register anyway.
    ''' </summary>
    Public Const NEA_MSG_DAICHO_UNMATCH_ERR As String = "被保険者番号、異動年月日、証記載保険者番号が変更されています。" & vbNewLine & _
                                                         "このまま登録してもよろしいですか？"

    '2011/08/10    ADD END ---------------------------------------------------------------------

    Public Const g_strKyufuMdb As String = "HCAJukyuusha"
    ''' <summary>
    ''' Integer kind value for correction information; it starts at 0 until a form sets it.
    ''' </summary>
    Public g_intTeiseiInfKbn As Integer

    Public g_tblJikyuTbl As D5311TBL

    ''' <summary>
    ''' User table array, unsized until filled; see the note on dynamic arrays above.
    ''' </summary>
    Public g_UserIdTbl() As N2010USERTBL

    ''' <summary>
    ''' Register rows held as string arrays for the office and recipient registers; Nothing until
    ''' loaded.
    ''' </summary>
    Public g_D5211Tbl() As String    '事業所台帳テーブルの文字列配列データ
    Public g_D5311Tbl() As String    '受給者台帳テーブルの文字列配列データ

    ''' <summary>
    ''' Era names as a string array; Nothing until loaded, so date conversion must run after it is
    ''' filled.
    ''' </summary>
    Public g_arrNengou() As String         ''年号テーブルの文字列配列データ

    '2011/08/19    ADD START -------------------------------------------------------------------------------
    '----データリスト・ファイルリスト検索用
    Public g_intKeyCd As Short

    '============================================================================
    ' 2015.4.22
    ' 接続先DBに仮想環境（Windows7 64bit or Windows2008）の
    ' 新規データリスト検索メニューからの検索時間短縮の為
    ' LB_FINDSTRINGをLB_FINDSTRINGEXACTに変更
    '============================================================================
    Public Const LB_FINDSTRING As Short = &H18FS
    ''' <summary>
    ''' Win32 list box and combo box search messages, sent through SendMessagebyString with wParam
    ''' as the index to start after (-1 searches from the top) and lParam as the text; the result is
    ''' the matching index or -1. The EXACT forms match the whole item text, the others match a
    ''' prefix.
    ''' </summary>
    Public Const LB_FINDSTRINGEXACT As Short = &H1A2S
    Public Const CB_FINDSTRING As Short = &H14CS
    ''' <summary>
    ''' Combo box counterparts of the list box search messages above.
    ''' </summary>
    Public Const CB_FINDSTRINGEXACT As Short = &H158S

    ''' <summary>
    ''' ANSI alias, so the String in lParam is passed as an ANSI buffer; text the system code page
    ''' cannot represent will not match any item.
    ''' </summary>
    Declare Function SendMessagebyString Lib "User32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    '2011/08/19    ADD END   -------------------------------------------------------------------------------

    'INI取得DLL
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpApplicationName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpKeyName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' Returns nDefault when the section or key is missing, so callers can tell a missing INI entry
    ''' only by choosing a default that cannot occur.
    ''' </summary>
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Returns the handle of the calling thread's active window, for example to parent a dialog.
    ''' </summary>
    Public Declare Function GetActiveWindow Lib "user32" () As Long

    ''' <summary>
    ''' Created with New at declaration, so it exists before any form uses it; ADO raises an error
    ''' when Open is called on an already open recordset, so each user must Close it before
    ''' reopening.
    ''' </summary>
    Public g_objADORs As New ADODB.Recordset

    ' ADOレコードセットオブジェクト
    Public g_retNEAG01 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG01 給付管理票情報 
    ''' <summary>
    ''' Recordsets come in pairs for each form code, a plain one and an _S one, all created on the
    ''' module's first use and shared across forms, so one form's open recordset is the one the next
    ''' form sees.
    ''' </summary>
    Public g_retNEAG01_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG01 給付管理票情報 
    Public g_retNEAG02 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG02 介護給付費過誤申立書情報 
    Public g_retNEAG02_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG02 介護給付費過誤申立書情報 
    Public g_retNEAG03 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG03 介護給付費再審査申立書情報 
    Public g_retNEAG03_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG03 介護給付費再審査申立書情報 
    Public g_retNEAG04 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG04 受給者訂正連絡票情報 
    Public g_retNEAG04_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG04 受給者訂正連絡票情報 
    Public g_retNEAG11 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG11 地域密着型サービスコード異動連絡票情報 
    Public g_retNEAG11_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG11 地域密着型サービスコード異動連絡票情報 
    Public g_retNEAG52 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG52 介護予防・日常生活支援総合事業サービスコード異動連絡票 
    Public g_retNEAG52_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG52 介護予防・日常生活支援総合事業サービスコード異動連絡票 
    Public g_retNEAG53 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG53 介護予防・日常生活支援総合事業サービスコード訂正連絡票情報 
    Public g_retNEAG53_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG53 介護予防・日常生活支援総合事業サービスコード訂正連絡票情報 
    Public g_retNEAG51 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG51 介護予防・日常生活支援総合事業費過誤申立書 
    Public g_retNEAG51_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG51 介護予防・日常生活支援総合事業費過誤申立書 
    Public g_retNEAG54 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG54 介護予防ケアマネジメント負担金調整依頼書情報 
    Public g_retNEAG54_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG54 介護予防ケアマネジメント負担金調整依頼書情報 
    Public g_retNEAG56 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG56 被保護者異動連絡票情報 
    Public g_retNEAG56_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG56 被保護者異動連絡票情報 
    Public g_retNEAG57 As New ADODB.Recordset                        ' ADOレコードセットオブジェクト：NEAG57 被保護者訂正連絡票情報 
    Public g_retNEAG57_S As New ADODB.Recordset                      ' ADOレコードセットオブジェクト：NEAG57 被保護者訂正連絡票情報 
    ''' <summary>
    ''' NEAG60 and NEAG64 pairs follow the same pattern, for the drafting fee change and correction
    ''' notices.
    ''' </summary>
    Public g_retNEAG60 As New ADODB.Recordset
    Public g_retNEAG60_S As New ADODB.Recordset
    Public g_retNEAG64 As New ADODB.Recordset
    Public g_retNEAG64_S As New ADODB.Recordset

    ' 2011/01/17 ファイルバージョン導入   -------- START
    Public g_str1791_06 As String = String.Empty 'N01x3y\N01X301.vb
    ''' <summary>
    ''' Unlike the version strings declared higher up, these start as String.Empty, so reading
    ''' Length or comparing them before assignment is valid.
    ''' </summary>
    Public g_str5H11_07 As String = String.Empty 'N05\N05X101.vb
    Public g_str5H21_08 As String = String.Empty 'N05\N05X201.vb、N05X201B.vb
    Public g_str1811_09 As String = String.Empty 'N01x4y\N01X401.vb
    ' 2011/01/17 ファイルバージョン導入   -------- End

    Friend DAODBEngine_definst As DAO.DBEngine = New DAO.DBEngine


End Module
