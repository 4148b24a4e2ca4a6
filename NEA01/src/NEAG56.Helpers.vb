' Supporting routines for the NEAG56 form. One turns a yyyymmdd date string into a four-part era,
' year, month and day array for display. Another walks a control tree and clears selection, resets
' the background or empties the text of each ComboBox and TextBox. A third stores a creation date
' and a transfer value in form fields for other code in the class to read. On an exception, each
' routine shows a message box titled with the form's caption and returns a neutral result instead
' of rethrowing.
Option Strict Off
Option Explicit On

Partial Public Class NEAG56
	Inherits System.Windows.Forms.Form
	
    Private Function NEAG56_GetGYMD(ByVal strGYMD As String) As String()
        Dim arrGYMD() As String
        Dim astrBuff() As String
        Dim strStartDate As String = String.Empty
        Dim strError As String = String.Empty
        Dim lngBuff As Integer = 0

        Try
            ' An empty input and the g_strInit value both short-circuit to a four-element array,
            ' so callers can index 0 to 3 without checking the input first.
            If strGYMD = "" Then
                ReDim arrGYMD(3)
                arrGYMD(0) = ""
                arrGYMD(1) = ""
                arrGYMD(2) = ""
                arrGYMD(3) = ""
            ElseIf strGYMD = NEA_Comn.g_strInit Then
                ReDim arrGYMD(3)
                arrGYMD(0) = "*"
                arrGYMD(1) = ""
                arrGYMD(2) = ""
                arrGYMD(3) = ""
            Else
                ' Inserting at 6 before 4 keeps the second offset valid on the unchanged prefix,
                ' e.g. "20240115" becomes "202401/15" and then "2024/01/15".
                strStartDate = strGYMD.Insert(6, "/").Insert(4, "/")
                strStartDate = NEAG00.FormatDate(strStartDate, "gggee年mm月dd日")

                ReDim astrBuff(3)
                ' The Mid offsets read characters 1-2, 3-4, 6-7 and 9-10, which skips the single 年
                ' and 月 characters in the formatted text.
                astrBuff(0) = Mid(strStartDate, 1, 2)
                astrBuff(1) = Mid(strStartDate, 3, 2)
                astrBuff(2) = Mid(strStartDate, 6, 2)
                astrBuff(3) = Mid(strStartDate, 9, 2)

                ' If no g_arrNengou entry contains the era text, Find returns Nothing and ToString
                ' throws, so the catch block returns the empty array.
                astrBuff(0) = Array.Find(Of String)(NEA_Comn.g_arrNengou, Function(tmpString) tmpString.Contains(astrBuff(0))).ToString()

                arrGYMD = astrBuff
            End If

            NEAG56_GetGYMD = arrGYMD
            Exit Function
        Catch ex As Exception

            strError = "NEAG56(NEAG56_GetGYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                     & " Code=" & Err.Number & vbCrLf _
                     & " Reason=" & Err.Description

            MessageBox.Show(strError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ReDim arrGYMD(3)
            arrGYMD(0) = ""
            arrGYMD(1) = ""
            arrGYMD(2) = ""
            arrGYMD(3) = ""
            NEAG56_GetGYMD = arrGYMD

            Exit Function

        End Try

    End Function

	Private Function NEAG56_AllCtrlSet(ByVal ctrlObj As System.Windows.Forms.Control, ByVal procType As ProcessType) As Boolean

        Dim strError As String = String.Empty

		Try
			Dim ctrlSon As Control
			' The recursion is depth-first with children before the parent, and it stops at the
			' first descendant that reports False.
			For Each ctrlSon In ctrlObj.Controls
				If NEAG56_AllCtrlSet(ctrlSon, procType) = False Then
					Return False
				End If
			Next 
			
			If TypeOf ctrlObj Is ComboBox Then
				If procType = ProcessType.TextUnSelect Then
					CType(ctrlObj, ComboBox).SelectionStart = 0
					CType(ctrlObj, ComboBox).SelectionLength = 0
				ElseIf procType = ProcessType.BackColorReset Then 
					' FromOle(&HFFFFFF) yields white.
					CType(ctrlObj, ComboBox).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                ElseIf procType = ProcessType.TextClear Then
                    CType(ctrlObj, ComboBox).Text = String.Empty
				End If
			ElseIf TypeOf ctrlObj Is TextBox Then 
				If procType = ProcessType.TextUnSelect Then
					CType(ctrlObj, TextBox).SelectionStart = 0
					CType(ctrlObj, TextBox).SelectionLength = 0
				ElseIf procType = ProcessType.BackColorReset Then 
					CType(ctrlObj, TextBox).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                ElseIf procType = ProcessType.TextClear Then
                    CType(ctrlObj, TextBox).Text = String.Empty
				End If
			End If
			
			NEAG56_AllCtrlSet = True
		Catch ex As Exception
            strError = "NEAG56(NEAG56_AllCtrlSet)でエラーが発生しました。" & vbCrLf & vbCrLf _
                     & " Code=" & Err.Number & vbCrLf _
                     & " Reason=" & Err.Description

            MessageBox.Show(strError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            NEAG56_AllCtrlSet = False
        End Try
	End Function
	
    Public Sub NEAG56_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
        Dim strError As String = String.Empty

        Try
            ' These fields are only assigned here.
            m_strTblCreateDate = strCreateDate
            m_strTranskbn = strTranskbn
        Catch ex As Exception

            strError = "NEAG56(NEAG56_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                     & " Code=" & Err.Number & vbCrLf _
                     & " Reason=" & Err.Description

            MessageBox.Show(strError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
End Class
