' Slip: fills and reads the detail grid of NEA01's slip forms (NEAG51..NEAG66) from tests (test helper,
' not program code). A value "@arrXxx:i" is item i of the form's own code list arrXxx ("CODE:NAME").
Public NotInheritable Class Slip
    Public Shared Function Sheet(f As Form) As FarPoint.Win.Spread.SheetView
        Return DirectCast(Ui.Value(f, f.Name & "_vaSp"), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    ''' <summary>The middle of a shown cell, in the grid's coordinates (the grid stand-in's own cell bounds).</summary>
    Public Shared Function CellPoint(f As Form, row As Integer, col As Integer) As Drawing.Point
        Dim grid = Ui.Value(f, f.Name & "_vaSp")
        Dim r = DirectCast(grid.GetType().GetMethod("CellBounds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                           Invoke(grid, {row, col}), Drawing.Rectangle)
        Return New Drawing.Point(r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Function

    Public Shared Function Item(f As Form, value As String) As String
        If Not value.StartsWith("@") Then Return value
        Dim p = value.Substring(1).Split(":"c)
        Return DirectCast(Ui.Value(f, p(0)), String())(CInt(p(1)))
    End Function

    ''' <summary>Sets row's cells from column 0 on; Nothing leaves a cell as it is.</summary>
    Public Shared Sub Fill(f As Form, row As Integer, values As String())
        For c = 0 To values.Length - 1
            If values(c) IsNot Nothing Then Sheet(f).Cells(row, c).Text = Item(f, values(c))
        Next
    End Sub

    ''' <summary>New slip: row 0 and a second row through the form's 行追加.</summary>
    Public Shared Sub FillTwo(f As Form, row0 As String(), row1 As String())
        Fill(f, 0, row0)
        Ui.Click(f, f.Name & "_cmdAddLine")
        Fill(f, 1, row1)
    End Sub

    Public Shared Sub Exec(f As Form)
        Ui.Click(f, f.Name & "_cmdExec")
    End Sub

    ''' <summary>Selects a node of NEAG00's tree (R1C6C1 入力データ, R1C6C2C1 first sent batch...).</summary>
    Public Shared Sub Node(main As Form, key As String)
        Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
        tv.SelectedNode = tv.Nodes.Find(key, True)(0)
    End Sub

    Public Shared Function ListCount(main As Form) As Integer
        Return DirectCast(Ui.Ctl(main, "lstListView"), ListView).Items.Count
    End Function

    ''' <summary>データ修正 on row i of the list of the selected node.</summary>
    Public Shared Sub Edit(main As Form, i As Integer)
        Dim lv = DirectCast(Ui.Ctl(main, "lstListView"), ListView)
        lv.Items(i).Selected = True
        Ui.Click(main, "_tbToolbar_Button2")
    End Sub

    ''' <summary>新規データ作成 on the 入力データ node key.</summary>
    Public Shared Sub NewEntry(main As Form, key As String)
        Node(main, key)
        Ui.Click(main, "_tbToolbar_Button1")
    End Sub

    ''' <summary>Logs on as the insurer; onMain runs while NEAG00 is shown, which is then closed (its
    ''' closing question is left out of Ui.Messages).</summary>
    Public Shared Sub OnMain(onMain As Action(Of Form))
        Nea.LogOn(Nea.Insurer, Sub(main)
                                   onMain(main)
                                   Dim n = Ui.Messages.Count
                                   Ui.Answer(DialogResult.Yes)
                                   main.Close()
                                   Ui.Messages.RemoveRange(n, Ui.Messages.Count - n)
                               End Sub)
    End Sub

    ''' <summary>新規データ作成 on node: onForm gets form (through menu's option opt when menu is given).</summary>
    Public Shared Sub NewVia(main As Form, node As String, menu As String, opt As String, form As String, onForm As Action(Of Form))
        If menu IsNot Nothing Then
            Ui.OnShown(menu, Sub(m)
                                 DirectCast(Ui.Ctl(m, opt), RadioButton).Checked = True
                                 Ui.Click(m, "cmdExec")
                             End Sub)
        End If
        Ui.OnShown(form, onForm)
        NewEntry(main, node)
    End Sub

    ''' <summary>A sent batch taken back: enters rows, marks them sent (as CSV作成 does, batch date sent),
    ''' enters the rows again in the other order, then データ修正 on the newest sent batch and 実行 (Yes to
    ''' replacing the entered slip). recKbn: the kind of a 原案作成委託料 slip. onEdit: what is done on the reopened
    ''' batch instead of Yes and 実行.</summary>
    Public Shared Sub SentBack(main As Form, node As String, menu As String, opt As String, form As String, rows As String()(),
                               table As String, sent As String, Optional recKbn As String = Nothing, Optional onEdit As Action(Of Form) = Nothing)
        Dim p = table.Substring(0, 5)
        NewVia(main, node, menu, opt, form, Sub(f)
                                                FillTwo(f, rows(0), rows(1))
                                                Exec(f)
                                            End Sub)
        ' Entered a day before (a test enters both slips within one second: CREDATE is to the second).
        Nea.Sql("N_EntryDB", "UPDATE " & table & " SET " & p & "_TRANSKBN='1'," & p & "_TRANSDATE='" & sent & "'," & p & "_SINSAYM='202405'," &
                p & "_CREDATE=strftime('%Y-%m-%d %H:%M:%S.000'," & p & "_CREDATE,'-1 day') WHERE " & p & "_TRANSKBN='0'" &
                If(recKbn Is Nothing, "", " AND " & p & "_RECKBN='" & recKbn & "'"))
        NewVia(main, node, menu, opt, form, Sub(f)
                                                FillTwo(f, rows(1), rows(0))
                                                Exec(f)
                                            End Sub)
        Slip.Node(main, node.Substring(0, 4) & "C2C1")
        Ui.OnShown(form, If(onEdit, Sub(f)
                                        Ui.Answer(DialogResult.Yes)
                                        Exec(f)
                                    End Sub))
        Edit(main, 0)
    End Sub

    ''' <summary>Each case sets row 1's cells (column, value) of a filled two-row slip and runs 実行:
    ''' returns the message each case gives. Closes the form with 終了.</summary>
    Public Shared Function Checks(f As Form, row0 As String(), row1 As String(), cases As Object()()) As List(Of String)
        Dim seen As New List(Of String)
        FillTwo(f, row0, row1)
        Dim changed As New List(Of Integer)
        For Each c In cases
            For Each col In changed
                Sheet(f).Cells(1, col).Text = If(col < row1.Length AndAlso row1(col) IsNot Nothing, Item(f, row1(col)), "")
            Next
            changed.Clear()
            For i = 0 To c.Length - 1 Step 2
                Sheet(f).Cells(1, CInt(c(i))).Text = CStr(c(i + 1))
                changed.Add(CInt(c(i)))
            Next
            Dim n = Ui.Messages.Count
            Exec(f)
            seen.Add(If(Ui.Messages.Count > n, Ui.Messages.Last().Text, "(saved)"))
            If f.IsDisposed OrElse Not f.Visible Then Exit For
        Next
        If Not f.IsDisposed Then Ui.Click(f, f.Name & "_cmdEnd")
        Return seen
    End Function

    Public Const Err As String = "入力された項目にエラーがあります。" & vbCrLf & vbCrLf

    ' Grid slips: each case sets row 2's cells (column, value...) and gives the message 実行 shows; nothing is saved.
    Public Shared Sub AssertChecks(node As String, form As String, rows As String()(), table As String, cases As Object()())
        Dim seen As List(Of String) = Nothing
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown(form, Sub(f) seen = Slip.Checks(f, rows(0), rows(1), cases.Select(Function(c) c.Take(c.Length - 1).ToArray()).ToArray()))
                                     Slip.NewEntry(main, node)
                                 End Sub))
        Assert.Equal(cases.Select(Function(c) Slip.Err & CStr(c.Last())), seen)
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM " & table))
    End Sub
End Class
