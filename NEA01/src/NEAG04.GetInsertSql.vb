Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic

Partial Friend Class NEAG04
	Inherits System.Windows.Forms.Form

	Private Function NEAG04_GetInsertSQL() As String

        Dim strSqlBuffer As String
        '''システム日付格納
        Dim daSysdate As Date
        '''項目値格納
        Dim strValue As String


        NEAG04_GetInsertSQL = ""
		strSqlBuffer = ""

		Try

			daSysdate = CDate(NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss"))

			'Insert文
			strSqlBuffer = "insert into N9004_TEISEITBL "
			strSqlBuffer = strSqlBuffer & "(N9004_HOKENSYANO,N9004_CREDATE,N9004_RECSEQ,N9004_IDOYMD,N9004_IDOJIYU,"
			strSqlBuffer = strSqlBuffer & "N9004_IDOJIYUNM,N9004_TEISEIYMD,N9004_TEISEIKBN,N9004_KISAIHKNNO,N9004_HIHKNNO,"
			strSqlBuffer = strSqlBuffer & "N9004_HIHKNKANA,N9004_BIRTHDAY,N9004_SEX,N9004_SKAKGETYMD,N9004_SKAKLOSYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_RJNSICYOSNNO,N9004_RJNJUKYUNO,N9004_SNSEISBT,N9004_SNSEISBTNM,N9004_HNSNSEIKBN,"
			strSqlBuffer = strSqlBuffer & "N9004_HNSNSEIKBNNM,N9004_SNSEIYMD,N9004_MYOKAIGKBN,N9004_MYOKAIGKBNNM,N9004_YOKAIGKBN,"
			strSqlBuffer = strSqlBuffer & "N9004_YOKAIGKBNNM,N9004_NYUKOSTRYMD,N9004_NYUKOENDYMD,N9004_SAKUSEIKBN,N9004_SAKUSEIKBNNM,"
			strSqlBuffer = strSqlBuffer & "N9004_SIENJGYSYONO,N9004_SIENJGYSYONAME,N9004_KTKPLNSTRYMD,N9004_KTKPLNENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_HMNGNDGK,N9004_HMNGNDSTRYMD,N9004_HMNGNDENDYMD,N9004_TNKGNDGK,"
			strSqlBuffer = strSqlBuffer & "N9004_TNKGNDSTRYMD,N9004_TNKGNDENDYMD,N9004_KOHIFTJGNUM,N9004_SKNSTRYMD,N9004_SKNENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_KYFDWNSTRYMD,N9004_KYFDWNENDYMD,N9004_GENSNSEIKBN,N9004_GENSNSEIKBNNM,N9004_RIYOKBN,"
			strSqlBuffer = strSqlBuffer & "N9004_RIYOKBNNM,N9004_RIYOKYFRIT,N9004_RIYOSTRYMD,N9004_RIYOENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_HYJNKBN,N9004_HYJNKBNNM,N9004_NFTNGK,N9004_HYJNSTRYMD,N9004_HYJNENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKSINCHUKBN,N9004_TOKSINCHUKBNNM,N9004_TOKKAISAKBN,N9004_TOKKAISAKBNNM,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKGENTAI,N9004_TOKGENTAINM,N9004_TOKSYOKUGENGAK,N9004_TOKUNIKOGENGAK,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKUNIJUNGENGAK,N9004_TOKJURTOKGENGAK,N9004_TOKJURROUGENGAK,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKTATOGENGAK,N9004_TOKSTRYMD,N9004_TOKENDYMD,N9004_FUKUKEIGENRT,"
			strSqlBuffer = strSqlBuffer & "N9004_FUKUSTRYMD,N9004_FUKUENDYMD,N9004_SKBFKIGSVCUSE,N9004_SKBFKIGSVCUSENM,N9004_KOKIHKNNO,N9004_KOKIHIHKNNO,"
			strSqlBuffer = strSqlBuffer & "N9004_KNPHKNNO,N9004_KNPHIHKNNO,N9004_KNPKJNNO,N9004_TRANSKBN,N9004_TRANSDATE,"
			strSqlBuffer = strSqlBuffer & "N9004_SINSAYM,N9004_MEDIAKBN,N9004_SYSUSERID,N9004_SYSREGDATE,N9004_SYSUPDDATE,"
			strSqlBuffer = strSqlBuffer & "N9004_DUMMY,N9004_YOBOUKBN,N9004_YOBOUKBNNM,N9004_YOBOUSTRYMD,N9004_YOBOUENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKSYOKUGENGAKTAN,N9004_SIN2GENGAK,N9004_SIN3GENGAK,N9004_TOKUREITSKBN,"
			strSqlBuffer = strSqlBuffer & "N9004_TOKUREITSKBNNM,N9004_SISETUSZHKNNO,N9004_TOKUREISTRYMD,N9004_TOKUREIENDYMD,"
			strSqlBuffer = strSqlBuffer & "N9004_NIWARISTRYMD,N9004_NIWARIENDYMD, "
			strSqlBuffer = strSqlBuffer & "N9004_SANWARISTRYMD,N9004_SANWARIENDYMD,N9004_POSTCODE) values ("

			'N9004_HOKENSYANO
			strSqlBuffer = strSqlBuffer & "'" & m_strHonkenId & "',"

			'N9004_CREDATE
			strSqlBuffer = strSqlBuffer & "#" & daSysdate & "#,"

			'N9004_RECSEQ
			strSqlBuffer = strSqlBuffer & "'" & NEAG00.FormatDate(1, "0000") & "',"

			'N9004_IDOYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboIDoYMDGG.Text, 2), NEAG04_cboIDoYMDYY.Text, NEAG04_cboIDoYMDMM.Text, NEAG04_cboIDoYMDDD.Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblIDoYMD.ToString()) = False Then blnMsgShowFlag = True
			strSqlBuffer = strSqlBuffer & "'" & strValue & "',"

            'N9004_IDOJIYU/N9004_IDOJIYUNM
            strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 1)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblIDoJiYu) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, 2) & "',"
			End If

			'N9004_TEISEIYMD
			strSqlBuffer = strSqlBuffer & "'" & NEAG04_GetTYMD(NEA_GetValue(NEAG04_cboTeiSeiYMDGG.Text, 2), NEAG04_cboTeiSeiYMDYY.Text, NEAG04_cboTeiSeiYMDMM.Text, NEAG04_cboTeiSeiYMDDD.Text) & "',"

			'N9004_TEISEIKBN
			strSqlBuffer = strSqlBuffer & "'" & CStr(NEAG04_GetTeiSeiKbn()) & "',"

			'N9004_KISAIHKNNO 
			strValue = Me.NEAG04_txtKiSaiHKNNo.Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKiSaiHKNNo) = False Then blnMsgShowFlag = True
			strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"

			'N9004_HIHKNNO
			strValue = Me.NEAG04_txtHiHKNNo.Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHiHKNNo) = False Then blnMsgShowFlag = True
			strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"

			'N9004_HIHKNKANA
			strValue = Me.Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHiHKNKaNa) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_BIRTHDAY
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblBirthday) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SEX
			strValue = Microsoft.VisualBasic.Left(Me.Tab11.Controls_Renamed("NEAG04_cboSex").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSex) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SKAKGETYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSKAKGetYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SKAKLOSYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSKAKLosYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_RJNSICYOSNNO
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRJNSiCyoSNNo) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_RJNJUKYUNO
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRJNJuKyuNo) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_SNSEISBT , N9004_SNSEISBTNM,
			strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSNSeiSBT) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text, 2) & "',"
			End If

			'N9004_HNSNSEIKBN/N9004_HNSNSEIKBNNM
			strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHNSNSeiKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, 2) & "',"
			End If

			'N9004_SNSEIYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSNSeiYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_MYOKAIGKBN,N9004_MYOKAIGKBNNM
			strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblMYoKaiGKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, 2) & "',"
			End If

			'N9004_YOKAIGKBN,N9004_YOKAIGKBNNM
			strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblYoKaiGKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) & "',"
			End If

			'N9004_NYUKOSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblNyuKoStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_NYUKOENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblNyuKoEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SAKUSEIKBN,N9004_SAKUSEIKBNNM
			strValue = NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSaKuSeiKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, 2) & "',"
			End If

			'N9004_SIENJGYSYONO
			strValue = Me.Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSienJGYSyoNo) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_SIENJGYSYONAME
			strSqlBuffer = strSqlBuffer & "null,"

			'N9004_KTKPLNSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKTKPLNStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_KTKPLNENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text, 2), Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text, Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text, Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKTKPLNEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_HMNGNDGK
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHMNGNDGK.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_HMNGNDSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHMNGNDStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_HMNGNDENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHMNGNDEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_TNKGNDGK
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTNKGNDGK.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TNKGNDSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTNKGNDStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_TNKGNDENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTNKGNDEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_KOHIFTJGNUM 
			strValue = Microsoft.VisualBasic.Left(Me.Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKoHiFTJGNum) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SKNSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSKNStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_SKNENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSKNEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_KYFDWNSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKYFDWNStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_KYFDWNENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblKYFDWNEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_GENSNSEIKBN,N9004_GENSNSEIKBNNM
			strValue = NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblGenSNSeiKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, 2) & "',"
			End If

			'N9004_RIYOKBN,N9004_RIYOKBNNM
			strValue = NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRiYoKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, 2) & "',"
			End If

			'N9004_RIYOKYFRIT
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRiYoKYFRIT.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_RIYOSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRiYoStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_RIYOENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblRiYoEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_HYJNKBN,N9004_HYJNKBNNM
			strValue = NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHYJNKBN) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, 2) & "',"
			End If

			'N9004_NFTNGK
			strValue = Me.Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHYJNFTNGK.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_HYJNSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHYJNStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_HYJNENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text, 2), Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text, Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblHYJNEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_TOKSINCHUKBN,N9004_TOKSINCHUKBNNM
			strValue = NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokSinchuKbn) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, 2) & "',"
			End If

			'N9004_TOKKAISAKBN,N9004_TOKKAISAKBNNM
			strValue = NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokKaisaKbn) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, 2) & "',"
			End If

			'N9004_TOKGENTAI,N9004_TOKGENTAINM
			strValue = NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 1)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokGenTai) Then
				strSqlBuffer = strSqlBuffer & "'','',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
				strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, 2) & "',"
			End If

			'N9004_TOKSYOKUGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokSyokugenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKUNIKOGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokUniKoGenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKUNIJUNGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokUniJunGenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKJURTOKGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokJurTokGenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKJURROUGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokJurRouGenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKTATOGENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokTatoGenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_TOKSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text, 2), Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text, Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text, Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_TOKENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text, 2), Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text, Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text, Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblTokEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_FUKUKEIGENRT
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text
			If strValue.Trim().Equals(String.Format("{0:0.0}", CDec(g_tblJikyuTbl.tblFukuKeigenRt) / 10)) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_FUKUSTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text, 2), Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text, Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text, Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblFukuStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_FUKUENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text, 2), Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text, Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text, Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblFukuEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			''N9004_SKBFKIGSVCUSE,N9004_SKBFKIGSVCUSENM
            strValue = NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 1)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) Then
                strSqlBuffer = strSqlBuffer & "'','',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
                strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text, 2) & "',"
            End If

            ''N9004_KOKIHKNNO,N9004_KOKIHIHKNNO,N9004_KNPHKNNO,N9004_KNPHIHKNNO,N9004_KNPKJNNO
            'N9004_KOKIHKNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblOKIHKNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If

            'N9004_KOKIHIHKNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblKOKIHIHKNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If

            'N9004_KNPHKNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblKNPHKNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If

            'N9004_KNPHIHKNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblKNPHIHKNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If

            'N9004_KNPKJNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblKNPKJNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If

            'N9004_TRANSKBN
            strSqlBuffer = strSqlBuffer & "'0',"

            'N9004_TRANSDATE
            strSqlBuffer = strSqlBuffer & "null,"

            ''N9004_SINSAYM,N9004_MEDIAKBN,N9004_SYSUSERID,
            'N9004_SINSAYM
            strSqlBuffer = strSqlBuffer & "'',"

            'N9004_MEDIAKBN
            strSqlBuffer = strSqlBuffer & "'',"

            'N9004_SYSUSERID
            strSqlBuffer = strSqlBuffer & "'NEA01',"

            'N9004_SYSREGDATE
            strSqlBuffer = strSqlBuffer & "#" & daSysdate & "#,"

            'N9004_SYSUPDDATE
            strSqlBuffer = strSqlBuffer & "#" & daSysdate & "#,"

            'N9004_DUMMY
            strSqlBuffer = strSqlBuffer & "'',"

            'N9004_YOBOUKBN
            strValue = NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 1)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblYobouKBN) Then
                strSqlBuffer = strSqlBuffer & "'','',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
                strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, 2) & "',"
            End If

            'N9004_YOBOUSTRYMD
            strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblYobouStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_YOBOUENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblYobouEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			''N9004_TOKSYOKUGENGAKTAN，N9004_SIN2GENGAK，N9004_SIN3GENGAK 
			'N9004_TOKSYOKUGENGAKTAN
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSin1GenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_SIN2GENGAK
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSin2GenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

			'N9004_SIN3GENGAK 
			strValue = Me.Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSin3GenGak.ToString()) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
			End If

            ''N9004_TOKUREITSKBN,N9004_TOKUREITSKBNNM
            strValue = NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 1)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblSyozaitiTSKbn) Then
                strSqlBuffer = strSqlBuffer & "'','',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
                strSqlBuffer = strSqlBuffer & "'" & NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text, 2) & "',"
            End If

            ''N9004_SISETUSZHKNNO
            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblSisetuHKNNo) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "',"
            End If
			'N9004_TOKUREISTRYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSyozaitiStrYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			'N9004_TOKUREIENDYMD
			strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text)
			If strValue.Trim().Equals(g_tblJikyuTbl.tblSyozaitiEndYMD) Then
				strSqlBuffer = strSqlBuffer & "'',"
			Else
				strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
			End If

			''N9004_NIWARISTRYMD,N9004_NIWARIENDYMD, N9004_SANWARISTRYMD,N9004_SANWARIENDYMD

            'N9004_NIWARISTRYMD
            strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblNiwariStrYMD) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
            End If

            'N9004_NIWARIENDYMD
            strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblNiwariEndYMD) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
            End If

            'N9004_SANWARISTRYMD
            strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblSanwariStrYMD) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
            End If

            'N9004_SANWARIENDYMD
            strValue = NEAG04_GetTYMD(NEA_GetValue(Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text, 2), Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text, Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text, Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text)
            If strValue.Trim().Equals(g_tblJikyuTbl.tblSanwariEndYMD) Then
                strSqlBuffer = strSqlBuffer & "'',"
            Else
                strSqlBuffer = strSqlBuffer & "'" & strValue & "',"
            End If

            strValue = Me.Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text & Me.Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text
            If strValue.Trim().Equals(g_tblJikyuTbl.tblPostCode) Then
                strSqlBuffer = strSqlBuffer & "'')"
            Else
                strSqlBuffer = strSqlBuffer & "'" & NEAG04_SqlText(strValue) & "')"
            End If

            NEAG04_GetInsertSQL = strSqlBuffer

        Catch ex As Exception
            Dim strMSG As String
            strMSG = String.Format("{0}({1}関数)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code={2}" & vbNewLine & " Reason={3}", GAMEN_ID, "NEAG04_GetInsertSQL", Err.Number, Err.Description)
            MessageBox.Show(strMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw (ex)
        End Try

    End Function


End Class
