' Helpers for the NEAG57 form. One function splits a year-month-day string into era, year, month
' and day. Another walks a control tree and resets selection, background colour or text on every
' TextBox and ComboBox in it. A public method stores two caller-supplied strings in form fields.
' Each member catches any exception, shows the error number and description in a message box, and
' returns a fallback value.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports ADODB

Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    '''     指定された年月日を和暦（年号・年・月・日）に分割して返す関数
    ''' </summary>
    ''' <param name="strGYMD">西暦</param>
    ''' <returns>和暦の年号・年・月・日の配列</returns>
    Private Function NEAG57_GetGYMD(ByVal strGYMD As String) As String()

        Dim strRtnYMD As String = String.Empty
        Dim strArrGYMD() As String = Nothing
        Dim strLog As String = String.Empty
        Dim nLoopCount As Integer = 0

        Try

            ' An empty input returns four empty parts. A value equal to NEA_Comn.g_strInit returns
            ' "*" in the era slot and empty year, month and day.
            If (strGYMD = "") Then
                Return New String() {"", "", "", ""}
            ElseIf strGYMD = NEA_Comn.g_strInit Then
                Return New String() {"*", "", "", ""}
            End If

            ' The slash at index 6 is inserted first so that index 4 still points at the original
            ' position, for example "20240315" becomes "202403/15" and then "2024/03/15". Input
            ' shorter than six characters throws and falls into the Catch.
            strRtnYMD = strGYMD.Insert(6, "/").Insert(4, "/")

            strRtnYMD = NEAG00.FormatDate(strRtnYMD, "gggee年mm月dd日")
            ReDim strArrGYMD(3)

            ''年号の切り出し
            strArrGYMD(0) = Mid(strRtnYMD, 1, 2)
            ''年の切り出し
            strArrGYMD(1) = Mid(strRtnYMD, 3, 2)
            ''月の切り出し
            strArrGYMD(2) = Mid(strRtnYMD, 6, 2)
            ''日の切り出し
            strArrGYMD(3) = Mid(strRtnYMD, 9, 2)

            ' The era part is replaced by the first element of NEA_Comn.g_arrNengou that contains
            ' it. If no element matches, Find returns Nothing and ToString throws into the Catch.
            strArrGYMD(0) = Array.Find(NEA_Comn.g_arrNengou, Function(strEle) strEle.Contains(strArrGYMD(0))).ToString()

            Return strArrGYMD

        Catch ex As Exception
            strLog = "NEAG57(NEAG57_GetGYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
            & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strLog, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After the message, an error gives the same result as an empty input.
            Return New String() {"", "", "", ""}
        End Try
    End Function

    ''' <summary>
    ''' 指定されたコントロール配下のテキストボックス・コンボボックスに指定された処理を行う
    ''' </summary>
    Private Function NEAG57_AllCtrlSet(ByVal ctrlObj As System.Windows.Forms.Control, ByVal procType As ProcessType) As Boolean
        Dim strLog As String = String.Empty
        Dim onctrlObj As System.Windows.Forms.Control
        Try

            ' Children are processed depth-first before the control itself. The first child that
            ' fails stops the walk and returns False.
            For Each onctrlObj In ctrlObj.Controls
                If NEAG57_AllCtrlSet(onctrlObj, procType) = False Then
                    Return False
                End If
            Next

            ' Only ComboBox and TextBox are changed. Other controls are only traversed, and
            ' ProcessType values not tested here do nothing.
            If TypeOf ctrlObj Is System.Windows.Forms.ComboBox Then
                If procType = ProcessType.TextUnSelect Then
                    DirectCast(ctrlObj, System.Windows.Forms.ComboBox).SelectionStart = 0
                    DirectCast(ctrlObj, System.Windows.Forms.ComboBox).SelectionLength = 0
                ElseIf procType = ProcessType.BackColorReset Then
                    ' OLE colour &HFFFFFF is white.
                    DirectCast(ctrlObj, System.Windows.Forms.ComboBox).BackColor = ColorTranslator.FromOle(&HFFFFFF)
                ElseIf procType = ProcessType.TextClear Then
                    DirectCast(ctrlObj, System.Windows.Forms.ComboBox).Text = String.Empty
                End If
            ElseIf TypeOf ctrlObj Is System.Windows.Forms.TextBox Then
                If procType = ProcessType.TextUnSelect Then
                    DirectCast(ctrlObj, System.Windows.Forms.TextBox).SelectionStart = 0
                    DirectCast(ctrlObj, System.Windows.Forms.TextBox).SelectionLength = 0
                ElseIf procType = ProcessType.BackColorReset Then
                    DirectCast(ctrlObj, System.Windows.Forms.TextBox).BackColor = ColorTranslator.FromOle(&HFFFFFF)
                ElseIf procType = ProcessType.TextClear Then
                    DirectCast(ctrlObj, System.Windows.Forms.TextBox).Text = String.Empty
                End If
            End If

            Return True
        Catch ex As Exception
            strLog = "NEAG57(NEAG57_AllCtrlSet)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
            & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strLog, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    Public Sub NEAG57_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
        Dim strLog As String = String.Empty
        Try

            ' Both values are stored as given, with no checks.
            m_strTblCreateDate = strCreateDate

            m_strTranskbn = strTranskbn
        Catch ex As Exception
            strLog = "NEAG57(NEAG57_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number _
            & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strLog, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
