' Fills in the history entries under one branch of the form's tree view. The key of the expanded
' node picks a history table and a form-level recordset. The code queries the distinct TRANSDATE
' values for the number held in strHihknNo, newest first, and adds one child node per row under
' the parent node, whose key is the same key without its trailing "C". Each branch closes and
' replaces its own shared recordset before querying. Any runtime error leaves through one handler
' that reports the code and message through the ByRef arguments and returns False.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports FarPoint.Win
Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns True on success, including when the key matches no case or the query finds no rows.
	''' lngErrCode and strErrMsg are written only on failure. strNodeKey selects the branch and is
	''' also the prefix of every child key added.
	''' </summary>
	Private Function NEAG00_TreeView_Send(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strNodeKey As String) As Boolean
		Dim strSelTbl As String
		Dim strSelFld As String
		Dim i As Integer = 0
		
		' The result is set to True before the error handler is armed, so only the handler can
		' turn it into False.
		NEAG00_TreeView_Send = True
		
		' From here on, any error jumps to the handler. That includes a failed query and a parent
		' node that Find cannot locate. Child nodes added before the error stay in the tree.
		On Error GoTo NEAG00_TreeView_Send_Err
		
		' Each case pairs a node key with one table and one recordset, and finds its parent by the
		' key minus the final "C". A new case must keep all three in step.
		Select Case strNodeKey
			Case "R1C1C2C"
				
				' Closes the recordset left open by an earlier call so it is not abandoned while
				' open. The Nothing test covers the first call, before any recordset exists.
				If Not g_retNEAG01_S Is Nothing AndAlso g_retNEAG01_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG01_S.Close()
				End If
				g_retNEAG01_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9001_TRANSDATE  "
				strSelFld = strSelFld & "FROM N9001_KYUFUTBL  "
				strSelFld = strSelFld & "WHERE N9001_TRANSKBN='1' "
				' Single quotes in strHihknNo are doubled so the value stays inside the SQL
				' literal. The literal's closing quote is the first character of the next string.
				strSelFld = strSelFld & " AND N9001_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				' Only this case leaves out rows whose RECSEQ is '0099'.
				strSelFld = strSelFld & "' AND N9001_RECSEQ<>'0099"
				' Grouping by SINSAYM as well means one TRANSDATE seen with two SINSAYM values
				' returns two rows. It then produces two child nodes with the same text.
				strSelFld = strSelFld & "' GROUP BY N9001_TRANSDATE, "
				strSelFld = strSelFld & "N9001_SINSAYM "
				strSelFld = strSelFld & "ORDER BY N9001_TRANSDATE DESC"
				
				g_retNEAG01_S = NEA_GetMdbRcd(strSelFld)
				
				' A RecordCount of 0 skips the loop. ADO reports -1 when the cursor cannot count,
				' and that also adds no nodes.
				If g_retNEAG01_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					' The loop runs RecordCount times and steps the cursor with MoveNext, so keys
					' are numbered in query order. For example, three dates give R1C1C2C1 for the
					' newest, then R1C1C2C2 and R1C1C2C3.
					For i = 1 To g_retNEAG01_S.RecordCount Step 1
						' Find searches the whole tree and the first match is used. If no node has
						' this key, indexing (0) raises an error and control passes to the
						' handler.
						With tvTreeView.Nodes.Find("R1C1C2", True)(0).Nodes
							' The node text is the transfer date formatted as "yyyy/MM/dd
							' HH:mm:ss". "CSV" is passed as both the image key and the
							' selected-image key.
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG01_S.Fields("N9001_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG01_S.MoveNext()
					Next 
				End If
				
				
			' Same pattern against N9002_SAISINTBL using g_retNEAG03_S. CREDATE is selected and
			' grouped but only TRANSDATE reaches the tree.
			Case "R1C2C2C"
				
				If Not g_retNEAG03_S Is Nothing AndAlso g_retNEAG03_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG03_S.Close()
				End If
				g_retNEAG03_S = New ADODB.Recordset
				
				' Because CREDATE and SINSAYM are in the GROUP BY, a TRANSDATE can appear once for
				' each distinct combination of them.
				strSelFld = "SELECT N9002_TRANSDATE,  "
				strSelFld = strSelFld & " N9002_CREDATE  "
				strSelFld = strSelFld & "FROM N9002_SAISINTBL  "
				strSelFld = strSelFld & "WHERE N9002_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9002_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9002_TRANSDATE, "
				strSelFld = strSelFld & "N9002_SINSAYM, "
				strSelFld = strSelFld & "N9002_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9002_TRANSDATE DESC"
				
				g_retNEAG03_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG03_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG03_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C2C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG03_S.Fields("N9002_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG03_S.MoveNext()
					Next 
				End If
				
			' Uses N9003_KAGOTBL with g_retNEAG02_S. The recordset numbers do not follow the order
			' of the node keys, so the pairing must be read per case.
			Case "R1C3C2C"
				
				If Not g_retNEAG02_S Is Nothing AndAlso g_retNEAG02_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG02_S.Close()
				End If
				g_retNEAG02_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9003_TRANSDATE,  "
				strSelFld = strSelFld & " N9003_CREDATE  "
				strSelFld = strSelFld & "FROM N9003_KAGOTBL  "
				strSelFld = strSelFld & "WHERE N9003_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9003_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				' Grouping is by TRANSDATE and CREDATE only; SINSAYM is not part of this table's
				' grouping.
				strSelFld = strSelFld & "' GROUP BY N9003_TRANSDATE,N9003_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9003_TRANSDATE DESC"
				
				g_retNEAG02_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG02_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG02_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C3C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG02_S.Fields("N9003_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG02_S.MoveNext()
					Next 
				End If
				
			' Uses N9004_TEISEITBL with g_retNEAG04_S. Grouping only by TRANSDATE gives exactly
			' one node per distinct date.
			Case "R1C5C2C"
				
				If Not g_retNEAG04_S Is Nothing AndAlso g_retNEAG04_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG04_S.Close()
				End If
				g_retNEAG04_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9004_TRANSDATE  "
				strSelFld = strSelFld & "FROM N9004_TEISEITBL  "
				strSelFld = strSelFld & "WHERE N9004_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9004_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9004_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9004_TRANSDATE DESC"
				
				g_retNEAG04_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG04_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG04_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C5C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG04_S.Fields("N9004_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG04_S.MoveNext()
					Next 
				End If
				
			' Uses N9005_CMSARVTBL with g_retNEAG11_S, grouped by TRANSDATE, SINSAYM and CREDATE.
			Case "R1C4C2C"
				
				If Not g_retNEAG11_S Is Nothing AndAlso g_retNEAG11_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG11_S.Close()
				End If
				g_retNEAG11_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9005_TRANSDATE,  "
				strSelFld = strSelFld & " N9005_CREDATE  "
				strSelFld = strSelFld & "FROM N9005_CMSARVTBL  "
				strSelFld = strSelFld & "WHERE N9005_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9005_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9005_TRANSDATE, "
				strSelFld = strSelFld & "N9005_SINSAYM, "
				strSelFld = strSelFld & "N9005_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9005_TRANSDATE DESC"
				
				g_retNEAG11_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG11_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG11_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C4C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG11_S.Fields("N9005_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG11_S.MoveNext()
					Next 
				End If
				
				
			' Uses N9006_SGSARVIDOTBL with g_retNEAG52_S, grouped by TRANSDATE, SINSAYM and
			' CREDATE.
			Case "R1C7C2C"
				
				If Not g_retNEAG52_S Is Nothing AndAlso g_retNEAG52_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG52_S.Close()
				End If
				g_retNEAG52_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9006_TRANSDATE,  "
				strSelFld = strSelFld & " N9006_CREDATE  "
				strSelFld = strSelFld & "FROM N9006_SGSARVIDOTBL  "
				strSelFld = strSelFld & "WHERE N9006_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9006_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9006_TRANSDATE, "
				strSelFld = strSelFld & "N9006_SINSAYM, "
				strSelFld = strSelFld & "N9006_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9006_TRANSDATE DESC"
				
				g_retNEAG52_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG52_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG52_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C7C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG52_S.Fields("N9006_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG52_S.MoveNext()
					Next 
				End If
				
			' Uses N9007_SGKAGOTBL with g_retNEAG51_S, grouped by TRANSDATE and CREDATE.
			Case "R1C6C2C"
				
				If Not g_retNEAG51_S Is Nothing AndAlso g_retNEAG51_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG51_S.Close()
				End If
				g_retNEAG51_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9007_TRANSDATE,  "
				strSelFld = strSelFld & " N9007_CREDATE  "
				strSelFld = strSelFld & "FROM N9007_SGKAGOTBL  "
				strSelFld = strSelFld & "WHERE N9007_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9007_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9007_TRANSDATE,N9007_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9007_TRANSDATE DESC"
				
				g_retNEAG51_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG51_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG51_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C6C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG51_S.Fields("N9007_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG51_S.MoveNext()
					Next 
				End If
				
			' Uses N9008_SGSARVTSTBL with g_retNEAG53_S, grouped by TRANSDATE, SINSAYM and
			' CREDATE.
			Case "R1C8C2C"
				If Not g_retNEAG53_S Is Nothing AndAlso g_retNEAG53_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG53_S.Close()
				End If
				g_retNEAG53_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9008_TRANSDATE,  "
				strSelFld = strSelFld & " N9008_CREDATE  "
				strSelFld = strSelFld & "FROM N9008_SGSARVTSTBL  "
				strSelFld = strSelFld & "WHERE N9008_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9008_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9008_TRANSDATE, "
				strSelFld = strSelFld & "N9008_SINSAYM, "
				strSelFld = strSelFld & "N9008_CREDATE "
				strSelFld = strSelFld & "ORDER BY N9008_TRANSDATE DESC"
				
				g_retNEAG53_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG53_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG53_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C8C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG53_S.Fields("N9008_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG53_S.MoveNext()
					Next 
				End If
				
			' Uses N9009_CMFUTANTBL with g_retNEAG54_S, one node per distinct TRANSDATE.
			Case "R1C9C2C"
				
				If Not g_retNEAG54_S Is Nothing AndAlso g_retNEAG54_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG54_S.Close()
				End If
				g_retNEAG54_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9009_TRANSDATE  "
				strSelFld = strSelFld & "FROM N9009_CMFUTANTBL  "
				strSelFld = strSelFld & "WHERE N9009_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9009_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9009_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9009_TRANSDATE DESC"
				
				g_retNEAG54_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG54_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG54_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1C9C2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG54_S.Fields("N9009_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG54_S.MoveNext()
					Next 
				End If
				
			' Uses N9011_HIHGSIDOTBL with g_retNEAG56_S.
			Case "R1CAC2C"
				
				If Not g_retNEAG56_S Is Nothing AndAlso g_retNEAG56_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG56_S.Close()
				End If
				g_retNEAG56_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9011_TRANSDATE  "
				strSelFld = strSelFld & "FROM N9011_HIHGSIDOTBL  "
				strSelFld = strSelFld & "WHERE N9011_TRANSKBN='1' "
				' This table is filtered on N9011_FUKUSJMSNO rather than a HOKENSYANO column, but
				' the value compared is the same strHihknNo.
				strSelFld = strSelFld & " AND N9011_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9011_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9011_TRANSDATE DESC"
				
				g_retNEAG56_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG56_S.RecordCount > 0 Then
					
					' Substring(0, 6) yields the same six characters as Left here because the key
					' is seven characters long.
					strSelTbl = strNodeKey.Substring(0, 6)
					
					For i = 1 To g_retNEAG56_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1CAC2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG56_S.Fields("N9011_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG56_S.MoveNext()
					Next 
				End If
				
			' Uses N9012_HIHGSTSTBL with g_retNEAG57_S, also filtered on FUKUSJMSNO.
			Case "R1CBC2C"
				
				If Not g_retNEAG57_S Is Nothing AndAlso g_retNEAG57_S.State = ADODB.ObjectStateEnum.adStateOpen Then
					g_retNEAG57_S.Close()
				End If
				g_retNEAG57_S = New ADODB.Recordset
				
				strSelFld = "SELECT N9012_TRANSDATE  "
				strSelFld = strSelFld & "FROM N9012_HIHGSTSTBL  "
				strSelFld = strSelFld & "WHERE N9012_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9012_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9012_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9012_TRANSDATE DESC"
				
				g_retNEAG57_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG57_S.RecordCount > 0 Then
					
					strSelTbl = strNodeKey.Substring(0, 6)
					
					For i = 1 To g_retNEAG57_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1CBC2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG57_S.Fields("N9012_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG57_S.MoveNext()
					Next 
				End If
				
			Case "R1CCC2C"
				
				' This case has no Nothing test, so g_retNEAG60_S must already hold a recordset.
				' Otherwise, reading State raises an error that goes to the handler.
				If g_retNEAG60_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG60_S.Close()

                strSelFld = "SELECT N9014_TRANSDATE "
				strSelFld = strSelFld & "FROM N9014_GENIDOTBL  "
				strSelFld = strSelFld & "WHERE N9014_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9014_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9014_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9014_TRANSDATE DESC"
				' Here the SQL is built before the recordset object is replaced; the object
				' returned by NEA_GetMdbRcd is what the loop reads.
				g_retNEAG60_S = New ADODB.Recordset
				g_retNEAG60_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG60_S.RecordCount > 0 Then
					
					strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG60_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1CCC2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG60_S.Fields("N9014_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG60_S.MoveNext()
					Next 
				End If
				
			' Uses N9015_GENTEITBL with g_retNEAG64_S. The same precondition applies: the
			' recordset must exist before its State is read.
			Case "R1CDC2C"
				If g_retNEAG64_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG64_S.Close()

                strSelFld = "SELECT N9015_TRANSDATE "
				strSelFld = strSelFld & "FROM N9015_GENTEITBL  "
				strSelFld = strSelFld & "WHERE N9015_TRANSKBN='1' "
				strSelFld = strSelFld & " AND N9015_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
				strSelFld = strSelFld & "' GROUP BY N9015_TRANSDATE "
				strSelFld = strSelFld & "ORDER BY N9015_TRANSDATE DESC"
				g_retNEAG64_S = New ADODB.Recordset
				g_retNEAG64_S = NEA_GetMdbRcd(strSelFld)
				
				If g_retNEAG64_S.RecordCount > 0 Then

                    strSelTbl = Microsoft.VisualBasic.Left(strNodeKey, 6)
					
					For i = 1 To g_retNEAG64_S.RecordCount Step 1
						With tvTreeView.Nodes.Find("R1CDC2", True)(0).Nodes
							.Add(strNodeKey & CStr(i), FormatDate(g_retNEAG64_S.Fields("N9015_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss"), "CSV", "CSV") '履歴リスト表示(numbe
						End With
						g_retNEAG64_S.MoveNext()
					Next 
				End If
		End Select
		
		' Runs after every case, including a key no case matches, and is skipped only when an
		' error diverts to the handler.
		Call FirstRowSelectedInListView(lstListView)
		
		Exit Function
		
' The handler copies the error number and description to the caller and returns False. It leaves
' recordsets open and keeps any nodes already added.
NEAG00_TreeView_Send_Err: 
		lngErrCode = Err.Number
		strErrMsg = Err.Description
		NEAG00_TreeView_Send = False
		Exit Function
		
	End Function
End Class
