' Lets the operator pick a user ID at startup and loads that user's settings into shared globals
' before opening the main NEAG00 form. The ID list comes from the global table g_UserIdTbl, and OK
' copies the matching entry's password, server, name and encryption fields into the g_ variables
' that later code reads. If the compact box is ticked and the operator confirms, the ADO
' connection is closed, the database is compacted and a new connection is opened first. The End
' button exits the whole application after a confirmation prompt.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class NEAG99
    Inherits System.Windows.Forms.Form
    Private Sub NEAG99_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim nD As Integer

        For nD = 0 To UBound(g_UserIdTbl)
            cobUserId.Items.Add(g_UserIdTbl(nD).strTblUserID)
        Next
        ' The first table entry becomes the default choice.
        cobUserId.Text = g_UserIdTbl(0).strTblUserID

        '初期位置設定
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
    End Sub

    Private Sub cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click

        Dim wRtn As Short

        '処理終了処理
        wRtn = MsgBox("処理を終了します。よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
        ' End stops the process at once, so no further form events run.
        If wRtn = MsgBoxResult.Yes Then
            End
        Else
            Exit Sub
        End If

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim nDRtn As Integer
        Dim nD As Integer
        Dim wRtn As Short
        Dim sFMsg As String
        Dim bIdOk As Boolean

        On Error GoTo Err_Renamed

        sFMsg = ""

        'チェック
        If cobUserId.Text = "" Then
            MsgBox("ユーザＩＤが設定されていません。設定してください。", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        bIdOk = False
        ' The first entry whose ID exactly matches the combo text wins. Text the user typed that
        ' is not in the table leaves bIdOk False.
        For nD = 0 To UBound(g_UserIdTbl)
            If cobUserId.Text = g_UserIdTbl(nD).strTblUserID Then
                g_strUserID = g_UserIdTbl(nD).strTblUserID
                g_strUserPassword = g_UserIdTbl(nD).strTblUserPassword
                g_strEntryName = g_UserIdTbl(nD).strTblEntryName
                g_strSmtpServer = g_UserIdTbl(nD).strTblSmtpServer
                g_strPop3Server = g_UserIdTbl(nD).strTblPop3Server
                g_strKUserName = g_UserIdTbl(nD).strTblKUserName
                g_strKDomain = g_UserIdTbl(nD).strTblKDomain
                g_strNUserName = g_UserIdTbl(nD).strTblNUserName
                g_strNDomain = g_UserIdTbl(nD).strTblNDomain
                g_lngEncSW = g_UserIdTbl(nD).lngTblEncSW
                g_strEncPassword = g_UserIdTbl(nD).strTblEncPassword
                bIdOk = True
                Exit For
            End If
        Next

        If bIdOk = False Then
            MsgBox("ユーザＩＤが正しくありません。もう一度入力してください。", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        g_strHihknNo = cobUserId.Text
        ' These values come from character positions in the ID. For example, "12345678901" gives
        ' OwnNo "678901" (characters 6 to 11) and OwnNoSeq "1" (the last character).
        g_strOwnNo = VB.Mid(cobUserId.Text, 6, 6)
        g_strOwnNoSeq = VB.Right(cobUserId.Text, 1)
        g_strUserID = cobUserId.Text

        '保険者エントリー機能表示
        If chkCompact.CheckState = 1 Then
            wRtn = MsgBox("データベースの最適化・保存を実行していいですか？", MsgBoxStyle.Question + MsgBoxStyle.OKCancel, Me.Text)
            ' Declining the prompt skips the compaction but still opens NEAG00.
            If wRtn <> MsgBoxResult.OK Then
                Me.Hide()
                NEAG00.ShowDialog()
                NEAG00.Dispose()
                Exit Sub
            End If

            ''データベース最適化・コピー処理開始
            ''データベース切断（コピーするため）
            g_objADOCn.Close()

            ' The connection must be closed and released before compaction can work on the
            ' database file. A compaction failure ends the application.
            g_objADOCn = Nothing

            ''データベース最適化
            If NEAP01_CompactDataBase_Proc(nDRtn, sFMsg) = False Then
                sFMsg = "データベースの最適化・保存でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & nDRtn & vbCrLf & " Reason=" & sFMsg
                MsgBox(sFMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If
            ''データベース再接続
            If NEA_MdbConnection("N_EntryDB;pwd=password", nDRtn, sFMsg) = False Then
                MsgBox("エントリー用MDB (N_EntryDB.mdb)の接続に失敗しました。" & vbCrLf & vbCrLf _
                    & " Code=" & nDRtn & vbCrLf _
                    & " Reason=" & sFMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
                End
            End If

        End If

        ' ShowDialog blocks until NEAG00 closes, and this form stays hidden afterwards.
        Me.Hide()
        NEAG00.ShowDialog()
        NEAG00.Dispose()

        Exit Sub

Err_Renamed:

        ' Any runtime error raised after On Error lands here. It is reported with its number and
        ' description, and the handler then returns.
        sFMsg = "NEAG99(cmdOK_Click)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(sFMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

End Class
