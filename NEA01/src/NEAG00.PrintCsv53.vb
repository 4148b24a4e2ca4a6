' Exports rows of N9008_SGSARVTSTBL to the CSV file at strCSV_53 in a header-and-detail layout.
' One parameterised ADO query selects the rows that match the form's strHihknNo, the creation date
' and the class. The rows are sorted so that rows sharing N9008_KISAIHKNNO are adjacent. Each row
' becomes one D1 line. An H1/H2 header pair (today's date, then the KISAIHKNNO value) is written
' before a group's first row and again after every five rows of that group. The function returns
' True on success or when nothing matches, and False with the error details filled in on any
' runtime error.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' lngErrCode and strErrMsg are assigned only on the error path, so callers should read them
    ''' only after a False result.
    ''' </summary>
    Public Function NEAG00_SSPrintCsvFile53_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean
        Dim strHeader1 As String
        Dim strHeader2 As String
        Dim strData As String
        Dim strFilePath As String
        Dim intFileNo As Integer
        Dim intCount As Integer
        Dim strKisaiHknNo As String
        Dim strKisaiHknNoOld As String
        Dim dtToday As String
        Dim i As Integer

        On Error GoTo L0
        ' The result starts as True, so every exit except the L0 handler reports success,
        ' including the early exit for an empty result.
        NEAG00_SSPrintCsvFile53_Create = True

        Dim rs As ADODB.Recordset = New ADODB.Recordset
        rs = CreateObject("ADODB.Recordset")
        Dim strSQL As String = "SELECT * FROM N9008_SGSARVTSTBL WHERE N9008_HOKENSYANO=? AND N9008_CREDATE=? and N9008_TRANSKBN=? ORDER BY N9008_KISAIHKNNO,N9008_SVCESRCD,N9008_SVCEKOCD,N9008_IDOYMD"
        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = NEA_Comn.g_objADOCn
        cmd.CommandText = strSQL
        ' The first value comes from strHihknNo, a member of the form rather than an argument, so
        ' it must be set before the call. ADO binds the three values to the ? markers in order.
        cmd.Parameters.Append(cmd.CreateParameter("HOKENSYANO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strHihknNo))
        ' CDate raises an error if strCreatDate is not a date, which jumps to L0 and returns
        ' False.
        cmd.Parameters.Append(cmd.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        cmd.Parameters.Append(cmd.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strClass))
        ' A keyset cursor makes RecordCount return the real row count, which bounds the loop
        ' below.
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching rows the function leaves before the file is opened, so no CSV is
        ' created or overwritten.
        If rs.EOF Then
            rs.Close()
            Exit Function
        End If

        strFilePath = strCSV_53
        intFileNo = FreeFile()
        ' Output mode creates the file or truncates an existing one.
        FileOpen(intFileNo, strFilePath, OpenMode.Output)

        ' The time part is dropped, and CStr below writes the date in this fixed format.
        dtToday = FormatDate(CStr(Today), "yyyy/MM/dd")
        ' intCount is the 1-based position of the current row within its group; a header pair is
        ' printed when it is 1 modulo 5.
        intCount = 1
        strKisaiHknNoOld = ""
        For i = 1 To rs.RecordCount
            ' A null KISAIHKNNO becomes an empty string, so consecutive null rows form one group.
            strKisaiHknNo = IIf(IsDBNull(rs.Fields("N9008_KISAIHKNNO").Value), "", rs.Fields("N9008_KISAIHKNNO").Value)
            If i = 1 Then
                strHeader1 = ",""H1""," & CStr(dtToday)
                PrintLine(intFileNo, strHeader1)
                strHeader2 = ",""H2"""
                strHeader2 = strHeader2 & ",""" & strKisaiHknNo & """"
                PrintLine(intFileNo, strHeader2)
            Else
                ' Grouping relies on the ORDER BY keeping equal KISAIHKNNO values together;
                ' otherwise headers would repeat for the same value.
                If strKisaiHknNo <> strKisaiHknNoOld Then
                    intCount = 1
                    strHeader1 = ",""H1""," & CStr(dtToday)
                    PrintLine(intFileNo, strHeader1)
                    strHeader2 = ",""H2"""
                    strHeader2 = strHeader2 & ",""" & strKisaiHknNo & """"
                    PrintLine(intFileNo, strHeader2)
                Else
                    ' Example within one group: the first row resets the count to 1 and prints
                    ' headers. Rows 2 to 5 see counts 2 to 5 and print none. Row 6 sees 6, and 6
                    ' Mod 5 = 1, so headers appear before rows 1, 6, 11 and so on.
                    If intCount Mod 5 = 1 Then
                        strHeader1 = ",""H1""," & CStr(dtToday)
                        PrintLine(intFileNo, strHeader1)
                        strHeader2 = ",""H2"""
                        strHeader2 = strHeader2 & ",""" & strKisaiHknNo & """"
                        PrintLine(intFileNo, strHeader2)
                    End If
                End If
            End If
            ' The count and the previous value are updated only after the header decision, because
            ' that decision compares against the prior row.
            intCount = intCount + 1
            strKisaiHknNoOld = strKisaiHknNo

            strData = ""
            ' Every line starts with a comma, which leaves the first CSV column empty, followed by
            ' the record-type tag.
            strData = ",""D1"","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SVCESRCD").Value), "", rs.Fields("N9008_SVCESRCD").Value) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SVCEKOCD").Value), "", rs.Fields("N9008_SVCEKOCD").Value) & """" & ","
            ' If short-circuits, so FormatDate is called only for non-null dates.
            strData = strData & """" & If(IsDBNull(rs.Fields("N9008_IDOYMD").Value), "", FormatDate(rs.Fields("N9008_IDOYMD").Value, "0000/00/00")) & """" & ","
            strData = strData & """" & If(IsDBNull(rs.Fields("N9008_TEISEIYMD").Value), "", FormatDate(rs.Fields("N9008_TEISEIYMD").Value, "0000/00/00")) & """" & ","
            strData = strData & """" & If(IsDBNull(rs.Fields("N9008_TEISEIKBNCD").Value), "", Trim(rs.Fields("N9008_TEISEIKBNCD").Value)) & """" & ","
            strData = strData & ""","
            ' IIf evaluates both branches, so FormatDate also runs on an empty string when the
            ' column is null, and that result is discarded. A non-null year-month gets day 01
            ' appended.
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_TEKIYOUSTRYM").Value), "", FormatDate(rs.Fields("N9008_TEKIYOUSTRYM").Value.ToString(), "0000/00") & "/01") & """" & ","
            If Not IsDBNull(rs.Fields("N9008_TEKIYOUENDYM").Value) Then
                ' A value equal to NEA_Comn.g_strInit is written unchanged, without the 0000/00
                ' formatting or the /01 day.
                If String.Equals(rs.Fields("N9008_TEKIYOUENDYM").Value.ToString(), NEA_Comn.g_strInit) Then
                    strData = strData & """" & NEA_Comn.g_strInit & ""","
                Else
                    strData = strData & """" & FormatDate(rs.Fields("N9008_TEKIYOUENDYM").Value.ToString(), "0000/00") & "/01"","
                End If
            Else
                strData = strData & ""","
            End If
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_TANNISU").Value), "", rs.Fields("N9008_TANNISU").Value.ToString()) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SANTEITANICD").Value), "", Trim(rs.Fields("N9008_SANTEITANICD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SEIGENSU").Value), "", Trim(rs.Fields("N9008_SEIGENSU").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SANTEIKKNCD").Value), "", Trim(rs.Fields("N9008_SANTEIKKNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_GENDOTSKBNCD").Value), "", Trim(rs.Fields("N9008_GENDOTSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_KYUUFURITU").Value), "", Trim(rs.Fields("N9008_KYUUFURITU").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_FUTANNGAKU").Value), "", Trim(rs.Fields("N9008_FUTANNGAKU").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_SVCENM").Value), "", Trim(rs.Fields("N9008_SVCENM").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_JIGYOTSSJSKBNCD").Value), "", Trim(rs.Fields("N9008_JIGYOTSSJSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOSIEN1JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOSIEN1JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOSIEN2JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOSIEN2JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOKAIG1JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOKAIG1JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOKAIG2JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOKAIG2JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOKAIG3JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOKAIG3JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOKAIG4JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOKAIG4JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_YOKAIG5JSKBNCD").Value), "", Trim(rs.Fields("N9008_YOKAIG5JSKBNCD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_UNDOKNKTSEICD").Value), "", Trim(rs.Fields("N9008_UNDOKNKTSEICD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_EIYOMNGTSEICD").Value), "", Trim(rs.Fields("N9008_EIYOMNGTSEICD").Value.ToString())) & """" & ","
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_KOKUKNKTSEICD").Value), "", Trim(rs.Fields("N9008_KOKUKNKTSEICD").Value.ToString())) & """" & ","
            ' The last field has no trailing comma.
            strData = strData & """" & IIf(IsDBNull(rs.Fields("N9008_JIGYOHYOKKSNCD").Value), "", Trim(rs.Fields("N9008_JIGYOHYOKKSNCD").Value.ToString())) & """"
            PrintLine(intFileNo, strData)
            ' The loop counts rows rather than checking EOF, so MoveNext must follow each write.
            rs.MoveNext()
        Next i
        ' On success the file is closed before the recordset; the handler below repeats both
        ' closes.
        FileClose(intFileNo)
        rs.Close()
        Exit Function

L0:
        ' The error details are copied out for the caller before cleanup.
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        FileClose(intFileNo)
        ' The recordset is closed only while it is still open, since the error may have happened
        ' before Open or after the normal Close.
        If Not rs Is Nothing AndAlso rs.State = ADODB.ObjectStateEnum.adStateOpen Then
            rs.Close()
        End If
        ' A False result can leave the file holding the lines already written, because each line
        ' is printed as it is built.
        NEAG00_SSPrintCsvFile53_Create = False
    End Function

End Class
