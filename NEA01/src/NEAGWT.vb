Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Runs once, from a timer tick, and checks that the version in the registry matches the newest
''' version row in the user database; if they differ, it runs an update batch. The registry key path
''' comes from an ini file beside the executable, and the integer Version value found there is
''' turned into a dotted decimal string before it is compared with the database value. On a
''' mismatch, a batch file is built from UpDate.dat in a fixed work folder, run hidden, and judged
''' by its end.log and Err.log, and then the database is checked once more. The class-level fields
''' carry the registry path, the version and the work folder from step to step, so the ini read must
''' come before the registry read, and the update step must set the work folder before the batch
''' helpers use it. Fatal errors show a message box and end the application.
''' </summary>
Public Class NEAGWT
#Region "定数"
    ''' <summary>
    ''' Fixed work folder; each file-name constant below begins with a backslash so it can be
    ''' appended straight onto it.
    ''' </summary>
    Private Const NAA01_UPDATA_DIR As String = "C:\ValderiaTemp\NAA01"
    Private Const NAA01_CNSDAT As String = "\UpDate.dat"
    Private Const NAA01_CNSBAT As String = "\UpDate.bat"
    Private Const NAA01_CNSENDLOG As String = "\end.log"
    Private Const NAA01_CNSMSGLOG As String = "\msg.log"
    Private Const NAA01_CNSERRLOG As String = "\Err.log"
    ''' <summary>
    ''' Placeholder tokens in UpDate.dat, replaced without regard to case by the work folder and by
    ''' the executable's folder when the batch file is built.
    ''' </summary>
    Private Const NAA01_CNSUPDATEDIR As String = "[UPDATEDIR]"
    Private Const NAA01_CNSINSTALLDIR As String = "[INSTALLDIR]"
    ''' <summary>
    ''' When this is the last line of end.log after trimming, the batch run counts as failed.
    ''' </summary>
    Private Const NAA01_CNSNO As String = "STS=0"
    ''' <summary>
    ''' Number of database checks: a mismatch on the first starts one update run, and a mismatch on
    ''' the second is fatal.
    ''' </summary>
    Private Const NAA01_MAX_COUNT As Integer = 2
#End Region

#Region "API宣言"
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessId As Integer) As Integer
    ''' <summary>
    ''' Access right 0x400, which is enough to read a process exit code.
    ''' </summary>
    Private Const PROCESS_QUERY_INFORMATION As Integer = 1024
    Private Declare Function GetExitCodeProcess Lib "kernel32" (ByVal hProcess As Integer, ByRef lpExitCode As Integer) As Integer
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer
    ''' <summary>
    ''' Exit code that GetExitCodeProcess reports while the process is still running (259).
    ''' </summary>
    Private Const STILL_ACTIVE As Integer = &H103&

#End Region

#Region "変数宣言"
    ''' <summary>
    ''' Registry version as dotted decimal, for example "1.2.10"; set by NEAP01_Registry_Set and
    ''' compared with the database value.
    ''' </summary>
    Dim g_strDecVersion As String
    ''' <summary>
    ''' Work folder for the batch helpers; it stays empty until NEAP01_Before_Run_Setup assigns it.
    ''' </summary>
    Dim g_strAppPath As String
    ''' <summary>
    ''' Subkey path under HKEY_CLASSES_ROOT, read from the ini file.
    ''' </summary>
    Dim g_strRegistryPath As String '2005/08/18 追加
    ''' <summary>
    ''' Set when the check starts and never cleared, so later ticks, including those raised during
    ''' DoEvents while the batch runs, cannot start a second check.
    ''' </summary>
    Dim g_blnRunFlag As Boolean
#End Region

#Region "Form Load処理"
    '''************************************************************************************************
    ''' <summary>
    '''     Load処理
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks>
    ''' <para>作成情報：2002/11/27
    ''' <para>更新情報：YYYY/MM/DD
    ''' </remarks>
    '''************************************************************************************************
    Private Sub NEAGWT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '共通デフォルト設定
        Me.Left = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - Me.Width) / 2 '水
        ' Centers the form on the primary screen; Option Strict Off lets the Double from "/"
        ' narrow to the Integer position.
        Me.Top = ((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - Me.Height) / 2 '垂
    End Sub
#End Region

#Region "タイマー処理"
    '''************************************************************************************************
    ''' <summary>
    '''     タイマーの処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' <para>作成情報：2002/11/27
    ''' <para>更新情報：YYYY/MM/DD
    ''' </remarks>
    '''************************************************************************************************
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The check runs at most once; see g_blnRunFlag.
        If g_blnRunFlag = False Then
            Call NEAP01_Version_Check()
        End If
    End Sub
#End Region

#Region "バージョンアップ処理"
    '''************************************************************************************************
    ''' <summary>
    '''     ＮＡＡ０１パラメータシート格納処理
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2002/11/27
    ''' <para>更新情報：YYYY/MM/DD
    ''' </remarks>
    '''************************************************************************************************
    Private Sub NEAP01_Version_Check()
        Dim intErrCode, intRtn As Integer
        Dim strErrMsg, strVersionN9010 As String

        strErrMsg = ""
        strVersionN9010 = ""
        intRtn = 0

        ' Set before any work is done, so a tick that arrives during this check skips it.
        g_blnRunFlag = True
        'INIファイルより設定内容を取得する。
        If NEAP01_ReadIni(intErrCode, strErrMsg) = False Then
            ' On failure the form is hidden, the code and reason are shown, and End stops the
            ' application at once.
            Me.Hide()
            MsgBox("iniファイルの読み込みでエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & _
                   " Code=" & CStr(intErrCode) & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
            End
        End If

        'レジストリよりバージョン情報を取得する。
        If NEAP01_Registry_Set(intErrCode, strErrMsg) = False Then
            Me.Hide()
            MsgBox("レジストリよりバージョン情報の取得でエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & _
                   " Code=" & CStr(intErrCode) & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
            End
        End If

        ' Attempt 1 compares the versions and, on a mismatch, runs the update batch; attempt 2
        ' reads the database again and either closes the form on a match or ends the application.
        For i As Integer = 1 To NAA01_MAX_COUNT
            'Ｎ９０１０テーブルよりバージョン情報を取得する。
            intRtn = NEAP01_N9010_VERSION_Get(strVersionN9010, intErrCode, strErrMsg)
            ' Return codes are reported only on the last attempt. On the first, a failed read just
            ' leaves strVersionN9010 unequal and leads into the update. The success code 1 matches
            ' no case.
            If i = NAA01_MAX_COUNT Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Select Case intRtn
                    Case 0
                        MsgBox("バージョン情報の取得でエラーが発生しました。" & vbCrLf & _
                               "処理を終了します。" & vbCrLf & _
                               " Code=" & CStr(intErrCode) & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
                    Case -1
                        MsgBox("ユーザ情報MDBへの接続に失敗しました。" & vbCrLf & vbCrLf & _
                               " Code=" & CStr(intErrCode) & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
                    Case -2
                        MsgBox("テーブル「N9010_VERSIONCHKTBL」が存在しません。", MsgBoxStyle.Critical, "保険者エントリー機能")
                    Case -3
                        MsgBox("「N9010_VERSIONCHKTBL」にデータが存在しません。", MsgBoxStyle.Critical, "保険者エントリー機能")
                    Case -4
                        MsgBox("「N9010_VERSIONCHKTBL」からバージョン情報が取得できません。", MsgBoxStyle.Critical, "保険者エントリー機能")
                End Select
            End If

            'バージョンの判定
            If g_strDecVersion.Equals(strVersionN9010) = True Then
                Exit For
            Else
                ' After a failed read on the last attempt, this message follows the error message
                ' above, and End stops the application.
                If i = NAA01_MAX_COUNT Then
                    MsgBox("MDBの更新処理が失敗しました。" & vbCrLf & vbCrLf & _
                           "マニュアルを参照し、" & vbCrLf & _
                           "再度インストールを行ってください。", MsgBoxStyle.Critical, "保険者エントリー機能")
                    End
                Else
                    ' Shown only on the first mismatch; the wait cursor stays until the last
                    ' attempt or an error in the update step resets it.
                    lblMsg.Text = "MDBの更新処理を行います。" & vbCrLf & _
                                  "保険者エントリー機能が起動するまで、" & vbCrLf & _
                                  "しばらくお待ちください。"
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    ' Errors inside the update step are shown there and are not passed back;
                    ' either way, the loop goes on to the second check.
                    Call NEAP01_Before_Run_Setup()
                End If
            End If
        Next
        ' Reached only through Exit For, that is, when the versions matched.
        Me.Close()
    End Sub
#End Region

#Region "INIファイルより情報を取得する"
    '''********************************************************************************
    ''' <summary>
    '''     INIファイルより情報を取得する
    ''' </summary>
    ''' <param name="intErrCode">エラーコード格納用</param>
    ''' <param name="strErrMsg">エラーメッセージ格納用</param>
    ''' <returns>True(正常終了) / False(異常終了)</returns>
    ''' <remarks>
    ''' <para>作成情報:2005/08/18
    ''' <para>更新情報
    ''' </remarks>
    '''********************************************************************************
    Private Function NEAP01_ReadIni(ByRef intErrCode As Integer, _
                                    ByRef strErrMsg As String) As Boolean
        Dim strIniPath As String
        Dim bufArea As New System.Text.StringBuilder(512)

        ' The ini file is expected in the executable's folder.
        strIniPath = My.Application.Info.DirectoryPath & "\N_ValderiaEx.ini"
        ' Any runtime error from here on goes to the error label, which returns Err.Number and
        ' Err.Description with False.
        On Error GoTo NEAP01_ReadIni_Err

        '***ini file check
        If System.IO.File.Exists(strIniPath) = False Then
            intErrCode = -1
            strErrMsg = "iniファイルが存在しません。"
            Return False
        Else
            'INIファイルセクション[NAA01 Information]より取得
            NEA_Comn.GetPrivateProfileString("NAA01 Information", "RegistryPath", "", bufArea, 512, strIniPath)
            g_strRegistryPath = NEA_Comn.NullTrim(bufArea.ToString)
            If g_strRegistryPath = vbNullString Then
                intErrCode = -1
                strErrMsg = "'NAA01 Information'のレジストリ・パス情報に誤りがあります。"
                Return False
            End If

            intErrCode = 0
            strErrMsg = vbNullString
            NEAP01_ReadIni = True
            ' Jumps past the error label so a successful read keeps its True result.
            GoTo NEAP01_ReadIni_Exit
        End If

NEAP01_ReadIni_Err:
        intErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_ReadIni = False
        GoTo NEAP01_ReadIni_Exit

NEAP01_ReadIni_Exit:
        bufArea = Nothing

    End Function
#End Region

#Region "レジストリよりバージョン情報を取得する"
    '''********************************************************************************
    ''' <summary>
    ''' レジストリよりバージョン情報を取得する
    ''' </summary>
    ''' <param name="intErrCode">エラーコード</param>
    ''' <param name="strErrMsg">エラーメッセージ</param>
    ''' <returns>TRUE（実行成功）/FALSE（異常が発生している場合）</returns>
    ''' <remarks></remarks>
    '''********************************************************************************
    Private Function NEAP01_Registry_Set(ByRef intErrCode As Integer, _
                                         ByRef strErrMsg As String) As Boolean
        Dim strInstDir As String
        Dim rk As RegistryKey
        Dim strValeName As String

        strValeName = "Version"

        Try
            strInstDir = g_strRegistryPath
            ' OpenSubKey with only a name opens the key read-only and returns Nothing when the key
            ' is missing, which is reported as code -1.
            rk = Registry.ClassesRoot.OpenSubKey(strInstDir)
            If rk Is Nothing = True Then
                intErrCode = -1
                strErrMsg = "レジストリのopen処理が誤りです。"
                NEAP01_Registry_Set = False
                Exit Function
            End If
            ' If Version is absent, GetValue gives Nothing, which converts to 0 and ends up as
            ' "0.0.0"; a value that cannot convert to Integer throws and is caught below.
            Dim intvalue As Integer = CType(rk.GetValue(strValeName), Integer)
            Dim strtempvalue As String = intvalue.ToString("X")

            ' Pads the hex text on the left to exactly eight digits. Example: 16908298 gives
            ' "102000A", padded to "0102000A", which is then converted to "1.2.10".
            strtempvalue = "00000000" & strtempvalue
            strtempvalue = strtempvalue.Substring(strtempvalue.Length - 8)
            g_strDecVersion = NEAP01_HexVer_To_DecVer(strtempvalue)

            rk.Close()
            intErrCode = 0
            strErrMsg = ""
            Return True

        Catch ex As Exception
            intErrCode = Err.Number
            strErrMsg = Err.Description
            Return False
        End Try
    End Function
#End Region

#Region "Ｎ９０１０テーブルよりバージョン情報を取得する"
    '''********************************************************************************
    ''' <summary>
    '''     Ｎ９０１０テーブルよりバージョン情報を取得する
    ''' </summary>
    ''' <param name="strVersionN9010">変更情報条件</param>
    ''' <param name="intErrCode">エラーコード格納用</param>
    ''' <param name="strErrMsg">エラーメッセージ格納用</param>
    ''' <returns>>0（取得成功）/0（異常が発生している場合）</returns>
    ''' <remarks>
    ''' <para>作成情報：2005/08/19
    ''' <para>更新情報：
    ''' </remarks>
    '''********************************************************************************
    Private Function NEAP01_N9010_VERSION_Get(ByRef strVersionN9010 As String, _
                                              ByRef intErrCode As Integer, _
                                              ByRef strErrMsg As String) As Integer
        ' Holds the return code: 1 version read, 0 exception, -1 connection failed, -2 table
        ' missing, -3 no rows, -4 empty version.
        Dim i As Integer
        Dim rsADO As New ADODB.Recordset

        Try
            intErrCode = 0
            strErrMsg = ""
            ' Clears the shared connection, so the check at the exit label sees only what the
            ' connect call leaves there.
            NEA_Comn.g_objADOCn = Nothing

            'ユーザ情報MDBへ接続する
            If NEA_Comn.NEA_MdbConnection("N_ValderiaDB;pwd=YOUR_DB_PASSWORD", intErrCode, strErrMsg) = False Then
                i = -1
                ' Exit Try continues after End Try and falls into the exit label, so every path,
                ' the Catch included, reaches the connection close there.
                Exit Try
            End If

            '指定のテーブルが存在するかのチェック
            rsADO = NEA_Comn.g_objADOCn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
            ' Finds the table in the schema rowset; when no row has that name, Find leaves the
            ' cursor at EOF.
            rsADO.Find("table_name = 'N9010_VERSIONTBL'")

            If rsADO.EOF Then
                rsADO.Close()
                i = -2
                Exit Try
            End If

            'レコードチェック
            rsADO = NEA_Comn.g_objADOCn.Execute("SELECT TOP 1 * FROM N9010_VERSIONTBL ORDER BY N9010_RELEASEDATE DESC")

            If rsADO.RecordCount <> 0 Then
                ' A null version becomes "" and leads to -4 below.
                strVersionN9010 = IIf(IsDBNull(rsADO.Fields("N9010_VERSION").Value), "", rsADO.Fields("N9010_VERSION").Value)
            Else
                rsADO.Close()
                i = -3
                Exit Try
            End If
            rsADO.Close()

            If strVersionN9010 <> "" Then
                i = 1
            Else
                i = -4
            End If

        Catch ex As Exception
            intErrCode = Err.Number
            strErrMsg = Err.Description
            i = 0
            ' Closes the recordset only if it is still open, since the exception may come after it
            ' was already closed.
            If rsADO.State <> ADODB.ObjectStateEnum.adStateClosed Then
                rsADO.Close()
            End If
            GoTo NEAP01_N9010_VERSION_Get_Exit

        End Try

NEAP01_N9010_VERSION_Get_Exit:
        ' The check for Nothing covers a failed connect; otherwise an open connection is closed
        ' before the code is returned.
        If Not NEA_Comn.g_objADOCn Is Nothing AndAlso NEA_Comn.g_objADOCn.State <> ADODB.ObjectStateEnum.adStateClosed Then
            NEA_Comn.g_objADOCn.Close()
        End If
        NEAP01_N9010_VERSION_Get = i
    End Function
#End Region

#Region "１６進数で格納されている情報を１０進数に変換する"
    '''********************************************************************************
    ''' <summary>
    '''     １６進数で格納されている情報を１０進数に変換する
    ''' </summary>
    ''' <param name="strHexVersion">変換する値</param>
    ''' <returns>変換した結果</returns>
    ''' <remarks>
    ''' <para>作成情報：2005/01/31
    ''' <para>更新情報：
    ''' </remarks>
    '''********************************************************************************
    Private Function NEAP01_HexVer_To_DecVer(ByVal strHexVersion As String) As String
        Dim strTemp As String

        Try
            Dim strVer1 As String
            Dim strVer1_16 As Integer
            Dim strVer2 As String
            Dim strVer2_16 As Integer
            Dim strVer3 As String
            Dim strVer3_16 As Integer

            ' Splits the eight hex digits as 2-2-4: "0102000A" gives 01, 02 and 000A, which is
            ' "1.2.10"; the integer conversion drops leading zeros.
            strVer1 = Mid(strHexVersion, 1, 2)
            strVer1_16 = CInt("&H" & strVer1)

            strVer2 = Mid(strHexVersion, 3, 2)
            strVer2_16 = CInt("&H" & strVer2)

            strVer3 = Mid(strHexVersion, 5, 4)
            strVer3_16 = CInt("&H" & strVer3)
            strTemp = strVer1_16 & "." & strVer2_16 & "." & strVer3_16
        Catch ex As Exception
            ' A part that is not valid hex, or is empty because the input is short, ends the
            ' application here, so a caller never receives a result from a failed conversion.
            MsgBox("形式変換処理（HexよりDec変換）でエラーが発生しました。" & vbCrLf & _
                   " 変換値（Hex）=" & strHexVersion & vbCrLf & vbCrLf & _
                   "処理を終了します。", MsgBoxStyle.Critical, "保険者エントリー機能")
            End

        End Try

        Return strTemp

    End Function
#End Region

#Region "PDesk起動前初期設定処理（UPDATE.dat実行処理）"
    '''************************************************************************************************
    ''' <summary>
    '''     PDesk起動前初期設定処理
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2005/07/25 
    ''' <para>更新情報：YYYY/MM/DD
    ''' </remarks>
    '''************************************************************************************************
    Private Sub NEAP01_Before_Run_Setup()
        Dim strBatchFileName, strErrMsg As String
        Dim intErrCode As Integer

        strErrMsg = ""
        ' Runtime errors go to the error label; that path and the early exits all return normally
        ' to the caller, which then checks the database again.
        On Error GoTo NEAP01_Before_Run_Setup_Err

        'データ設定（BACK DOOR（UpDate.datの格納場所）を取得）
        g_strAppPath = NAA01_UPDATA_DIR

        'UPDATE.datの存在チェック
        If System.IO.File.Exists(g_strAppPath & NAA01_CNSDAT) = False Then
            ' Without UpDate.dat there is nothing to run, so the form is hidden and the step gives
            ' up.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Hide()
            MsgBox("UpDate.datファイルが存在しません。", MsgBoxStyle.Critical, "保険者エントリー機能")
            Exit Sub
        End If

        'バッチ・ファイルの作成
        If NEAP01_Create_BAT_File() = False Then Exit Sub

        '前ログの削除
        If Dir(g_strAppPath & NAA01_CNSMSGLOG, FileAttribute.Normal) <> "" Then
            Kill(g_strAppPath & NAA01_CNSMSGLOG)
        End If
        If Dir(g_strAppPath & NAA01_CNSENDLOG, FileAttribute.Normal) <> "" Then
            Kill(g_strAppPath & NAA01_CNSENDLOG)
        End If
        If Dir(g_strAppPath & NAA01_CNSERRLOG, FileAttribute.Normal) <> "" Then
            Kill(g_strAppPath & NAA01_CNSERRLOG)
        End If

        ' The path is wrapped in quotes before it runs, so a folder name with spaces stays one
        ' command.
        strBatchFileName = g_strAppPath & NAA01_CNSBAT

        'バッチ実行
        If NEAP01_ShellExec_Proc("""" & strBatchFileName & """", intErrCode, strErrMsg) = False Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Me.Hide()
            MsgBox("バッチ実行処理でエラーが発生しました。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
            Exit Sub
        End If
        Exit Sub

NEAP01_Before_Run_Setup_Err:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Hide()
        MsgBox("NEA01(NEAP01_Before_Run_Setup)でエラーが発生しました。" & vbCrLf & vbCrLf & _
               " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, "保険者エントリー機能")

    End Sub
#End Region

#Region "bat　File作成"
    '''************************************************************************************************
    ''' <summary>
    '''     batファイルの作成
    ''' </summary>
    ''' <remarks>
    ''' <para>作成情報：2005/07/25 
    ''' <para>更新情報：YYYY/MM/DD
    ''' </remarks>
    '''************************************************************************************************
    Private Function NEAP01_Create_BAT_File() As Boolean
        Dim iInFileNo, iOutFileNo As Short
        Dim strTemp As String

        On Error GoTo NEAP01_Create_BAT_File_Err
        If Dir(g_strAppPath & NAA01_CNSBAT, FileAttribute.Normal) <> "" Then
            Kill(g_strAppPath & NAA01_CNSBAT)
        End If

        'IMMバッチファイルの作成（UPDATE.dat・CLMMAST.MDB・UPDATELOG.txt の移動)
        '0.新しい「UpDate.bat」を作成する
        '1.「UpDate.dat」を読む
        '2.変換した値を、ランダムに書く
        iInFileNo = FreeFile()
        ' Note the names: the output batch file uses iInFileNo, while UpDate.dat, opened for
        ' input, uses iOutFileNo.
        FileOpen(iInFileNo, g_strAppPath & NAA01_CNSBAT, OpenMode.Output)
        '・読み込み
        iOutFileNo = FreeFile()
        FileOpen(iOutFileNo, g_strAppPath & NAA01_CNSDAT, OpenMode.Input)
        Do Until EOF(iOutFileNo)
            strTemp = LineInput(iOutFileNo)
            ' Every token on the line is replaced, ignoring case; for example "copy
            ' [updatedir]\a.mdb" becomes "copy C:\ValderiaTemp\NAA01\a.mdb". The loops repeat
            ' until no token remains.
            Do While InStr(1, strTemp, NAA01_CNSUPDATEDIR, CompareMethod.Text) > 0
                strTemp = Replace(strTemp, NAA01_CNSUPDATEDIR, g_strAppPath, 1, -1, CompareMethod.Text)
            Loop
            Do While InStr(1, strTemp, NAA01_CNSINSTALLDIR, CompareMethod.Text) > 0
                strTemp = Replace(strTemp, NAA01_CNSINSTALLDIR, _
                                  My.Application.Info.DirectoryPath, 1, -1, CompareMethod.Text)
            Loop
            PrintLine(iInFileNo, strTemp)
        Loop
        FileClose(iOutFileNo)
        FileClose(iInFileNo)
        Return True

NEAP01_Create_BAT_File_Err:
        ' Both files are closed on the error path, and the function returns False after hiding the
        ' form and showing the error.
        FileClose(iOutFileNo)
        FileClose(iInFileNo)
        NEAP01_Create_BAT_File = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Hide()
        MsgBox("NEA01(NEAP01_Create_BAT_File)でエラーが発生しました。" & vbCrLf & vbCrLf & _
               " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, "保険者エントリー機能")

    End Function
#End Region

#Region "外部実行プログラムのＳＴＡＲＴ"
    '''********************************************************************************
    ''' <summary>
    '''     外部実行プログラムの実行を行う
    ''' </summary>
    ''' <param name="strFile">実行ファイル(フルパス形式)</param>
    ''' <param name="intErrCode">エラーコード
    '''           ※正常終了の場合は処理最後にセットされる
    '''           ※異常終了の場合は異常発生時点でのエラーコードがセットされる
    ''' </param>
    ''' <param name="strErrMsg">エラーメッセージ
    '''           ※正常終了の場合は処理最後にセットされる
    '''           ※異常終了の場合は異常発生時点でのエラーメッセージがセットされる
    ''' </param>
    ''' <returns>TRUE(正常終了) / FALSE(異常終了)</returns>
    ''' <remarks>
    ''' <para>作成情報：2002/06/17
    ''' <para>更新情報：2005/10/14
    ''' </remarks>
    '''********************************************************************************
    Private Function NEAP01_ShellExec_Proc(ByVal strFile As String, _
                                           ByRef intErrCode As Integer, _
                                           ByRef strErrMsg As String) As Boolean
        Dim r As Integer
        Dim hProc As Integer
        Dim pRtn As Integer
        Dim i As Integer
        Dim strTempdata As String = "", strErrData As String = ""

        On Error GoTo NEAP01_ShellExec_Proc_Err

        'プログラムの実行指示
        i = Shell(strFile, AppWinStyle.Hide, False)

        'プロセスハンドルの取得
        hProc = OpenProcess(PROCESS_QUERY_INFORMATION, 1, i)
        ' Polls every 100 ms and pumps messages with DoEvents so the form stays responsive, until
        ' the exit code is no longer STILL_ACTIVE; the body runs at least once.
        Do
            'プロセスの状態の確認
            r = GetExitCodeProcess(hProc, pRtn)

            'ちょっとだけ待機する（０．約１秒）
            Sleep(100)
            System.Windows.Forms.Application.DoEvents()
        Loop While pRtn = STILL_ACTIVE

        'プロセスハンドルのクリア
        r = CloseHandle(hProc)

        Dim iFileNo As Short
        iFileNo = FreeFile()
        ' end.log must exist; if it is missing, an error is raised and the handler returns that
        ' error's number and description.
        FileOpen(iFileNo, g_strAppPath & NAA01_CNSENDLOG, OpenMode.Input)

        ' Only the last line read is kept.
        Do Until EOF(iFileNo)

            strTempdata = LineInput(iFileNo)

        Loop

        FileClose(iFileNo)

        ' A final line of "STS=0" marks failure and takes its message from Err.log; any other
        ' final line, including an empty log, counts as success.
        If strTempdata.Trim.Equals(NAA01_CNSNO) = True Then
            Call NEAP01_Get_Err_Msg(strErrData)
            intErrCode = -1
            strErrMsg = strErrData
            Return False
        Else
            intErrCode = 0
            strErrMsg = ""
            NEAP01_ShellExec_Proc = True
            Exit Function
        End If

NEAP01_ShellExec_Proc_Err:
        intErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_ShellExec_Proc = False

    End Function
#End Region

#Region "ログファイル(Err.Log)より一行データを取得する"
    '''********************************************************************************
    ''' <summary>
    '''     ログファイル(Err.Log)より一行データを取得する
    ''' </summary> 
    ''' <param name="strErrMsg">エラーメッセージ</param>
    ''' <remarks>
    ''' <para>作成情報：2005/08/18
    ''' <para>更新情報：
    ''' </remarks>
    '''********************************************************************************
    Private Sub NEAP01_Get_Err_Msg(ByRef strErrMsg As String)
        Dim iFileNo As Short
        strErrMsg = ""

        On Error GoTo NEAP01_Get_Err_Msg_Err
        ' A missing Err.log gives a fixed message instead of an empty one.
        If System.IO.File.Exists(g_strAppPath & NAA01_CNSERRLOG) = False Then
            strErrMsg = "batファイルに実行を失敗しました。"
            Exit Sub
        End If
        iFileNo = FreeFile()
        FileOpen(iFileNo, g_strAppPath & NAA01_CNSERRLOG, OpenMode.Input)
        ' Keeps only the last line; an empty file leaves "".
        Do Until EOF(iFileNo)
            strErrMsg = LineInput(iFileNo)
        Loop

        FileClose(iFileNo)
        Exit Sub

NEAP01_Get_Err_Msg_Err:
        ' Any read error replaces the message with a fixed text that names this routine.
        FileClose(iFileNo)
        strErrMsg = "NEA01(NEAP01_Get_Err_Msg)でエラーが発生しました。"
        Exit Sub

    End Sub
#End Region

End Class
