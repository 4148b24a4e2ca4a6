' Deletes work-table rows for a processing run and writes a print CSV from one of those tables,
' all through the shared ADO connection g_objADOCn and the class-level insured number strHihknNo.
' Both delete functions pick a DELETE statement from a mode code and bind positional parameters in
' placeholder order. Each runs its one statement inside a transaction that is committed on success
' or rolled back in the error handler. The CSV builder reads N9001_KYUFUTBL rows for one creation
' date and class, then writes repeating H1/H2/H3 header blocks, D1 detail lines and a closing T1
' totals line taken from the last row. Failures come back through the ByRef code and message
' arguments rather than being raised.
Option Strict Off
Option Explicit On

Imports ADODB
Imports GrapeCity.Spreadsheet

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one DELETE chosen by strMode against strHihknNo, the date in strCreatDate and the class
    ''' in strClass. It returns "1" on success and "2" after any error; the integers are converted
    ''' to the String return type because Option Strict is off.
    ''' </summary>
    Private Function NEAG00_Record_Del(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, _
                                        strCreatDate As String, ByRef strMode As String) As String

        '-------------------------------------------------------------------------------
        '   機能：    処理区分ごとにレコードを削除
        '
        '   パラメータ：    lngErrCode      - エラーコード
        '                   strErrMsg       - エラーメッセージ
        '                   strClass        -処理区分
        '                   strMode      - データ区分
        '
        '   戻り値：    正常終了   - 1
        '               エラー     - 2
        '-------------------------------------------------------------------------------
        Dim strSql As String
        Dim cmd As ADODB.Command

        strSql = ""

        ' The handler is armed before BeginTrans, so any failure after it, including a bad date in
        ' CDate, ends in RollbackTrans.
        On Error GoTo NEAG00_Record_Del_err
        g_objADOCn.BeginTrans()


        ' Modes 9, 8, 13, 15 and 17 filter on TRANSDATE where their sibling modes filter on
        ' CREDATE. Modes 14 to 17 match the number against a FUKUSJMSNO column. A mode not listed
        ' leaves strSql empty, so Execute raises and the handler returns "2".
        Select Case strMode
            Case "1"
                strSql = "DELETE FROM N9001_KYUFUTBL WHERE N9001_HOKENSYANO=?" & _
                            " AND N9001_CREDATE=? and N9001_TRANSKBN=?"

            Case "2"
                strSql = "DELETE FROM N9002_SAISINTBL WHERE N9002_HOKENSYANO=?" & _
                            " AND N9002_CREDATE=? and N9002_TRANSKBN=?"

            Case "3"
                strSql = "DELETE FROM N9003_KAGOTBL WHERE N9003_HOKENSYANO=?" & _
                            " AND N9003_CREDATE=? and N9003_TRANSKBN=?"

            Case "4"
                strSql = "DELETE FROM N9004_TEISEITBL WHERE N9004_HOKENSYANO=?" & _
                            " AND N9004_CREDATE=? and N9004_TRANSKBN=?"

            Case "5"
                strSql = "DELETE FROM N9005_CMSARVTBL WHERE N9005_HOKENSYANO=?" & _
                            " AND N9005_CREDATE=? and N9005_TRANSKBN=?"

            Case "7"
                strSql = "DELETE FROM N9006_SGSARVIDOTBL WHERE N9006_HOKENSYANO=?" & _
                            " AND N9006_CREDATE=? and N9006_TRANSKBN=?"

            Case "9"
                strSql = "DELETE FROM N9001_KYUFUTBL WHERE N9001_HOKENSYANO=?" & _
                            " AND N9001_TRANSDATE=? and N9001_TRANSKBN=?"

            Case "8"
                strSql = "DELETE FROM N9004_TEISEITBL WHERE N9004_HOKENSYANO=?" & _
                            " AND N9004_TRANSDATE=? and N9004_TRANSKBN=?"

            Case "10"
                strSql = "DELETE FROM N9007_SGKAGOTBL WHERE N9007_HOKENSYANO=?" & _
                            " AND N9007_CREDATE=? and N9007_TRANSKBN=?"

            Case "11"
                strSql = "DELETE FROM N9008_SGSARVTSTBL WHERE N9008_HOKENSYANO=?" & _
                            " AND N9008_CREDATE=? and N9008_TRANSKBN=?"

            Case "12"
                strSql = "DELETE FROM N9009_CMFUTANTBL WHERE N9009_HOKENSYANO=?" & _
                            " AND N9009_CREDATE=? and N9009_TRANSKBN=?"

            Case "13"
                strSql = "DELETE FROM N9009_CMFUTANTBL WHERE N9009_HOKENSYANO=?" & _
                            " AND N9009_TRANSDATE=? and N9009_TRANSKBN=?"

            Case "14"
                strSql = "DELETE FROM N9011_HIHGSIDOTBL WHERE N9011_FUKUSJMSNO=?" & _
                            " AND N9011_CREDATE=? and N9011_TRANSKBN=?"

            Case "15"
                strSql = "DELETE FROM N9011_HIHGSIDOTBL WHERE N9011_FUKUSJMSNO=?" & _
                            " AND N9011_TRANSDATE=? and N9011_TRANSKBN=?"

            Case "16"
                strSql = "DELETE FROM N9012_HIHGSTSTBL WHERE N9012_FUKUSJMSNO=?" & _
                            " AND N9012_CREDATE=? and N9012_TRANSKBN=?"

            Case "17"
                strSql = "DELETE FROM N9012_HIHGSTSTBL WHERE N9012_FUKUSJMSNO=?" & _
                            " AND N9012_TRANSDATE=? and N9012_TRANSKBN=?"

        End Select

        cmd = New ADODB.Command
        cmd.ActiveConnection = g_objADOCn
        cmd.CommandText = strSql
        ' Binding is by position, so the order number, date, class must match the placeholders in
        ' every case above. The date parameter named CREDATE therefore also fills TRANSDATE in the
        ' TRANSDATE modes.
        cmd.Parameters.Append(cmd.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
        cmd.Parameters.Append(cmd.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        cmd.Parameters.Append(cmd.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strClass & ""))
        cmd.Execute()
        g_objADOCn.CommitTrans()

        ' ByRef outputs are reset on success so a caller reusing its variables does not see an
        ' earlier error.
        NEAG00_Record_Del = 1
        lngErrCode = 0
        strErrMsg = Nothing

        Exit Function

' The code and message are copied from Err before the rollback, so a caller gets the error that
' stopped the delete.
NEAG00_Record_Del_err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG00_Record_Del = 2
        g_objADOCn.RollbackTrans()

    End Function
    ''' <summary>
    ''' Same pattern as NEAG00_Record_Del for the N9014/N9015 tables, but the class parameter comes
    ''' first and an optional record class is added. It returns "1" or "2" in the same way.
    ''' </summary>
    Private Function NEAG00_Record_Del_Gen(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByVal strClass As String, _
                                       ByVal strRecKbn As String, ByVal strCreatDate As String, strMode As String) As String

        '-------------------------------------------------------------------------------
        '   機能：    処理区分ごとにレコードを削除
        '
        '   パラメータ：    lngErrCode      - エラーコード
        '                   strErrMsg       - エラーメッセージ
        '                   strClass        -処理区分
        '                   strMode      - データ区分
        '                   strRecKbn       - 'レコード区分
        '
        '   戻り値：    正常終了   - 1
        '               エラー     - 2
        '-------------------------------------------------------------------------------
        Dim strSql As String
        Dim cmd As ADODB.Command

        strSql = ""

        On Error GoTo NEAG00_Record_Del_Gen_err
        g_objADOCn.BeginTrans()

        ' G1 and G3 filter on record class plus CREDATE; G2 and G4 drop the record class and
        ' filter on TRANSDATE instead. Any other mode leaves strSql empty and ends in the error
        ' handler.
        Select Case strMode
            Case "G1"
                strSql = "DELETE FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN=?" & _
                            " AND N9014_HOKENSYANO=? AND N9014_RECKBN=?" & _
                            " AND N9014_CREDATE=?"

            Case "G2"
                strSql = "DELETE FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN=?" & _
                            " AND N9014_HOKENSYANO=?" & _
                            " AND N9014_TRANSDATE=?"

            Case "G3"
                strSql = "DELETE FROM N9015_GENTEITBL WHERE N9015_TRANSKBN=?" & _
                            " AND N9015_HOKENSYANO=? AND N9015_RECKBN=?" & _
                            " AND N9015_CREDATE=?"

            Case "G4"
                strSql = "DELETE FROM N9015_GENTEITBL WHERE N9015_TRANSKBN=?" & _
                            " AND N9015_HOKENSYANO=?" & _
                            " AND N9015_TRANSDATE=?"

        End Select

        cmd = New ADODB.Command
        cmd.ActiveConnection = g_objADOCn
        cmd.CommandText = strSql
        ' Parameter order here is class, number, optional record class, date, matching the
        ' placeholder order of all four statements.
        cmd.Parameters.Append(cmd.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strClass & ""))
        cmd.Parameters.Append(cmd.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
        ' RECKBN is appended only for the statements that contain its placeholder, so G2 and G4
        ' bind three values and ignore strRecKbn.
        If strMode = "G1" OrElse strMode = "G3" Then
            cmd.Parameters.Append(cmd.CreateParameter("RECKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strRecKbn & ""))
        End If
        cmd.Parameters.Append(cmd.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        cmd.Execute()
        g_objADOCn.CommitTrans()

        NEAG00_Record_Del_Gen = 1
        lngErrCode = 0
        strErrMsg = Nothing

        Exit Function

' Here the rollback runs before Err is read, the reverse of the order in NEAG00_Record_Del.
NEAG00_Record_Del_Gen_err:
        g_objADOCn.RollbackTrans()
        NEAG00_Record_Del_Gen = 2
        lngErrCode = Err.Number
        strErrMsg = Err.Description

    End Function

    ''' <summary>
    ''' Builds the print CSV at strCSV_01 from the N9001_KYUFUTBL rows for strHihknNo, the creation
    ''' date and the class, ordered by N9001_RECSEQ. Returns True on success or when there are no
    ''' rows, False after an error.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile01_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByRef strCreatDate As String) As Boolean

        '-------------------------------------------------------------------------------
        '   機能：    CSVファイルの作成
        '
        '   パラメータ：
        '           引数名                  I/O   内容
        '           lngErrCode              O     エラーコード
        '           strErrMsg               O     エラーメッセージ
        '           strHihknNo              I     被保険者番号
        '
        '   戻り値：    True  - 成功
        '               False -失敗
        '------------      -------------------------------------------------------------
        Dim strSQL As String            'SQL文
        Dim rs As Recordset             'レコードセット
        Dim cmd As ADODB.Command
        Dim intFileNo As Integer        'ファイルＮｏ（オープン）
        Dim strFullPath As String       '出力ファイル名
        Dim strData As String           'データ
        Dim strYYYYMM As String
        Dim strRecKbnH1 As String
        Dim strRecKbnH2 As String
        Dim strRecKbnH3 As String
        Dim strRecKbnT1 As String
        Dim strRecKbnD1 As String
        Dim strSyorym As String
        Dim strKijyuday As String
        Dim strToyoday As String
        Dim intRecCnt As Short
        Dim intKensu As Integer
        Dim intSiKyugaku As Integer
        Dim strSiteiSvcSK As String
        Dim strSiteiYm As String
        Dim strYokaigoKbnnm As String
        Dim strSvcesrchd As String
        Dim strSenmoninno As String
        Dim strItakuJigyosyono As String
        Dim strItakuSenmoninno As String
        Dim strJgyKbn As String             '事業者区分コード
        Dim strJgyKbnNm As String           '事業者区分コード名称

        strJgyKbn = String.Empty
        strJgyKbnNm = String.Empty
        intKensu = 0
        On Error GoTo NEAG00_SSPrintCsvFile01_Create_Err
        ' True is set first, so the early exit on an empty result reports success without creating
        ' or touching the file.
        NEAG00_SSPrintCsvFile01_Create = True
        rs = New ADODB.Recordset
        rs = CreateObject("ADODB.Recordset")
        strSQL = "SELECT * FROM N9001_KYUFUTBL WHERE N9001_HOKENSYANO=?" & _
                 " AND N9001_CREDATE=? and N9001_TRANSKBN=?" & _
                 " ORDER BY N9001_RECSEQ"

        cmd = New ADODB.Command
        cmd.ActiveConnection = g_objADOCn
        cmd.CommandText = strSQL
        cmd.Parameters.Append(cmd.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
        cmd.Parameters.Append(cmd.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        cmd.Parameters.Append(cmd.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strClass & ""))

        ' A keyset cursor is opened so that MoveLast, MoveFirst and RecordCount, all used below,
        ' work on this recordset.
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.EOF = True Then
            rs.Close()
            Exit Function
        End If

        strFullPath = strCSV_01

        intFileNo = FreeFile()
        ' Output mode replaces any existing file at strCSV_01.
        FileOpen(intFileNo, strFullPath, OpenMode.Output)

        ' strToyoday holds the text formatted with the pattern given here, so H1 gets the same
        ' layout in every culture.
        strToyoday = FormatDate(Today, "yyyy/MM/dd")

        ' The last row supplies the T1 totals and the fields reused in every H3 line.
        rs.MoveLast()

        'T1レコード作成
        strRecKbnT1 = ",""T1"","
        ' Every output line starts with a comma, leaving the first column empty. Numeric columns
        ' are written unquoted, with null shown as 0.
        strRecKbnT1 = strRecKbnT1 & IIf(IsDBNull(rs.Fields("N9001_SITEISVCSYOKEI").Value) = True, 0, rs.Fields("N9001_SITEISVCSYOKEI").Value) & ","
        strRecKbnT1 = strRecKbnT1 & IIf(IsDBNull(rs.Fields("N9001_KJNSVCSYOKEI").Value) = True, 0, rs.Fields("N9001_KJNSVCSYOKEI").Value) & ","
        strRecKbnT1 = strRecKbnT1 & IIf(IsDBNull(rs.Fields("N9001_GOKEITANISU").Value) = True, 0, rs.Fields("N9001_GOKEITANISU").Value)

        'T1レコード用データ
        intSiKyugaku = IIf(IsDBNull(rs.Fields("N9001_SIKYUGAKU").Value) = True, 0, rs.Fields("N9001_SIKYUGAKU").Value)
        strSenmoninno = IIf(IsDBNull(rs.Fields("N9001_SENMONINNO").Value) = True, "", rs.Fields("N9001_SENMONINNO").Value)
        strItakuJigyosyono = IIf(IsDBNull(rs.Fields("N9001_ITAKUJIGYOSYONO").Value) = True, "", rs.Fields("N9001_ITAKUJIGYOSYONO").Value)
        strItakuSenmoninno = IIf(IsDBNull(rs.Fields("N9001_ITAKUSENMONINNO").Value) = True, "", rs.Fields("N9001_ITAKUSENMONINNO").Value)

        rs.MoveFirst()

        ' The loop runs RecordCount - 1 times, so the last row gives no D1 line: five rows give
        ' four D1 lines, and a single row gives only the T1 line.
        For intKensu = 1 To rs.RecordCount - 1

            '作成区分
            Select Case rs.Fields("N9001_SAKUSEIKBN").Value
                Case "1"
                    strSyorym = "新規"
                Case "2"
                    strSyorym = "修正"
                Case "3"
                    strSyorym = "取消"
                Case Else
                    strSyorym = ""
            End Select

            strRecKbnD1 = ""
            intRecCnt = intRecCnt + 1

            'H1レコード作成
            If intKensu Mod 16 = 1 Then
                strRecKbnH1 = ",""H1"","
                strRecKbnH1 = strRecKbnH1 & """" & strSyorym & ""","
                ' Appending "/01" puts the processing month out as a first-of-month date text.
                strRecKbnH1 = strRecKbnH1 & """" & FormatDate(rs.Fields("N9001_SYORIYM").Value, "0000/00") & "/01"","
                strRecKbnH1 = strRecKbnH1 & strToyoday

                PrintLine(intFileNo, strRecKbnH1)

                'H2
                strRecKbnH2 = ",""H2"","
                strRecKbnH2 = strRecKbnH2 & """" & rs.Fields("N9001_KISAIHKNNO").Value & """" & ","
                strRecKbnH2 = strRecKbnH2 & """" & rs.Fields("N9001_HIHKNNO").Value & """" & ","
                strRecKbnH2 = strRecKbnH2 & """" & IIf(IsDBNull(rs.Fields("N9001_HIHKNNAME").Value) = True, "", rs.Fields("N9001_HIHKNNAME").Value) & """" & ","
                strRecKbnH2 = strRecKbnH2 & FormatDate(rs.Fields("N9001_BIRTHDAY").Value, "0000/00/00") & ","
                ' Only a non-null "1" gives 男; any other value, including null, gives 女.
                strRecKbnH2 = strRecKbnH2 & """" & IIf(IsDBNull(rs.Fields("N9001_SEX").Value) = False AndAlso rs.Fields("N9001_SEX").Value = "1", "男", "女") & """" & ","
                strRecKbnH2 = strRecKbnH2 & """" & rs.Fields("N9001_YOKAIGOKBNNM").Value & """"

                PrintLine(intFileNo, strRecKbnH2)

                'H3
                strRecKbnH3 = ",""H3"","
                ' Any plan class other than "1" is written as self-made. Next comes an empty
                ' quoted column.
                strRecKbnH3 = strRecKbnH3 & """" & IIf(rs.Fields("N9001_KEIKAKUKBN").Value = "1", "1 居宅介護支援事業所作成", "2 自己作成") & """" & ","
                strRecKbnH3 = strRecKbnH3 & """" & "" & ""","

                strRecKbnH3 = strRecKbnH3 & intSiKyugaku & ","
                strRecKbnH3 = strRecKbnH3 & FormatDate(rs.Fields("N9001_GENDOSTRYMD").Value, "0000/00") & "/01,"

                ' A null or empty end month is written as an empty column so the later H3 columns
                ' keep their positions.
                If IsDBNull(rs.Fields("N9001_GENDOENDYMD").Value) = True OrElse String.IsNullOrEmpty(rs.Fields("N9001_GENDOENDYMD").Value) = True Then
                    strRecKbnH3 = strRecKbnH3 & ","
                Else
                    strRecKbnH3 = strRecKbnH3 & FormatDate(rs.Fields("N9001_GENDOENDYMD").Value, "0000/00") & "/01,"
                End If

                ' Three empty columns sit between the end month and the care-manager number.
                strRecKbnH3 = strRecKbnH3 & ","
                strRecKbnH3 = strRecKbnH3 & ","
                strRecKbnH3 = strRecKbnH3 & ","

                ' These three values come from the last row, read before the loop, so every H3
                ' block repeats them.
                strRecKbnH3 = strRecKbnH3 & strSenmoninno

                strRecKbnH3 = strRecKbnH3 & "," & strItakuJigyosyono
                strRecKbnH3 = strRecKbnH3 & "," & strItakuSenmoninno

                'H3
                PrintLine(intFileNo, strRecKbnH3)
            End If

            ' One D1 line per row: office number, business class, service name, service code and
            ' units.
            strRecKbnD1 = ",""D1"","
            strRecKbnD1 = strRecKbnD1 & """" & IIf(IsDBNull(rs.Fields("N9001_SVCJGYSYONO").Value) = True, "", rs.Fields("N9001_SVCJGYSYONO").Value) & """" & ","

            '事業区分コード、事業区分コード名称を取得
            strJgyKbn = IIf(IsDBNull(rs.Fields("N9001_JGYKBN").Value), "", rs.Fields("N9001_JGYKBN").Value)
            strJgyKbnNm = IIf(IsDBNull(rs.Fields("N9001_JGYKBNNM").Value), "", rs.Fields("N9001_JGYKBNNM").Value)

            '事業区分コードが1の場合は"指定事業所"、
            '事業区分コードが3の場合は"相当サ"をセットする
            If String.Equals("1", strJgyKbn) = True Then
                strJgyKbnNm = "指定事業所"
            ElseIf String.Equals("3", strJgyKbn) = True Then
                strJgyKbnNm = "相当サ"
            End If

            ' Code and label share one quoted column, for example code 3 is written as "3 相当サ".
            strRecKbnD1 = strRecKbnD1 & """" & strJgyKbn & " " & strJgyKbnNm & ""","

            strRecKbnD1 = strRecKbnD1 & """" & IIf(IsDBNull(rs.Fields("N9001_SVCESRCDNM").Value) = True, "", rs.Fields("N9001_SVCESRCDNM").Value) & """" & ","

            ' The service code is trimmed and unquoted; a null code or unit count leaves its
            ' column empty.
            strRecKbnD1 = strRecKbnD1 & IIf(IsDBNull(rs.Fields("N9001_SVCESRCD").Value) = True, "", Trim(rs.Fields("N9001_SVCESRCD").Value)) & ","

            strRecKbnD1 = strRecKbnD1 & IIf(IsDBNull(rs.Fields("N9001_TANISU").Value) = True, "", rs.Fields("N9001_TANISU").Value)

            PrintLine(intFileNo, strRecKbnD1)

            rs.MoveNext()

        Next

        'T1
        PrintLine(intFileNo, strRecKbnT1)

        ' T1 is written last, after all detail lines, though its text was built before the loop.
        FileClose(intFileNo)
        rs.Close()

        Exit Function

' intFileNo stays 0 until FreeFile runs, so the file is closed only if it was opened; the
' recordset is closed only while still open.
NEAG00_SSPrintCsvFile01_Create_Err:

        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG00_SSPrintCsvFile01_Create = False
        If intFileNo <> 0 Then
            FileClose(intFileNo)
        End If
        If Not rs Is Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            rs.Close()
        End If

    End Function

End Class
