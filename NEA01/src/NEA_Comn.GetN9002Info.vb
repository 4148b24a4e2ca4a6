' Loads every N9002_SAISINTBL row for one insurer number and creation date into the shared array
' g_N9002Tbl, ordered by N9002_RECSEQ. It reports success through its Boolean result and failure
' details through the ByRef error code and message. It needs the shared connection g_objADOCn to
' be open before the call, and callers read the results from g_N9002Tbl afterwards.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module NEA_Comn
    '*****************************************************************
    '機 能：N9002情報読込処理
    '引 数：INPUT  strCode   - 
    '　　　　　　　strDate   - 
    '戻り値：True - 正常終了、False - 異常終了
    '備 考：
    '*****************************************************************
    Public Function NEAP01_GetN9002Info_proc(ByVal strCode As String,
                                             ByVal strDate As String,
                                             ByRef lngErrCode As Integer,
                                             ByRef strErrMsg As String) As Boolean

        Dim objADORs As New ADODB.Recordset
        Dim strsql As String
        Dim lngcnt As Integer
        With objADORs
            On Error GoTo NEAP01_GetN9002Info_proc_Err
            '
            strsql = "SELECT * FROM N9002_SAISINTBL " _
                        & "where N9002_HOKENSYANO='" & Replace(strCode, "'", "''") & "' and  N9002_CREDATE =#" & Replace(strDate, "#", "") & "# " _
                        & "order by N9002_RECSEQ"
            ' Opens a static, read-only cursor on the shared connection, which must already be
            ' open; any failure here jumps to the error handler.
            .Open(strsql, g_objADOCn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            lngcnt = 0

            ' Resets the shared array before reading. When no row matches, it still holds one
            ' element with default values, so an upper bound of 0 does not prove that a row was
            ' read.
            ReDim g_N9002Tbl(lngcnt)
            Do Until .EOF = True
                ' Grows the array by one element per row and keeps the earlier rows; for example,
                ' on the third row lngcnt is 2, so the bounds become 0 to 2.
                ReDim Preserve g_N9002Tbl(lngcnt)
                ' Columns without an IsDBNull check must hold a value. A null there raises an
                ' error that jumps to the handler, leaving g_N9002Tbl holding only the rows read
                ' so far.
                g_N9002Tbl(lngcnt).strTblHokenID = .Fields("N9002_HOKENSYANO").Value
                g_N9002Tbl(lngcnt).datTblCreateDate = .Fields("N9002_CREDATE").Value
                g_N9002Tbl(lngcnt).strTblReCode = .Fields("N9002_RECSEQ").Value
                g_N9002Tbl(lngcnt).strTblMousiYMD = .Fields("N9002_MOUSITATEYMD").Value
                g_N9002Tbl(lngcnt).strTblMousiKBN = .Fields("N9002_MOUSITATEKBN").Value
                g_N9002Tbl(lngcnt).strTblJNo = .Fields("N9002_JIGYOSYONO").Value
                ' Nullable text columns are stored as an empty string instead of DBNull.
                g_N9002Tbl(lngcnt).strTblJName = IIf(IsDBNull(.Fields("N9002_JIGYOSYONAME").Value) = True, "", .Fields("N9002_JIGYOSYONAME").Value)
                g_N9002Tbl(lngcnt).strTblKSHNo = .Fields("N9002_KISAIHKNNO").Value
                g_N9002Tbl(lngcnt).strTblHHNo = .Fields("N9002_HIHKNNO").Value
                g_N9002Tbl(lngcnt).strTblHHName = IIf(IsDBNull(.Fields("N9002_HIHKNNAME").Value) = True, "", .Fields("N9002_HIHKNNAME").Value)
                g_N9002Tbl(lngcnt).strTblSTKYM = .Fields("N9002_SVCETEIKYOYM").Value
                g_N9002Tbl(lngcnt).strTblSSRCD = .Fields("N9002_SVCESRCD").Value
                g_N9002Tbl(lngcnt).strTblSSRNM = IIf(IsDBNull(.Fields("N9002_SVCESRNM").Value) = True, "", .Fields("N9002_SVCESRNM").Value)
                g_N9002Tbl(lngcnt).strTblSKOCD = IIf(IsDBNull(.Fields("N9002_SVCEKOCD").Value) = True, "", .Fields("N9002_SVCEKOCD").Value)
                g_N9002Tbl(lngcnt).strTblSKONM = IIf(IsDBNull(.Fields("N9002_SVCEKONM").Value) = True, "", .Fields("N9002_SVCEKONM").Value)
                g_N9002Tbl(lngcnt).logTblTANNISU = .Fields("N9002_TANNISU").Value
                g_N9002Tbl(lngcnt).strTblSSTSYOU = .Fields("N9002_SAISINTAISYOU").Value
                g_N9002Tbl(lngcnt).strTblSSTSYOUNM = IIf(IsDBNull(.Fields("N9002_SAISINTAISYOUNM").Value) = True, "", .Fields("N9002_SAISINTAISYOUNM").Value)
                g_N9002Tbl(lngcnt).strTblSSRYUCD = .Fields("N9002_SAISINRIYUCD").Value
                g_N9002Tbl(lngcnt).strTblSSRYUCDNM = IIf(IsDBNull(.Fields("N9002_SAISINRIYUCDNM").Value) = True, "", .Fields("N9002_SAISINRIYUCDNM").Value)
                g_N9002Tbl(lngcnt).strTblTransKBN = .Fields("N9002_TRANSKBN").Value
                g_N9002Tbl(lngcnt).strTblTransDate = IIf(IsDBNull(.Fields("N9002_TRANSDATE").Value) = True, "", .Fields("N9002_TRANSDATE").Value)
                g_N9002Tbl(lngcnt).strTblSinsaym = IIf(IsDBNull(.Fields("N9002_SINSAYM").Value) = True, "", .Fields("N9002_SINSAYM").Value)
                g_N9002Tbl(lngcnt).strTblMediaKBN = IIf(IsDBNull(.Fields("N9002_MEDIAKBN").Value) = True, "", .Fields("N9002_MEDIAKBN").Value)
                g_N9002Tbl(lngcnt).strTblSysUserId = .Fields("N9002_SYSUSERID").Value
                g_N9002Tbl(lngcnt).datTblSysRegDate = .Fields("N9002_SYSREGDATE").Value
                g_N9002Tbl(lngcnt).datTblSysUpDDate = .Fields("N9002_SYSUPDDATE").Value
                g_N9002Tbl(lngcnt).strTblDummy = IIf(IsDBNull(.Fields("N9002_DUMMY").Value) = True, "", .Fields("N9002_DUMMY").Value)
                lngcnt = lngcnt + 1
                .MoveNext()
            Loop
            .Close()
        End With
        ' The success path clears both error outputs so that the caller sees no leftover values
        ' from an earlier call.
        lngErrCode = 0
        strErrMsg = vbNullString
        NEAP01_GetN9002Info_proc = True
        Exit Function
NEAP01_GetN9002Info_proc_Err:
        ' Passes the runtime error number and text back to the caller.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_GetN9002Info_proc = False
        ' Ignores any further errors so that a failed Close cannot raise out of the handler. The
        ' recordset is closed only if Open had succeeded.
        On Error Resume Next
        If objADORs.State <> ADODB.ObjectStateEnum.adStateClosed Then
            objADORs.Close()
        End If
    End Function

End Module
