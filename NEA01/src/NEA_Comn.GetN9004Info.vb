' Loads every row of N9004_TEISEITBL that matches one code and one creation date into the shared
' module-level array g_N9004Tbl, in N9004_RECSEQ order, using the global ADO connection
' g_objADOCn. The single function builds a SQL string, runs it, and walks the recordset once. For
' each row it copies every column into the matching structure member, turning database nulls into
' empty strings for most columns. Callers read the rows from g_N9004Tbl after the call. Success or
' failure comes back through the Boolean return value and the two ByRef error arguments. The
' connection must already be open, and Option Strict Off lets each Object field value convert
' implicitly into its structure member.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports ADODB
Imports DAO

Partial Module NEA_Comn
    ''' <summary>
    ''' Returns True with lngErrCode 0 on success, or False with the runtime error number and
    ''' description on any error. Once the query has run, g_N9004Tbl is reset, so results from an
    ''' earlier call are lost.
    ''' </summary>
    Function NEAP01_GetN9004Info_proc(ByVal strCode As String, ByVal strDate As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        ' Execute below replaces this New instance with its own recordset. If Execute fails, this
        ' unopened object stays in place, which is why the error handler checks State before
        ' closing.
        Dim adoPerTbl As New ADODB.Recordset

        'エラートラップ設定
        On Error GoTo NEAP01_GetN9004Info_proc_Err

        'データベース検索
        Dim strSQL As String
        ' Single quotes in strCode are doubled, so a value such as AB'C becomes 'AB''C' inside the
        ' literal. Any # in strDate is stripped because # delimits the date literal. The remaining
        ' date text is inserted as given, so it must be in a form the database engine parses as a
        ' date. ORDER BY fixes the array order to N9004_RECSEQ.
        strSQL = "SELECT * FROM N9004_TEISEITBL where N9004_HOKENSYANO='" & Replace(strCode, "'", "''") & "' and " & " N9004_CREDATE =#" & Replace(strDate, "#", "") & "# " & "order by N9004_RECSEQ"
        ' The recordset returned by the connection's Execute is what the loop below reads row by
        ' row until EOF.
        adoPerTbl = g_objADOCn.Execute(strSQL)

        Dim i As Integer

        'テーブル数、配列数初期化
        i = 0
        ' Resets the array to a single default element before reading. After a query with no rows,
        ' g_N9004Tbl therefore still has UBound 0 and holds one entry with default member values,
        ' so zero rows and one row look the same by the bound alone.
        ReDim g_N9004Tbl(i)

        'ﾚｺｰﾄﾞセットのNullを""に置換し構造体配列に格納
        Do Until adoPerTbl.EOF

            'テーブル数、配列数設定
            ReDim Preserve g_N9004Tbl(i)

            'テーブルのデータを構造体配列に格納
            g_N9004Tbl(i).strTblHokenID = adoPerTbl.Fields("N9004_HOKENSYANO").Value
            ' This column, the code, sequence and movement columns and a few others further down
            ' are copied with no DBNull check. The code relies on them being filled. If a
            ' conversion fails, control jumps to the error handler, and the rows copied before the
            ' failure stay in the array.
            g_N9004Tbl(i).datTblCreateDate = adoPerTbl.Fields("N9004_CREDATE").Value
            ' N9004_RECSEQ is the ORDER BY column, so the sequence values increase with the array
            ' index as far as the database sorts them.
            g_N9004Tbl(i).strTblReCode = adoPerTbl.Fields("N9004_RECSEQ").Value
            g_N9004Tbl(i).strTblIdoYMD = adoPerTbl.Fields("N9004_IDOYMD").Value
            ' IIf evaluates both of its arguments before choosing, so the field value is read
            ' twice. A DBNull gives "", and any other value is converted implicitly to the
            ' member's type.
            g_N9004Tbl(i).strTblIdoJiYu = IIf(IsDBNull(adoPerTbl.Fields("N9004_IDOJIYU").Value) = True, "", adoPerTbl.Fields("N9004_IDOJIYU").Value)
            g_N9004Tbl(i).strTblIdoJiYuNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_IDOJIYUNM").Value) = True, "", adoPerTbl.Fields("N9004_IDOJIYUNM").Value)
            ' Like the key columns, TEISEIYMD, TEISEIKBN, KISAIHKNNO and HIHKNNO are copied as
            ' they are, without the null-to-empty substitution used for the columns around them.
            g_N9004Tbl(i).strTblTeiSeiYMD = adoPerTbl.Fields("N9004_TEISEIYMD").Value
            g_N9004Tbl(i).strTblTeiSeiKBN = adoPerTbl.Fields("N9004_TEISEIKBN").Value
            g_N9004Tbl(i).strTblKiSaiHKNNo = adoPerTbl.Fields("N9004_KISAIHKNNO").Value
            g_N9004Tbl(i).strTblHiHKNNo = adoPerTbl.Fields("N9004_HIHKNNO").Value
            g_N9004Tbl(i).strTblHiHKNKaNa = IIf(IsDBNull(adoPerTbl.Fields("N9004_HIHKNKANA").Value) = True, "", adoPerTbl.Fields("N9004_HIHKNKANA").Value)
            g_N9004Tbl(i).strTblBirthday = IIf(IsDBNull(adoPerTbl.Fields("N9004_BIRTHDAY").Value) = True, "", adoPerTbl.Fields("N9004_BIRTHDAY").Value)
            g_N9004Tbl(i).strTblSex = IIf(IsDBNull(adoPerTbl.Fields("N9004_SEX").Value) = True, "", adoPerTbl.Fields("N9004_SEX").Value)
            g_N9004Tbl(i).strTblSKAKGetYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SKAKGETYMD").Value) = True, "", adoPerTbl.Fields("N9004_SKAKGETYMD").Value)
            g_N9004Tbl(i).strTblSKAKLosYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SKAKLOSYMD").Value) = True, "", adoPerTbl.Fields("N9004_SKAKLOSYMD").Value)
            g_N9004Tbl(i).strTblRJNSICYOSNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_RJNSICYOSNNO").Value) = True, "", adoPerTbl.Fields("N9004_RJNSICYOSNNO").Value)
            g_N9004Tbl(i).strTblRJNJUKYUNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_RJNJUKYUNO").Value) = True, "", adoPerTbl.Fields("N9004_RJNJUKYUNO").Value)
            g_N9004Tbl(i).strTblSnSeiSBT = IIf(IsDBNull(adoPerTbl.Fields("N9004_SNSEISBT").Value) = True, "", adoPerTbl.Fields("N9004_SNSEISBT").Value)
            g_N9004Tbl(i).strTblSnSeiSBTNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_SNSEISBTNM").Value) = True, "", adoPerTbl.Fields("N9004_SNSEISBTNM").Value)
            g_N9004Tbl(i).strTblHNSnSeiKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_HNSNSEIKBN").Value) = True, "", adoPerTbl.Fields("N9004_HNSNSEIKBN").Value)
            g_N9004Tbl(i).strTblHNSnSeiKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_HNSNSEIKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_HNSNSEIKBNNM").Value)
            g_N9004Tbl(i).strTblSnSeiYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SNSEIYMD").Value) = True, "", adoPerTbl.Fields("N9004_SNSEIYMD").Value)
            g_N9004Tbl(i).strTblMyoKaiGKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_MYOKAIGKBN").Value) = True, "", adoPerTbl.Fields("N9004_MYOKAIGKBN").Value)
            g_N9004Tbl(i).strTblMyoKaiGKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_MYOKAIGKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_MYOKAIGKBNNM").Value)
            g_N9004Tbl(i).strTblYoKaiGKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_YOKAIGKBN").Value) = True, "", adoPerTbl.Fields("N9004_YOKAIGKBN").Value)
            g_N9004Tbl(i).strTblYoKaiGKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_YOKAIGKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_YOKAIGKBNNM").Value)
            g_N9004Tbl(i).strTblNyuKoStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_NYUKOSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_NYUKOSTRYMD").Value)
            g_N9004Tbl(i).strTblNyuKoEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_NYUKOENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_NYUKOENDYMD").Value)
            g_N9004Tbl(i).strTblSaKuSeiKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_SAKUSEIKBN").Value) = True, "", adoPerTbl.Fields("N9004_SAKUSEIKBN").Value)
            g_N9004Tbl(i).strTblSaKuSeiKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_SAKUSEIKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_SAKUSEIKBNNM").Value)
            g_N9004Tbl(i).strTblSienJGYSyoNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_SIENJGYSYONO").Value) = True, "", adoPerTbl.Fields("N9004_SIENJGYSYONO").Value)
            g_N9004Tbl(i).strTblSienJGYSyoName = IIf(IsDBNull(adoPerTbl.Fields("N9004_SIENJGYSYONAME").Value) = True, "", adoPerTbl.Fields("N9004_SIENJGYSYONAME").Value)
            g_N9004Tbl(i).strTblKTKPLNStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_KTKPLNSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_KTKPLNSTRYMD").Value)
            g_N9004Tbl(i).strTblKTKPLNEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_KTKPLNENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_KTKPLNENDYMD").Value)
            g_N9004Tbl(i).strTblHMNGNDGK = IIf(IsDBNull(adoPerTbl.Fields("N9004_HMNGNDGK").Value) = True, "", adoPerTbl.Fields("N9004_HMNGNDGK").Value)
            g_N9004Tbl(i).strTblHMNGNDStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_HMNGNDSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_HMNGNDSTRYMD").Value)
            g_N9004Tbl(i).strTblHMNGNDEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_HMNGNDENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_HMNGNDENDYMD").Value)
            g_N9004Tbl(i).strTblTNKGNDGK = IIf(IsDBNull(adoPerTbl.Fields("N9004_TNKGNDGK").Value) = True, "", adoPerTbl.Fields("N9004_TNKGNDGK").Value)
            g_N9004Tbl(i).strTblTNKGNDStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TNKGNDSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_TNKGNDSTRYMD").Value)
            g_N9004Tbl(i).strTblTNKGNDEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TNKGNDENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_TNKGNDENDYMD").Value)
            g_N9004Tbl(i).strTblKoHiFTJGNum = IIf(IsDBNull(adoPerTbl.Fields("N9004_KOHIFTJGNUM").Value) = True, "", adoPerTbl.Fields("N9004_KOHIFTJGNUM").Value)
            g_N9004Tbl(i).strTblSKNStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SKNSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_SKNSTRYMD").Value)
            g_N9004Tbl(i).strTblSKNEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SKNENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_SKNENDYMD").Value)
            g_N9004Tbl(i).strTblKYFDWNStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_KYFDWNSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_KYFDWNSTRYMD").Value)
            g_N9004Tbl(i).strTblKYFDWNEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_KYFDWNENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_KYFDWNENDYMD").Value)
            g_N9004Tbl(i).strTblGenSnSeiKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_GENSNSEIKBN").Value) = True, "", adoPerTbl.Fields("N9004_GENSNSEIKBN").Value)
            g_N9004Tbl(i).strTblGenSnSeiKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_GENSNSEIKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_GENSNSEIKBNNM").Value)
            g_N9004Tbl(i).strTblRiYoKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_RIYOKBN").Value) = True, "", adoPerTbl.Fields("N9004_RIYOKBN").Value)
            g_N9004Tbl(i).strTblRiYoKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_RIYOKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_RIYOKBNNM").Value)
            g_N9004Tbl(i).strTblRiYoKYFRit = IIf(IsDBNull(adoPerTbl.Fields("N9004_RIYOKYFRIT").Value) = True, "", adoPerTbl.Fields("N9004_RIYOKYFRIT").Value)
            g_N9004Tbl(i).strTblRiYoStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_RIYOSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_RIYOSTRYMD").Value)
            g_N9004Tbl(i).strTblRiYoEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_RIYOENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_RIYOENDYMD").Value)
            g_N9004Tbl(i).strTblHYJNKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_HYJNKBN").Value) = True, "", adoPerTbl.Fields("N9004_HYJNKBN").Value)
            g_N9004Tbl(i).strTblHYJNKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_HYJNKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_HYJNKBNNM").Value)
            g_N9004Tbl(i).strTblNFTNGK = IIf(IsDBNull(adoPerTbl.Fields("N9004_NFTNGK").Value) = True, "", adoPerTbl.Fields("N9004_NFTNGK").Value)
            g_N9004Tbl(i).strTblHYJNStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_HYJNSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_HYJNSTRYMD").Value)
            g_N9004Tbl(i).strTblHYJNEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_HYJNENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_HYJNENDYMD").Value)
            g_N9004Tbl(i).strTblTokSinchuKbn = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKSINCHUKBN").Value) = True, "", adoPerTbl.Fields("N9004_TOKSINCHUKBN").Value)
            g_N9004Tbl(i).strTblTokSinchuKbnNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKSINCHUKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_TOKSINCHUKBNNM").Value)
            g_N9004Tbl(i).strTblTokKaisaKbn = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKKAISAKBN").Value) = True, "", adoPerTbl.Fields("N9004_TOKKAISAKBN").Value)
            g_N9004Tbl(i).strTblTokKaisaKbnNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKKAISAKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_TOKKAISAKBNNM").Value)
            g_N9004Tbl(i).strTblTokGenTai = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKGENTAI").Value) = True, "", adoPerTbl.Fields("N9004_TOKGENTAI").Value)
            g_N9004Tbl(i).strTblTokGenTaiNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKGENTAINM").Value) = True, "", adoPerTbl.Fields("N9004_TOKGENTAINM").Value)
            g_N9004Tbl(i).strTblTokSyokugenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKSYOKUGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKSYOKUGENGAK").Value)
            g_N9004Tbl(i).strTblTokUniKoGenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUNIKOGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKUNIKOGENGAK").Value)
            g_N9004Tbl(i).strTblTokUniJunGenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUNIJUNGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKUNIJUNGENGAK").Value)
            g_N9004Tbl(i).strTblTokJurTokGenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKJURTOKGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKJURTOKGENGAK").Value)
            g_N9004Tbl(i).strTblTokJurRouGenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKJURROUGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKJURROUGENGAK").Value)
            g_N9004Tbl(i).strTblTokTatoGenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKTATOGENGAK").Value) = True, "", adoPerTbl.Fields("N9004_TOKTATOGENGAK").Value)
            g_N9004Tbl(i).strTblTokStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_TOKSTRYMD").Value)
            g_N9004Tbl(i).strTblTokEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_TOKENDYMD").Value)
            g_N9004Tbl(i).strTblFukuKeigenRt = IIf(IsDBNull(adoPerTbl.Fields("N9004_FUKUKEIGENRT").Value) = True, "", adoPerTbl.Fields("N9004_FUKUKEIGENRT").Value)
            g_N9004Tbl(i).strTblFukuStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_FUKUSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_FUKUSTRYMD").Value)
            g_N9004Tbl(i).strTblFukuEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_FUKUENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_FUKUENDYMD").Value)
            ' The member strTblSyokibo is filled from the column N9004_SKBFKIGSVCUSE. Here the
            ' member and column names do not correspond, so search by the column name when tracing
            ' where this value comes from.
            g_N9004Tbl(i).strTblSyokibo = IIf(IsDBNull(adoPerTbl.Fields("N9004_SKBFKIGSVCUSE").Value) = True, "", adoPerTbl.Fields("N9004_SKBFKIGSVCUSE").Value)
            g_N9004Tbl(i).strTblKOKIHKNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_KOKIHKNNO").Value) = True, "", adoPerTbl.Fields("N9004_KOKIHKNNO").Value)
            g_N9004Tbl(i).strTblKOKIHIHKNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_KOKIHIHKNNO").Value) = True, "", adoPerTbl.Fields("N9004_KOKIHIHKNNO").Value)
            g_N9004Tbl(i).strTblKNPHKNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_KNPHKNNO").Value) = True, "", adoPerTbl.Fields("N9004_KNPHKNNO").Value)
            g_N9004Tbl(i).strTblKNPHIHKNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_KNPHIHKNNO").Value) = True, "", adoPerTbl.Fields("N9004_KNPHIHKNNO").Value)
            g_N9004Tbl(i).strTblKNPKJNNo = IIf(IsDBNull(adoPerTbl.Fields("N9004_KNPKJNNO").Value) = True, "", adoPerTbl.Fields("N9004_KNPKJNNO").Value)
            g_N9004Tbl(i).strTblYobouKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_YOBOUKBN").Value) = True, "", adoPerTbl.Fields("N9004_YOBOUKBN").Value)
            g_N9004Tbl(i).strTblYobouStrYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_YOBOUSTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_YOBOUSTRYMD").Value)
            g_N9004Tbl(i).strTblYobouEndYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_YOBOUENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_YOBOUENDYMD").Value)
            g_N9004Tbl(i).strTblTokSyokuGenGakTan = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKSYOKUGENGAKTAN").Value) = True, "", adoPerTbl.Fields("N9004_TOKSYOKUGENGAKTAN").Value)
            g_N9004Tbl(i).strTblSin2GenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_SIN2GENGAK").Value) = True, "", adoPerTbl.Fields("N9004_SIN2GENGAK").Value)
            g_N9004Tbl(i).strTblSin3GenGak = IIf(IsDBNull(adoPerTbl.Fields("N9004_SIN3GENGAK").Value) = True, "", adoPerTbl.Fields("N9004_SIN3GENGAK").Value)
            ' N9004_TRANSKBN is read without a null check, unlike the transfer date, review month
            ' and media columns that follow it.
            g_N9004Tbl(i).strTblTransKBN = adoPerTbl.Fields("N9004_TRANSKBN").Value
            g_N9004Tbl(i).strTblTransDate = IIf(IsDBNull(adoPerTbl.Fields("N9004_TRANSDATE").Value) = True, "", adoPerTbl.Fields("N9004_TRANSDATE").Value)
            g_N9004Tbl(i).strTblSinsaym = IIf(IsDBNull(adoPerTbl.Fields("N9004_SINSAYM").Value) = True, "", adoPerTbl.Fields("N9004_SINSAYM").Value)
            g_N9004Tbl(i).strTblMediaKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_MEDIAKBN").Value) = True, "", adoPerTbl.Fields("N9004_MEDIAKBN").Value)
            ' The system user and the registration and update timestamps are also copied directly.
            ' The two timestamps go into the dat-prefixed members, as the creation date did.
            g_N9004Tbl(i).strTblSysUserId = adoPerTbl.Fields("N9004_SYSUSERID").Value
            g_N9004Tbl(i).datTblSysRegDate = adoPerTbl.Fields("N9004_SYSREGDATE").Value
            g_N9004Tbl(i).datTblSysUpDDate = adoPerTbl.Fields("N9004_SYSUPDDATE").Value
            g_N9004Tbl(i).strTblDummy = IIf(IsDBNull(adoPerTbl.Fields("N9004_DUMMY").Value) = True, "", adoPerTbl.Fields("N9004_DUMMY").Value)
            g_N9004Tbl(i).strTblTokureitsSKBN = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUREITSKBN").Value) = True, "", adoPerTbl.Fields("N9004_TOKUREITSKBN").Value)
            g_N9004Tbl(i).strTblTokureitsKBNNM = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUREITSKBNNM").Value) = True, "", adoPerTbl.Fields("N9004_TOKUREITSKBNNM").Value)
            g_N9004Tbl(i).strTblSisetuszhknNO = IIf(IsDBNull(adoPerTbl.Fields("N9004_SISETUSZHKNNO").Value) = True, "", adoPerTbl.Fields("N9004_SISETUSZHKNNO").Value)
            g_N9004Tbl(i).strTblTokureiSTRYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUREISTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_TOKUREISTRYMD").Value)
            g_N9004Tbl(i).strTblTokureiENDYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_TOKUREIENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_TOKUREIENDYMD").Value)
            g_N9004Tbl(i).strTblNiwariSTRYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_NIWARISTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_NIWARISTRYMD").Value)
            g_N9004Tbl(i).strTblNiwariENDYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_NIWARIENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_NIWARIENDYMD").Value)
            g_N9004Tbl(i).strTblSanwariSTRYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SANWARISTRYMD").Value) = True, "", adoPerTbl.Fields("N9004_SANWARISTRYMD").Value)
            g_N9004Tbl(i).strTblSanwariENDYMD = IIf(IsDBNull(adoPerTbl.Fields("N9004_SANWARIENDYMD").Value) = True, "", adoPerTbl.Fields("N9004_SANWARIENDYMD").Value)
            g_N9004Tbl(i).strTblPostCode = IIf(IsDBNull(adoPerTbl.Fields("N9004_POSTCODE").Value) = True, "", adoPerTbl.Fields("N9004_POSTCODE").Value)
            ' i counts the rows copied so far. The ReDim Preserve at the top of the loop grows the
            ' array to i + 1 elements and keeps earlier rows. With three rows the upper bound goes
            ' 0, 1, 2 and i ends at 3, one past the last index.
            i = i + 1
            ' MoveNext must follow the copy. Without it the loop would keep re-reading the same
            ' row and never reach EOF.
            adoPerTbl.MoveNext()
        Loop

        'レコードセットクローズ
        adoPerTbl.Close()

        '終了
        lngErrCode = 0
        ' The success path clears both error outputs, so callers can test lngErrCode = 0 as well
        ' as the return value.
        strErrMsg = vbNullString
        ' Exit Function keeps the success path from falling through into the error label below,
        ' which would overwrite the outputs with a False result.
        NEAP01_GetN9004Info_proc = True
        Exit Function

' Reached from any runtime error after the trap is set, such as a failed Execute, an unknown
' column name or a failed conversion. In that case g_N9004Tbl keeps whatever rows were copied
' before the failure.
NEAP01_GetN9004Info_proc_Err:

        'エラーコードとエラーメッセージの取得
        lngErrCode = Err.Number
        ' Err is read here, before the On Error statement below, because any On Error statement
        ' resets the Err object.
        strErrMsg = Err.Description

        '終了
        NEAP01_GetN9004Info_proc = False

        'オブジェクトのクローズ
        On Error Resume Next

        'レコードセットのクローズ
        If adoPerTbl.State <> ObjectStateEnum.adStateClosed Then
            ' Under the On Error Resume Next above, a failure while closing is ignored, so the
            ' function still returns False with the original error number and description.
            adoPerTbl.Close()
        End If

    End Function

End Module
