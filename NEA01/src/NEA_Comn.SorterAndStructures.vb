' Provides a column comparer for sorting ListView rows and declares record structures for
' benefit-judgement report data, a user and mail account master, and two eligibility-input tables.
' The comparer reads the text of one sub-item column from each ListViewItem and orders the pair
' through ObjectCompare. It then keeps, flips or blanks that result according to the sort
' direction. SortColumn and Order set the column index and direction that Compare reads, so set
' them before a sort is started. The structures are plain public-field value types with no
' behaviour. Option Strict Off lets assignments between their String and Integer fields convert
' implicitly at run time, while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Partial Module NEA_Comn

    '　List型ソート用に使用
    Partial Public Class ListViewColumnSorter
        Implements IComparer

        '　クラス内部で使われるソート用フィールド

        '　ソート処理用関数（IComparerインターフェースからの実装）
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            ' Holds the base comparison of the two cell texts before the sort direction is applied
            ' to it.
            Dim intResult As Integer
            ' The casts throw InvalidCastException if anything other than ListViewItem objects is
            ' passed in, so this comparer only fits a ListView's ListViewItemSorter or a list made
            ' only of ListViewItems.
            Dim itemX As ListViewItem = CType(x, ListViewItem)
            Dim itemY As ListViewItem = CType(y, ListViewItem)

            ' Both items are compared on the same SubItems index. Index 0 is the item's own Text.
            ' An index at or past an item's sub-item count throws, so SortColumn must stay below
            ' the sub-item count of every row being sorted.
            intResult = ObjectCompare.Compare(itemX.SubItems(ColumnToSort).Text, itemY.SubItems(ColumnToSort).Text)

            '　ソート方向に応じた結果を返す
            If (OrderOfSort = SortOrder.Ascending) Then
                ' Ascending keeps the base result: for cells "A" and "B", a negative value puts A
                ' first.
                Return (intResult)                    '　昇順
            ElseIf (OrderOfSort = SortOrder.Descending) Then
                ' Descending negates the base result, so the same "A"/"B" pair now returns a
                ' positive value and B is placed first.
                Return (-intResult)
            Else
                ' Any other direction, such as SortOrder.None, makes every pair compare equal, so
                ' this column imposes no order.
                Return (0)                            '　等しい
            End If

        End Function

        '　クラス内部のプロパティ類
        '　ソートするColumn
        Public Property SortColumn() As Integer
            Get
                ' Returns the same value that Compare uses as the SubItems index.
                Return (ColumnToSort)
            End Get
            Set(ByVal Value As Integer)
                ' No range check is done here; a bad index only fails later, inside Compare, when
                ' a row lacks that sub-item.
                ColumnToSort = Value
            End Set
        End Property

        '　ソート方向(昇順/降順)
        Public Property Order() As SortOrder
            Get
                ' Returns the direction that Compare tests; any value other than Ascending or
                ' Descending makes Compare report every pair as equal.
                Return (OrderOfSort)
            End Get
            Set(ByVal Value As SortOrder)
                ' Setting the direction only stores it and does not re-sort; the ListView or list
                ' must be sorted again for the change to show.
                OrderOfSort = Value
            End Set
        End Property

    End Class

    '帳票専用構造体
    ''' <summary>給付支給判定マスタ用構造体</summary>
    Public Structure D5311TBL
        ''' <summary>保険者番号</summary>
        Public tblHKNNo As String
        ''' <summary>被保険者番号（個人番号)</summary>
        Public tblHiHKNNo As String

        ''' <summary>異動年月日</summary>
        Public tblIDoYMD As Integer

        ''' <summary>各保険者の番号</summary>
        Public tblKiSaiHKNNo As String

        ''' <summary>異動区分</summary>
        Public tblIDoKbn As String
        ''' <summary>異動事由</summary>
        Public tblIDoJiYu As String
        ''' <summary>訂正年月日</summary>
        Public tblTeiseiYMD As String

        ''' <summary>訂正区分</summary>
        Public tblTeiseiKbn As String

        ''' <summary>被保険者カナ氏名</summary>
        Public tblHiHKNKaNa As String

        ''' <summary>生年月日</summary>
        Public tblBirthday As String

        ''' <summary>性別</summary>
        Public tblSex As String

        ''' <summary>資格取得年月日</summary>
        Public tblSKAKGetYMD As String

        ''' <summary>資格喪失年月日</summary>
        Public tblSKAKLosYMD As String

        ''' <summary>療養担当者別付</summary>
        Public tblRJNSiCyoSNNo As String

        ''' <summary>療養担当者番号</summary>
        Public tblRJNJuKyuNo As String

        ''' <summary>負担区分</summary>
        Public tblKHIFutanNo As String

        ''' <summary>請求事由種別</summary>
        Public tblSNSeiSBT As String
        ''' <summary>本人ものは家族の療養給付、家族療養付加金</summary>
        Public tblHNSNSeiKBN As String

        ''' <summary>請求年月日</summary>
        Public tblSNSeiYMD As String

        ''' <summary>現金給付請求区分</summary>
        Public tblMYoKaiGKBN As String
        ''' <summary>増減額区分</summary>
        Public tblYoKaiGKBN As String

        ''' <summary>入院期間開始年月日</summary>
        Public tblNyuKoStrYMD As String
        ''' <summary>入院期間終了年月日</summary>
        Public tblNyuKoEndYMD As String

        ''' <summary>高額療養費自己負担額計算期間</summary>
        Public tblKoHiFTJGNum As String

        ''' <summary>差額計算区分</summary>
        Public tblSaKuSeiKBN As String

        ''' <summary>支障支給要素番号</summary>
        Public tblSienJGYSyoNo As String

        ''' <summary>計算期間開始年月日</summary>
        Public tblKTKPLNStrYMD As String
        ''' <summary>計算期間終了年月日</summary>
        Public tblKTKPLNEndYMD As String
        ''' <summary>標準報酬月額総額又は収入の月額</summary>
        Public tblHMNGNDGK As Integer

        ''' <summary>被扶養者認定期間開始年月日</summary>
        Public tblHMNGNDStrYMD As String
        ''' <summary>被扶養者認定期間終了年月日</summary>
        Public tblHMNGNDEndYMD As String
        ''' <summary>被扶養者異動前被扶養者の数</summary>
        Public tblTNKGNDGK As Integer

        ''' <summary>被扶養者異動前被扶養者の数期間開始年月日</summary>
        Public tblTNKGNDStrYMD As String
        ''' <summary>被扶養者異動前被扶養者の数期間終了年月日</summary>
        Public tblTNKGNDEndYMD As String



        ''' <summary>算定期間開始年月日</summary>
        Public tblSKNStrYMD As String
        ''' <summary>算定期間終了年月日</summary>
        Public tblSKNEndYMD As String

        ''' <summary>継続給付期間開始年月日</summary>
        Public tblKYFDWNStrYMD As String
        ''' <summary>継続給付期間終了年月日</summary>
        Public tblKYFDWNEndYMD As String

        ''' <summary>現金給付請求事由種別</summary>
        Public tblGenSNSeiKBN As String

        ''' <summary>利用区分</summary>
        Public tblRiYoKBN As String

        ''' <summary>利用給付割合判断率</summary>
        Public tblRiYoKYFRIT As Integer

        ''' <summary>利用期間開始年月日</summary>
        Public tblRiYoStrYMD As String
        ''' <summary>利用期間終了年月日</summary>
        Public tblRiYoEndYMD As String

        ''' <summary>標準報酬月額区分</summary>
        Public tblHYJNKBN As String

        ''' <summary>標準報酬月額総額又は収入の月額</summary>
        Public tblHYJNFTNGK As Integer

        ''' <summary>標準報酬月額総額又は収入の月額開始年月日</summary>
        Public tblHYJNStrYMD As String
        ''' <summary>標準報酬月額総額又は収入の月額終了年月日</summary>
        Public tblHYJNEndYMD As String

        ''' <summary>特定疾病給付対象者の年金生活者支援給付金の受給の有無</summary>
        Public tblTokSinchuKbn As String
        ''' <summary>特定疾病給付対象外者である場合</summary>
        Public tblTokKaisaKbn As String
        ''' <summary>特定疾病給付対象外者である理由</summary>
        Public tblTokGenTai As String
        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokSyokugenGak As Integer

        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokUniKoGenGak As Integer

        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokUniJunGenGak As Integer

        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokJurTokGenGak As Integer

        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokJurRouGenGak As Integer

        ''' <summary>総支給金額から減額する金額</summary>
        Public tblTokTatoGenGak As Integer

        ''' <summary>特定疾病給付対象となった期間の開始年月日</summary>
        Public tblTokStrYMD As String
        ''' <summary>特定疾病給付対象となった期間の終了年月日</summary>
        Public tblTokEndYMD As String

        ''' <summary>福祉元年４月改正前割合</summary>
        Public tblFukuKeigenRt As Integer
        ''' <summary>福祉元年４月改正前割合期間開始年月日</summary>
        Public tblFukuStrYMD As String
        ''' <summary>福祉元年４月改正前割合期間終了年月日</summary>
        Public tblFukuEndYMD As String

        ''' <summary>初期費用居宅サービスの利用の有無</summary>
        Public tblSyokiboKyotakuServiceRiyo As String
        ''' <summary>同意の有無</summary>
        Public tblDouiUmu As String

        ''' <summary>後期高齢者医療資格の保険者番号</summary>
        Public tblOKIHKNNo As String
        ''' <summary>後期高齢者医療資格の被保険者番号</summary>
        Public tblKOKIHIHKNNo As String
        ''' <summary>国民健康保険資格の保険者番号</summary>
        Public tblKNPHKNNo As String
        ''' <summary>国民健康保険資格の被保険者番号</summary>
        Public tblKNPHIHKNNo As String
        ''' <summary>国民健康保険資格の記号番号</summary>
        Public tblKNPKJNNo As String

        ''' <summary>予防接種区分</summary>
        Public tblYobouKBN As String
        ''' <summary>予防接種期間開始年月日</summary>
        Public tblYobouStrYMD As String
        ''' <summary>予防接種期間終了年月日</summary>
        Public tblYobouEndYMD As String

        ''' <summary>新生児数</summary>
        Public tblSin1GenGak As Integer

        ''' <summary>新生児数</summary>
        Public tblSin2GenGak As Integer

        ''' <summary>新生児数</summary>
        Public tblSin3GenGak As Integer

        ''' <summary>施設所在地保険者番号</summary>
        Public tblSisetuHKNNo As String
        ''' <summary>所在地特例対象施設期間</summary>
        Public tblSyozaitiStrYMD As String
        ''' <summary>所在地特例対象施設期間</summary>
        Public tblSyozaitiEndYMD As String
        ''' <summary>所在地特例対象施設区分</summary>
        Public tblSyozaitiTSKbn As String

        ''' <summary>新２割負担割合適用開始年月日</summary>
        Public tblNiwariStrYMD As String
        ''' <summary>新２割負担割合適用終了年月日</summary>
        Public tblNiwariEndYMD As String

        ''' <summary>新３割負担割合適用開始年月日</summary>
        Public tblSanwariStrYMD As String
        ''' <summary>新３割負担割合適用終了年月日</summary>
        Public tblSanwariEndYMD As String

        '被保険者郵便番号
        Public tblPostCode As String

    End Structure

#Region "N2010(ユーザーマスタ) データベース定義テーブルレイアウト"
    ''' <summary>
    ''' "N2010(ユーザーマスタ) データベース定義テーブルレイアウト"
    ''' </summary>
    ''' <remarks>構造体定義</remarks>
    Public Structure N2010USERTBL
        ''' <summary>ユーザーID</summary>
        Public strTblUserID As String
        ''' <summary>パスワード</summary>
        Public strTblUserPassword As String
        ''' <summary>表示名</summary>
        Public strTblEntryName As String
        ''' <summary>送信サーバー(SMTP)</summary>
        Public strTblSmtpServer As String
        ''' <summary>受信サーバー(POP3)</summary>
        Public strTblPop3Server As String
        ''' <summary>
        ''' These four account strings carry no summary. Like every String field of a new structure
        ''' instance, they start as Nothing until assigned.
        ''' </summary>
        Public strTblKUserName As String
        Public strTblKDomain As String
        Public strTblNUserName As String
        Public strTblNDomain As String
        ''' <summary>暗号化ON/OFF</summary>
        Public lngTblEncSW As Integer
        ''' <summary>暗号化パス</summary>
        Public strTblEncPassword As String
    End Structure
#End Region

#Region "資格転入（在宅/施設）データベース定義テーブル"
    ''' <summary>
    ''' Record layout for the eligibility transfer-in (home/facility) table. In a new instance,
    ''' String fields start as Nothing, Date fields as #1/1/0001# and the Integer unit count as 0.
    ''' Assigning one instance to another copies every field.
    ''' </summary>
    Public Structure N9002TBL
        ''' <summary>保険者ID</summary>
        Public strTblHokenID As String
        ''' <summary>作成年月日</summary>
        Public datTblCreateDate As Date
        ''' <summary>レコード種別</summary>
        Public strTblReCode As String
        ''' <summary>申請年月日</summary>
        Public strTblMousiYMD As String
        ''' <summary>申請区分</summary>
        Public strTblMousiKBN As String
        ''' <summary>個人番号</summary>
        Public strTblJNo As String
        ''' <summary>氏名</summary>
        Public strTblJName As String
        ''' <summary>介護保険者番号</summary>
        Public strTblKSHNo As String
        ''' <summary>被保険者番号</summary>
        Public strTblHHNo As String
        ''' <summary>被保険者名</summary>
        Public strTblHHName As String
        ''' <summary>処理年月</summary>
        Public strTblSTKYM As String
        ''' <summary>請求事業所コード</summary>
        Public strTblSSRCD As String
        ''' <summary>請求事業所名</summary>
        Public strTblSSRNM As String
        ''' <summary>サービス提供人コード</summary>
        Public strTblSKOCD As String
        ''' <summary>サービス提供者名</summary>
        Public strTblSKONM As String
        ''' <summary>請求単位数</summary>
        Public logTblTANNISU As Integer
        ''' <summary>サービス提供市町村</summary>
        Public strTblSSTSYOU As String
        ''' <summary>サービス提供市町村名</summary>
        Public strTblSSTSYOUNM As String
        ''' <summary>請求事業所</summary>
        Public strTblSSRYUCD As String
        ''' <summary>請求事業所所在地</summary>
        Public strTblSSRYUCDNM As String
        ''' <summary>レコード区分</summary>
        Public strTblTransKBN As String
        ''' <summary>取り込み日付</summary>
        Public strTblTransDate As String
        ''' <summary>審査年月</summary>
        Public strTblSinsaym As String
        ''' <summary>電子請求区分</summary>
        Public strTblMediaKBN As String
        ''' <summary>SYSTEMUSERID</summary>
        Public strTblSysUserId As String
        ''' <summary>SYSTEMREGISTDATE</summary>
        Public datTblSysRegDate As Date
        ''' <summary>SYSTEMUPDATEDATE</summary>
        Public datTblSysUpDDate As Date
        ''' <summary>
        ''' Trailing String field with no summary; N9004TBL also ends its common block with a field
        ''' of the same name.
        ''' </summary>
        Public strTblDummy As String
    End Structure
#End Region

#Region "資格異動入力(在宅)データベース定義テーブル"
    ''' <summary>
    ''' Record layout for the eligibility change input (home) table. D5311TBL keeps amounts, rates
    ''' and counts such as tblHMNGNDGK and tblRiYoKYFRIT as Integer, but this layout keeps them as
    ''' String. Copying between the two under Option Strict Off therefore converts implicitly and
    ''' throws InvalidCastException on text that is not numeric.
    ''' </summary>
    Public Structure N9004TBL
        ''' <summary>保険者ID</summary>
        Public strTblHokenID As String
        ''' <summary>作成年月日</summary>
        Public datTblCreateDate As Date
        ''' <summary>レコード種別</summary>
        Public strTblReCode As String
        ''' <summary>異動年月日</summary>
        Public strTblIdoYMD As String
        ''' <summary>異動事由</summary>
        Public strTblIdoJiYu As String
        ''' <summary>
        ''' Unsummarised field placed right after strTblIdoJiYu. D5311TBL has no fields ending in NM
        ''' at all, so fields like this one have no place in that layout.
        ''' </summary>
        Public strTblIdoJiYuNM As String
        ''' <summary>訂正年月日</summary>
        Public strTblTeiSeiYMD As String
        ''' <summary>訂正区分</summary>
        Public strTblTeiSeiKBN As String
        ''' <summary>旧被険者番号</summary>
        Public strTblKiSaiHKNNo As String
        ''' <summary>被保番号</summary>
        Public strTblHiHKNNo As String
        ''' <summary>被保険者カナ氏名</summary>
        Public strTblHiHKNKaNa As String
        ''' <summary>生年月日</summary>
        Public strTblBirthday As String
        ''' <summary>性別</summary>
        Public strTblSex As String
        ''' <summary>資格取得年月日</summary>
        Public strTblSKAKGetYMD As String
        ''' <summary>資格喪失年月日</summary>
        Public strTblSKAKLosYMD As String
        ''' <summary>療養担当者別付</summary>
        Public strTblRJNSICYOSNNo As String
        ''' <summary>療養担当者番号</summary>
        Public strTblRJNJUKYUNo As String
        ''' <summary>請求事由種別</summary>
        Public strTblSnSeiSBT As String
        ''' <summary>
        ''' Like every field ending in NM in this structure, this one has no counterpart in
        ''' D5311TBL.
        ''' </summary>
        Public strTblSnSeiSBTNM As String
        ''' <summary>本人家族区分</summary>
        Public strTblHNSnSeiKBN As String
        ''' <summary>
        ''' Another NM field with no D5311TBL counterpart. The field after it, strTblSnSeiYMD,
        ''' shares its name stem with tblSNSeiYMD there.
        ''' </summary>
        Public strTblHNSnSeiKBNNM As String
        Public strTblSnSeiYMD As String
        ''' <summary>
        ''' strTblMyoKaiGKBN and strTblYoKaiGKBN differ only by the leading M. D5311TBL has the same
        ''' pair as tblMYoKaiGKBN and tblYoKaiGKBN, so take care not to swap them when moving
        ''' values.
        ''' </summary>
        Public strTblMyoKaiGKBN As String
        Public strTblMyoKaiGKBNNM As String
        Public strTblYoKaiGKBN As String
        Public strTblYoKaiGKBNNM As String
        ''' <summary>入院期間開始年月日</summary>
        Public strTblNyuKoStrYMD As String
        ''' <summary>入院期間終了年月日</summary>
        Public strTblNyuKoEndYMD As String
        ''' <summary>差額計算区分</summary>
        Public strTblSaKuSeiKBN As String
        ''' <summary>
        ''' NM field following strTblSaKuSeiKBN, again without a D5311TBL counterpart.
        ''' </summary>
        Public strTblSaKuSeiKBNNM As String
        ''支障支給要素番号・・・＊＊＊廃止＊＊＊
        Public strTblSienJGYSyoNo As String
        ''' <summary>
        ''' Sits among fields the comments mark as abolished (廃止); it has no comment of its own and
        ''' no counterpart in D5311TBL.
        ''' </summary>
        Public strTblSienJGYSyoName As String
        ''標準報酬月額の計算期間開始年月日・・・＊＊＊廃止＊＊＊
        Public strTblKTKPLNStrYMD As String
        ''標準報酬月額の計算期間終了年月日・・・＊＊＊廃止＊＊＊
        Public strTblKTKPLNEndYMD As String
        ''標準報酬月額総額又は収入の月額･・・＊＊＊廃止＊＊＊
        Public strTblHMNGNDGK As String
        ''標準報酬月額による被扶養者の認定期間年月日・・・＊＊＊廃止＊＊＊
        Public strTblHMNGNDStrYMD As String
        ''' <summary>
        ''' End date of the pair begun by strTblHMNGNDStrYMD. The related strTblHMNGNDGK is String
        ''' here, but D5311TBL holds tblHMNGNDGK as Integer.
        ''' </summary>
        Public strTblHMNGNDEndYMD As String
        ''被扶養者異動前被扶養者の数···＊＊＊廃止＊＊＊
        Public strTblTNKGNDGK As String
        ''被扶養者異動前被扶養者の数期間年月日・・・＊＊＊廃止＊＊＊
        Public strTblTNKGNDStrYMD As String
        ''' <summary>
        ''' End date of the strTblTNKGNDStrYMD pair. The count strTblTNKGNDGK is String here, but
        ''' tblTNKGNDGK is Integer in D5311TBL.
        ''' </summary>
        Public strTblTNKGNDEndYMD As String
        ''高額療養費自己負担額計算期間
        Public strTblKoHiFTJGNum As String
        ''算定期間・・・＊＊＊廃止＊＊＊
        Public strTblSKNStrYMD As String
        ''' <summary>
        ''' End date paired with strTblSKNStrYMD, stored as text like its start date and like
        ''' tblSKNEndYMD in D5311TBL.
        ''' </summary>
        Public strTblSKNEndYMD As String
        ''継続給付期間・・・＊＊＊廃止＊＊＊
        Public strTblKYFDWNStrYMD As String
        ''' <summary>
        ''' End date paired with strTblKYFDWNStrYMD. Both are String, as are the tblKYFDWN* fields
        ''' of D5311TBL.
        ''' </summary>
        Public strTblKYFDWNEndYMD As String

        ''現金給付区分
        Public strTblGenSnSeiKBN As String
        ''' <summary>
        ''' NM field following strTblGenSnSeiKBN, with no D5311TBL counterpart.
        ''' </summary>
        Public strTblGenSnSeiKBNNM As String
        ''利用区分（証貸付）
        Public strTblRiYoKBN As String
        ''' <summary>
        ''' NM field following strTblRiYoKBN. The rate field after it is String here, while D5311TBL
        ''' keeps tblRiYoKYFRIT as Integer.
        ''' </summary>
        Public strTblRiYoKBNNM As String
        ''貸付割合判定率
        Public strTblRiYoKYFRit As String
        ''利用期間開始年月日
        Public strTblRiYoStrYMD As String
        ''利用期間終了年月日
        Public strTblRiYoEndYMD As String

        '' 標準報酬月額区分
        Public strTblHYJNKBN As String
        ''' <summary>
        ''' NM field following strTblHYJNKBN. The amount after it is named strTblNFTNGK here but
        ''' tblHYJNFTNGK (an Integer) in D5311TBL, so the names do not line up one to one.
        ''' </summary>
        Public strTblHYJNKBNNM As String
        ''標準報酬月額内払額
        Public strTblNFTNGK As String
        ''標準報酬月額開始年月日
        Public strTblHYJNStrYMD As String
        ''標準報酬月額終了年月日
        Public strTblHYJNEndYMD As String


        ''特例区分
        Public strTblTokSinchuKbn As String
        ''' <summary>
        ''' This field and the NM fields after strTblTokKaisaKbn and strTblTokGenTai have no
        ''' D5311TBL counterpart. The reduction amounts that follow are String here, but Integer in
        ''' D5311TBL.
        ''' </summary>
        Public strTblTokSinchuKbnNM As String
        ''配偶者区分
        Public strTblTokKaisaKbn As String
        Public strTblTokKaisaKbnNM As String
        ''理由区分
        Public strTblTokGenTai As String
        Public strTblTokGenTaiNM As String
        ''総支給金額から減額する金額
        Public strTblTokSyokugenGak As String
        ''総支給金額から減額する金額
        Public strTblTokUniKoGenGak As String
        ''総支給金額から減額する金額
        Public strTblTokUniJunGenGak As String
        ''総支給金額から減額する金額
        Public strTblTokJurTokGenGak As String
        ''総支給金額から減額する金額
        Public strTblTokJurRouGenGak As String
        ''総支給金額から減額する金額
        Public strTblTokTatoGenGak As String
        ''総支給金額から減額する金額
        Public strTblTokSyokuGenGakTan As String
        ''総支給金額から減額する金額
        Public strTblSin2GenGak As String
        ''総支給金額から減額する金額
        Public strTblSin3GenGak As String
        ''特例期間開始年月日
        Public strTblTokStrYMD As String
        ''特例期間終了年月日
        Public strTblTokEndYMD As String

        ''' <summary>
        ''' These three fields have no summary. The rate is String here, while D5311TBL holds
        ''' tblFukuKeigenRt as Integer and keeps its two dates as String.
        ''' </summary>
        Public strTblFukuKeigenRt As String
        Public strTblFukuStrYMD As String
        Public strTblFukuEndYMD As String

        ''' <summary>初期費用居宅サービスの利用の有無</summary>
        ''' <remarks>
        ''' <para>利用の有・・・１</para>
        ''' <para>利用の無・・・２</para>
        ''' </remarks>
        Public strTblSyokibo As String

        ''後期高齢者医療資格の保険者番号
        Public strTblKOKIHKNNo As String
        ''後期高齢者医療資格の被保険者番号
        Public strTblKOKIHIHKNNo As String
        ''国民健康保険資格の保険者番号
        Public strTblKNPHKNNo As String
        ''国民健康保険資格の被保険者番号
        Public strTblKNPHIHKNNo As String
        ''国民健康保険資格の記号番号
        Public strTblKNPKJNNo As String

        ''<summary>全情報管理用（レコード区分）</summary>
        Public strTblTransKBN As String
        ''<summary>全情報管理用（取込年月日）</summary>
        Public strTblTransDate As String
        ''<summary>全情報管理用（審査年月）</summary>
        Public strTblSinsaym As String
        ''<summary>全情報管理用（電請区分）</summary>
        Public strTblMediaKBN As String

        ''<summary>レセコン情報管理用（登録ユーザーＩＤ）</summary>
        Public strTblSysUserId As String
        ''<summary>レセコン情報管理用（登録年月日）</summary>
        Public datTblSysRegDate As Date
        ''<summary>レセコン情報管理用（更新年月日）</summary>
        Public datTblSysUpDDate As Date
        ''<summary>ダミー</summary>
        Public strTblDummy As String

        ''' <summary>
        ''' From here on the fields carry no summary. The Yobou fields share names with tblYobouKBN,
        ''' tblYobouStrYMD and tblYobouEndYMD in D5311TBL, apart from the extra strTblYobouKBNNM.
        ''' </summary>
        Public strTblYobouKBN As String
        Public strTblYobouKBNNM As String
        Public strTblYobouStrYMD As String
        Public strTblYobouEndYMD As String
        ''' <summary>
        ''' strTblTokureitsSKBN has an extra S that strTblTokureitsKBNNM lacks, so any code that
        ''' looks these fields up by name must use each spelling exactly as it stands.
        ''' </summary>
        Public strTblTokureitsSKBN As String
        Public strTblTokureitsKBNNM As String
        Public strTblSisetuszhknNO As String
        Public strTblTokureiSTRYMD As String
        Public strTblTokureiENDYMD As String

        ''' <summary>
        ''' Start and end dates held as String, as are tblNiwariStrYMD and tblNiwariEndYMD in
        ''' D5311TBL.
        ''' </summary>
        Public strTblNiwariSTRYMD As String
        Public strTblNiwariENDYMD As String

        ''' <summary>
        ''' Start and end dates held as String, matching the String tblSanwariStrYMD and
        ''' tblSanwariEndYMD in D5311TBL.
        ''' </summary>
        Public strTblSanwariSTRYMD As String
        Public strTblSanwariENDYMD As String

        '被保険者郵便番号
        Public strTblPostCode As String

    End Structure
#End Region

End Module
