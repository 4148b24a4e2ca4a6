' Stand-in for the grid control (FarPoint Spread for Windows Forms): the owner-drawn grid.
' It draws the active sheet (column and row headers, cells, combo buttons, the active cell),
' edits a cell in a TextBox or ComboBox laid over it, moves between cells by the key maps, and
' raises LeaveCell / EnterCell / Advance in the order the forms expect:
'   user move: PreviewKeyDown, KeyDown, commit the edit, LeaveCell, new active cell, EnterCell;
'   past the first or last cell: commit the edit, Advance, then (if focus is still here) the
'   next control; moves made by code (ActiveRowIndex, SetActiveCell, RowCount...) raise nothing.

Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class FpSpread
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Event Advance As AdvanceEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event EnterCell As EnterCellEventHandler
        Public Event ComboCloseUp As EditorNotifyEventHandler

        Private Const ButtonWidth As Integer = 16

        Private ReadOnly _sheets As SheetViewCollection
        Private ReadOnly focusedMap As New InputMap()
        Private ReadOnly ancestorMap As New InputMap()
        Private ReadOnly hBar As New HScrollBar()
        Private ReadOnly vBar As New VScrollBar()
        Private ReadOnly textEditor As New TextBox()
        Private ReadOnly comboEditor As New ComboBox()
        Private editor As Control
        Private editSheet As SheetView
        Private editRow As Integer
        Private editColumn As Integer
        Private topRow As Integer
        Private leftColumn As Integer
        Private layoutDirty As Boolean = True
        Private syncing As Boolean
        Private completePending As Boolean
        ' Counts code writes to the active cell's text, so a KeyPress handler that sets the
        ' text is seen to have taken the key.
        Private activeWrites As Integer

        Public Sub New()
            _sheets = New SheetViewCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            BackColor = SystemColors.Control

            ' Default maps (the forms remap Enter and Shift+Enter); Left/Right move between
            ' cells only while no editor is open.
            For Each map In {focusedMap, ancestorMap}
                map.Put(New Keystroke(Keys.Tab, Keys.None), SpreadActions.MoveToNextColumnWrap)
                map.Put(New Keystroke(Keys.Tab, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)
                map.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextRow)
                map.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousRow)
                map.Put(New Keystroke(Keys.Down, Keys.None), SpreadActions.MoveToNextRow)
                map.Put(New Keystroke(Keys.Up, Keys.None), SpreadActions.MoveToPreviousRow)
            Next
            focusedMap.Put(New Keystroke(Keys.Right, Keys.None), SpreadActions.MoveToNextColumn)
            focusedMap.Put(New Keystroke(Keys.Left, Keys.None), SpreadActions.MoveToPreviousColumn)

            hBar.TabStop = False
            vBar.TabStop = False
            hBar.Visible = False
            vBar.Visible = False
            AddHandler hBar.Scroll, AddressOf Bar_Scroll
            AddHandler vBar.Scroll, AddressOf Bar_Scroll

            textEditor.BorderStyle = System.Windows.Forms.BorderStyle.None
            textEditor.Visible = False
            comboEditor.Visible = False
            For Each ed As Control In {textEditor, comboEditor}
                AddHandler ed.KeyPress, AddressOf Editor_KeyPress
                AddHandler ed.KeyDown, AddressOf Editor_KeyDown
                AddHandler ed.PreviewKeyDown, AddressOf Editor_PreviewKeyDown
                AddHandler ed.LostFocus, AddressOf Editor_LostFocus
            Next
            AddHandler comboEditor.DropDownClosed, AddressOf Combo_DropDownClosed
            AddHandler comboEditor.TextChanged, AddressOf Combo_TextChanged

            Controls.Add(hBar)
            Controls.Add(vBar)
            Controls.Add(textEditor)
            Controls.Add(comboEditor)
        End Sub

        ' ---- members the program uses ----

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return _sheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                ' Always the first sheet here; Spread returns the sheet at ActiveSheetIndex, and
                ' code can also set ActiveSheet to switch sheets.
                Return If(_sheets.Count > 0, _sheets(0), Nothing)
            End Get
        End Property

        Public Function GetInputMap(mode As InputMapMode) As InputMap
            Return If(mode = InputMapMode.WhenAncestorOfFocused, ancestorMap, focusedMap)
        End Function

        ' Scrolls so the active cell is shown: Top/Left put it at the top-left corner,
        ' Nearest scrolls as little as needed.
        Public Sub ShowActiveCell(verticalPosition As VerticalPosition, horizontalPosition As HorizontalPosition)
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            ' Only Top and Left are treated specially; every other position scrolls as Nearest,
            ' while Spread also centres or bottom-aligns the cell for its Center and Bottom
            ' positions.
            ScrollTo(sh.ActiveRowIndex, sh.ActiveColumnIndex, verticalPosition = VerticalPosition.Top, horizontalPosition = HorizontalPosition.Left)
        End Sub

        ' With True, Ctrl+C / Ctrl+V on the grid copy the active cell / paste into it.
        Public Property AutoClipboard As Boolean = True

        Private _borderStyle As System.Windows.Forms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Public Property BorderStyle As System.Windows.Forms.BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As System.Windows.Forms.BorderStyle)
                _borderStyle = value
                SheetChanged(Nothing)
            End Set
        End Property

        ' Looks only (stored).
        Public Property FocusRenderer As IFocusIndicatorRenderer
        Public Property Skin As ISkin
        Public Property VisualStyles As FarPoint.Win.VisualStyles
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public ReadOnly Property HorizontalScrollBar As New ScrollBarSettings()
        Public ReadOnly Property VerticalScrollBar As New ScrollBarSettings()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SheetChanged(Nothing)
        End Sub

        ' ---- called by the sheet ----

        Friend Sub SheetChanged(sheet As SheetView)
            layoutDirty = True
            Invalidate()
        End Sub

        Friend Sub CellTextSet(sheet As SheetView, row As Integer, column As Integer)
            If sheet Is ActiveSheet AndAlso row = sheet.ActiveRowIndex AndAlso column = sheet.ActiveColumnIndex Then
                activeWrites += 1
            End If
            If editor IsNot Nothing AndAlso sheet Is editSheet AndAlso row = editRow AndAlso column = editColumn Then
                Dim text = sheet.CellText(row, column)
                syncing = True
                If editor Is textEditor Then
                    textEditor.Text = text
                    textEditor.SelectionStart = text.Length
                ElseIf comboEditor.DropDownStyle = ComboBoxStyle.DropDown Then
                    comboEditor.Text = text
                    comboEditor.SelectionStart = text.Length
                Else
                    comboEditor.SelectedIndex = comboEditor.Items.IndexOf(text)
                End If
                syncing = False
            End If
            Invalidate()
        End Sub

        Friend Function TryGetEditText(sheet As SheetView, row As Integer, column As Integer, ByRef text As String) As Boolean
            If editor Is Nothing OrElse sheet IsNot editSheet OrElse row <> editRow OrElse column <> editColumn Then Return False
            If editor Is textEditor Then
                text = textEditor.Text
            ElseIf comboEditor.DropDownStyle = ComboBoxStyle.DropDown Then
                text = comboEditor.Text
            ElseIf comboEditor.SelectedIndex >= 0 Then
                text = CStr(comboEditor.SelectedItem)
            Else
                Return False
            End If
            Return True
        End Function

        ' Closes the open editor; with commit, its text goes into the cell first.
        Friend Sub EndEdit(commit As Boolean)
            If editor Is Nothing Then Return
            Dim text As String = Nothing
            If commit AndAlso TryGetEditText(editSheet, editRow, editColumn, text) AndAlso editRow < editSheet.RowCount Then
                editSheet.Area.Make(editRow, editColumn).Value = text
            End If
            Dim closing = editor
            editor = Nothing
            editSheet = Nothing
            If closing.ContainsFocus Then Focus()
            If closing Is comboEditor AndAlso comboEditor.DroppedDown Then comboEditor.DroppedDown = False
            closing.Visible = False
            Invalidate()
        End Sub

        ' ---- editing ----

        Private Sub BeginEdit(initial As String, dropDown As Boolean)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse editor IsNot Nothing Then Return
            Dim row = sh.ActiveRowIndex
            Dim column = sh.ActiveColumnIndex
            If row < 0 OrElse row >= sh.RowCount OrElse column < 0 OrElse column >= sh.ColumnCount Then Return
            If sh.LockedAt(row, column) Then Return
            Dim cellType = sh.CellTypeAt(row, column)
            Dim combo = TryCast(cellType, ComboBoxCellType)
            Dim textType = TryCast(cellType, TextCellType)
            If combo Is Nothing Then
                If dropDown Then Return
                If textType IsNot Nothing AndAlso (textType.ReadOnly OrElse textType.Static) Then Return
                If initial IsNot Nothing AndAlso Not CharAllowed(textType, initial(0)) Then Return
            ElseIf initial IsNot Nothing AndAlso Not combo.Editable Then
                Return
            End If

            ScrollTo(row, column, False, False)
            EnsureLayout()
            Dim bounds = CellBounds(row, column)
            If bounds.IsEmpty Then Return
            Dim font = If(sh.FontAt(row, column), Me.Font)
            Dim current = sh.CellText(row, column)
            syncing = True
            If combo Is Nothing Then
                Dim maxLength = If(textType Is Nothing OrElse textType.MaxLength <= 0, 32767, textType.MaxLength)
                textEditor.MaxLength = maxLength
                textEditor.Font = font
                textEditor.BackColor = sh.BackColorAt(row, column)
                Select Case sh.AlignmentAt(row, column)
                    Case CellHorizontalAlignment.Center
                        textEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
                    Case CellHorizontalAlignment.Right
                        textEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
                    Case Else
                        textEditor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
                End Select
                Dim text = If(initial, current)
                If text.Length > maxLength Then text = text.Substring(0, maxLength)
                textEditor.Text = text
                Dim h = textEditor.PreferredHeight
                textEditor.Bounds = New Rectangle(bounds.X + 2, bounds.Y + Math.Max(0, (bounds.Height - h) \ 2), Math.Max(1, bounds.Width - 4), Math.Min(h, bounds.Height))
                editor = textEditor
            Else
                comboEditor.Items.Clear()
                If combo.Items IsNot Nothing Then
                    For Each item In combo.Items
                        comboEditor.Items.Add(If(item, ""))
                    Next
                End If
                comboEditor.Font = font
                comboEditor.MaxDropDownItems = Math.Max(1, If(combo.MaxDrop > 0, combo.MaxDrop, 8))
                If combo.Editable Then
                    comboEditor.DropDownStyle = ComboBoxStyle.DropDown
                    comboEditor.MaxLength = Math.Max(0, combo.MaxLength)
                    comboEditor.Text = If(initial, current)
                Else
                    comboEditor.DropDownStyle = ComboBoxStyle.DropDownList
                    comboEditor.SelectedIndex = comboEditor.Items.IndexOf(current)
                End If
                ' ListWidth is not applied, so the list is as wide as the cell; Spread sizes the
                ' list from ListWidth when it is set.
                comboEditor.Bounds = New Rectangle(bounds.X, bounds.Y, bounds.Width, bounds.Height)
                editor = comboEditor
            End If
            editSheet = sh
            editRow = row
            editColumn = column
            editor.Visible = True
            editor.BringToFront()
            editor.Focus()
            If editor Is textEditor Then
                textEditor.SelectionStart = textEditor.Text.Length
            ElseIf comboEditor.DropDownStyle = ComboBoxStyle.DropDown Then
                comboEditor.SelectionStart = comboEditor.Text.Length
            End If
            syncing = False
            If initial IsNot Nothing AndAlso editor Is comboEditor Then AppendCompletion()
            If dropDown Then comboEditor.DroppedDown = True
        End Sub

        ' Append completion of editable combos (AutoCompleteMode Append / SuggestAppend): the
        ' rest of the first entry that starts with the typed text is added and selected.
        Private Sub AppendCompletion()
            Dim combo = TryCast(editSheet.CellTypeAt(editRow, editColumn), ComboBoxCellType)
            If combo Is Nothing OrElse Not combo.Editable Then Return
            ' Suggest, and the suggestion part of SuggestAppend, show no list here, and sources
            ' other than CustomSource and ListItems give no completion, unlike the WinForms
            ' autocomplete these properties come from.
            If combo.AutoCompleteMode <> AutoCompleteMode.Append AndAlso combo.AutoCompleteMode <> AutoCompleteMode.SuggestAppend Then Return
            Dim source As IEnumerable(Of String)
            Select Case combo.AutoCompleteSource
                Case AutoCompleteSource.CustomSource
                    If combo.AutoCompleteCustomSource Is Nothing Then Return
                    source = combo.AutoCompleteCustomSource.Cast(Of String)()
                Case AutoCompleteSource.ListItems
                    If combo.Items Is Nothing Then Return
                    source = combo.Items
                Case Else
                    Return
            End Select
            Dim typed = comboEditor.Text
            If typed = "" OrElse comboEditor.SelectionStart <> typed.Length Then Return
            Dim match = source.FirstOrDefault(Function(item) item IsNot Nothing AndAlso item.Length > typed.Length AndAlso item.StartsWith(typed, StringComparison.OrdinalIgnoreCase))
            If match Is Nothing Then Return
            syncing = True
            comboEditor.Text = typed & match.Substring(typed.Length)
            comboEditor.Select(typed.Length, match.Length - typed.Length)
            syncing = False
        End Sub

        Private Shared Function CharAllowed(textType As TextCellType, ch As Char) As Boolean
            If Char.IsControl(ch) OrElse textType Is Nothing Then Return True
            Select Case textType.CharacterSet
                Case CharacterSet.AlphaNumeric
                    Return AscW(ch) < 128 AndAlso Char.IsLetterOrDigit(ch)
                Case CharacterSet.Numeric
                    Return ch >= "0"c AndAlso ch <= "9"c
            End Select
            Return True
        End Function

        ' Keys typed in an editor reach the grid's own KeyPress / KeyDown / PreviewKeyDown
        ' handlers (sender = the grid).
        Private Sub Editor_KeyPress(sender As Object, e As KeyPressEventArgs)
            ' Enter and Esc that close an open list are the list's own, as on the grid.
            If syncing OrElse e.KeyChar = ChrW(13) OrElse e.KeyChar = ChrW(27) Then Return
            Dim args As New KeyPressEventArgs(e.KeyChar)
            Dim before = activeWrites
            MyBase.OnKeyPress(args)
            If args.Handled OrElse activeWrites <> before Then
                e.Handled = True
            ElseIf editor Is textEditor AndAlso Not CharAllowed(TryCast(editSheet.CellTypeAt(editRow, editColumn), TextCellType), e.KeyChar) Then
                e.Handled = True
            ElseIf editor Is comboEditor AndAlso Not Char.IsControl(e.KeyChar) Then
                completePending = True
            End If
        End Sub

        Private Sub Combo_TextChanged(sender As Object, e As EventArgs)
            If Not completePending OrElse syncing OrElse editor IsNot comboEditor Then Return
            completePending = False
            AppendCompletion()
        End Sub

        Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs)
            Dim args As New KeyEventArgs(e.KeyData)
            MyBase.OnKeyDown(args)
            If args.Handled Then e.Handled = True
        End Sub

        Private Sub Editor_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs)
            MyBase.OnPreviewKeyDown(New PreviewKeyDownEventArgs(e.KeyData))
        End Sub

        Private Sub Editor_LostFocus(sender As Object, e As EventArgs)
            If editor Is Nothing OrElse syncing Then Return
            If editor Is comboEditor AndAlso comboEditor.DroppedDown Then Return
            If comboEditor.ContainsFocus OrElse textEditor.ContainsFocus Then Return
            EndEdit(True)
        End Sub

        Private Sub Combo_DropDownClosed(sender As Object, e As EventArgs)
            If editor Is comboEditor Then RaiseEvent ComboCloseUp(Me, New EditorNotifyEventArgs())
        End Sub

        ' ---- keys ----

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Enter, Keys.Tab, Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' Characters typed on the grid are the active cell's, not the buttons' mnemonics
        ' (Alt+letter comes as a system character and still reaches them).
        Protected Overrides Function IsInputChar(charCode As Char) As Boolean
            Return Not Char.IsControl(charCode) OrElse MyBase.IsInputChar(charCode)
        End Function

        ' Runs the key maps; WinForms calls it for keys typed in the grid and in its editors.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim sh = ActiveSheet
            If sh IsNot Nothing AndAlso ContainsFocus Then
                ' An open list, and the arrows of a combo editor, stay with the combo.
                Dim keyCode = keyData And Keys.KeyCode
                Dim comboKeys = editor Is comboEditor AndAlso (comboEditor.DroppedDown OrElse keyCode = Keys.Up OrElse keyCode = Keys.Down)
                If Not comboKeys Then
                    If editor IsNot Nothing AndAlso keyData = Keys.Escape Then
                        EndEdit(False)
                        Return True
                    End If
                    Dim map = If(Focused, focusedMap, ancestorMap)
                    Dim action = map.Get(New Keystroke(keyData And Keys.KeyCode, keyData And Keys.Modifiers))
                    If action IsNot Nothing Then
                        Dim args As New KeyEventArgs(keyData)
                        MyBase.OnKeyDown(args)
                        If Not args.Handled Then DoAction(action)
                        Return True
                    End If
                End If
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim sh = ActiveSheet
            If e.Handled OrElse sh Is Nothing Then Return
            If e.KeyCode = Keys.F2 Then
                BeginEdit(Nothing, False)
                e.Handled = True
            ElseIf e.KeyCode = Keys.F4 OrElse (e.KeyCode = Keys.Down AndAlso e.Alt) Then
                BeginEdit(Nothing, True)
                e.Handled = True
            ElseIf e.Control AndAlso e.KeyCode = Keys.C AndAlso AutoClipboard Then
                sh.ClipboardCopy(ClipboardCopyOptions.AsString)
                e.Handled = True
            ElseIf e.Control AndAlso e.KeyCode = Keys.V AndAlso AutoClipboard Then
                Paste(sh)
                e.Handled = True
            End If
        End Sub

        ' Typing on the grid: the KeyPress handlers run first; a handler that sets the active
        ' cell's text takes the key. Otherwise a text cell or an editable combo starts editing
        ' with the character.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim before = activeWrites
            MyBase.OnKeyPress(e)
            If e.Handled OrElse activeWrites <> before Then
                e.Handled = True
                Return
            End If
            If Char.IsControl(e.KeyChar) OrElse editor IsNot Nothing Then Return
            BeginEdit(e.KeyChar.ToString(), False)
            e.Handled = True
        End Sub

        ' Tab- and newline-separated text goes into the block that starts at the active cell.
        Private Sub Paste(sh As SheetView)
            If Not Clipboard.ContainsText() Then Return
            Dim lines = Clipboard.GetText().Replace(vbCrLf, vbLf).Split(ChrW(10))
            Dim count = lines.Length
            If count > 1 AndAlso lines(count - 1) = "" Then count -= 1
            For i = 0 To count - 1
                Dim values = lines(i).Split(ChrW(9))
                For j = 0 To values.Length - 1
                    Dim row = sh.ActiveRowIndex + i
                    Dim column = sh.ActiveColumnIndex + j
                    If row < sh.RowCount AndAlso column < sh.ColumnCount AndAlso Not sh.LockedAt(row, column) Then
                        sh.Cells(row, column).Text = values(j)
                    End If
                Next
            Next
        End Sub

        Private Sub DoAction(action As Object)
            Dim sh = ActiveSheet
            Dim row = sh.ActiveRowIndex
            Dim column = sh.ActiveColumnIndex
            Dim newRow = row
            Dim newColumn = column
            Dim past As Boolean
            Dim forward As Boolean = True
            If action Is SpreadActions.MoveToNextColumnWrap Then
                newColumn += 1
                If newColumn >= sh.ColumnCount Then
                    newColumn = 0
                    newRow += 1
                End If
                past = newRow >= sh.RowCount
            ElseIf action Is SpreadActions.MoveToPreviousColumnWrap Then
                forward = False
                newColumn -= 1
                If newColumn < 0 Then
                    newColumn = sh.ColumnCount - 1
                    newRow -= 1
                End If
                past = newRow < 0
            ElseIf action Is SpreadActions.MoveToNextColumn Then
                newColumn = Math.Min(column + 1, sh.ColumnCount - 1)
            ElseIf action Is SpreadActions.MoveToPreviousColumn Then
                newColumn = Math.Max(column - 1, 0)
            ElseIf action Is SpreadActions.MoveToNextRow Then
                newRow = Math.Min(row + 1, sh.RowCount - 1)
            ElseIf action Is SpreadActions.MoveToPreviousRow Then
                newRow = Math.Max(row - 1, 0)
            Else
                Return
            End If

            If past Then
                EndEdit(True)
                RaiseEvent Advance(Me, New AdvanceEventArgs())
                Dim form = FindForm()
                If ContainsFocus AndAlso form IsNot Nothing Then
                    form.SelectNextControl(Me, forward, True, True, True)
                End If
            Else
                MoveTo(newRow, newColumn)
            End If
        End Sub

        ' A move made by the user (keys or mouse).
        Private Sub MoveTo(newRow As Integer, newColumn As Integer)
            Dim sh = ActiveSheet
            If newRow < 0 OrElse newColumn < 0 Then Return
            If newRow = sh.ActiveRowIndex AndAlso newColumn = sh.ActiveColumnIndex Then Return
            EndEdit(True)
            ' The move goes ahead whatever the LeaveCell handlers do; in Spread a handler can set
            ' the event's Cancel to keep the current active cell.
            RaiseEvent LeaveCell(Me, New LeaveCellEventArgs(sh.ActiveRowIndex, sh.ActiveColumnIndex, newRow, newColumn))
            sh.SetActiveInternal(newRow, newColumn)
            ScrollTo(newRow, newColumn, False, False)
            Invalidate()
            RaiseEvent EnterCell(Me, New EnterCellEventArgs())
        End Sub

        ' ---- mouse ----

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not ContainsFocus Then Focus()
            If e.Button <> MouseButtons.Left Then Return
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            Dim row, column As Integer
            If Not HitTest(e.Location, row, column) Then Return
            Dim onButton = IsOnComboButton(sh, row, column, e.Location)
            Dim isCombo = TypeOf sh.CellTypeAt(row, column) Is ComboBoxCellType
            ' A click only moves the active cell or opens the editor; there is no range selection
            ' here, which Spread makes on drag and Shift+click.
            If row <> sh.ActiveRowIndex OrElse column <> sh.ActiveColumnIndex Then
                MoveTo(row, column)
                If Not onButton OrElse row <> sh.ActiveRowIndex OrElse column <> sh.ActiveColumnIndex Then Return
            End If
            ' The list opens after the click is over (the mouse-up would close it at once).
            If editor Is Nothing Then BeginInvoke(New Action(Sub() BeginEdit(Nothing, isCombo)))
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            EndEdit(True)
            topRow = Math.Max(0, Math.Min(topRow - Math.Sign(e.Delta) * 3, sh.RowCount - 1))
            layoutDirty = True
            Invalidate()
        End Sub

        Private Sub Bar_Scroll(sender As Object, e As ScrollEventArgs)
            EndEdit(True)
            If sender Is vBar Then topRow = e.NewValue Else leftColumn = e.NewValue
            layoutDirty = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            EndEdit(True)
            MyBase.OnLeave(e)
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            layoutDirty = True
        End Sub

        ' ---- layout ----

        Private ReadOnly Property BorderWidth As Integer
            Get
                Return If(_borderStyle = System.Windows.Forms.BorderStyle.None, 0, 1)
            End Get
        End Property

        Private Function DataRect() As Rectangle
            Dim sh = ActiveSheet
            Dim b = BorderWidth
            Dim left = b + sh.RowHeader.Width
            Dim top = b + sh.ColumnHeader.Height
            Dim right = ClientSize.Width - b - If(vBar.Visible, vBar.Width, 0)
            Dim bottom = ClientSize.Height - b - If(hBar.Visible, hBar.Height, 0)
            Return New Rectangle(left, top, Math.Max(0, right - left), Math.Max(0, bottom - top))
        End Function

        ' Number of rows from "first" that fit completely in "height" (at least 1).
        Private Shared Function FitCount(first As Integer, last As Integer, size As Func(Of Integer, Integer), space As Integer) As Integer
            Dim n = 0
            Dim used = 0
            For i = first To last
                used += size(i)
                If used > space Then Exit For
                n += 1
            Next
            Return Math.Max(1, n)
        End Function

        Private Sub EnsureLayout()
            If Not layoutDirty Then Return
            layoutDirty = False
            Dim sh = ActiveSheet
            If sh Is Nothing Then
                hBar.Visible = False
                vBar.Visible = False
                Return
            End If
            Dim b = BorderWidth
            Dim totalW = 0
            For c = 0 To sh.ColumnCount - 1
                totalW += sh.ColumnWidth(c)
            Next
            Dim totalH = 0
            For r = 0 To sh.RowCount - 1
                totalH += sh.RowHeight(r)
            Next
            Dim availW = ClientSize.Width - 2 * b - sh.RowHeader.Width
            Dim availH = ClientSize.Height - 2 * b - sh.ColumnHeader.Height
            ' The bars follow the content only: HorizontalScrollBarPolicy and
            ' VerticalScrollBarPolicy are not read, while Spread also shows a bar always, or
            ' never, when those policies ask for it.
            Dim needH = totalW > availW
            If needH Then availH -= hBar.Height
            Dim needV = totalH > availH
            If needV Then
                availW -= vBar.Width
                If Not needH AndAlso totalW > availW Then
                    needH = True
                    availH -= hBar.Height
                End If
            End If
            If Not needV Then topRow = 0
            If Not needH Then leftColumn = 0
            topRow = Math.Max(0, Math.Min(topRow, sh.RowCount - 1))
            leftColumn = Math.Max(0, Math.Min(leftColumn, sh.ColumnCount - 1))

            vBar.Visible = needV
            hBar.Visible = needH
            If needV Then
                vBar.Bounds = New Rectangle(ClientSize.Width - b - vBar.Width, b, vBar.Width, ClientSize.Height - 2 * b - If(needH, hBar.Height, 0))
                vBar.Minimum = 0
                vBar.Maximum = Math.Max(0, sh.RowCount - 1)
                vBar.LargeChange = FitCount(topRow, sh.RowCount - 1, AddressOf sh.RowHeight, availH)
                vBar.SmallChange = 1
                vBar.Value = Math.Min(topRow, vBar.Maximum)
            End If
            If needH Then
                hBar.Bounds = New Rectangle(b, ClientSize.Height - b - hBar.Height, ClientSize.Width - 2 * b - If(needV, vBar.Width, 0), hBar.Height)
                hBar.Minimum = 0
                hBar.Maximum = Math.Max(0, sh.ColumnCount - 1)
                hBar.LargeChange = FitCount(leftColumn, sh.ColumnCount - 1, AddressOf sh.ColumnWidth, availW)
                hBar.SmallChange = 1
                hBar.Value = Math.Min(leftColumn, hBar.Maximum)
            End If
            If editor IsNot Nothing Then
                Dim bounds = CellBounds(editRow, editColumn)
                If Not bounds.IsEmpty AndAlso editor Is comboEditor Then comboEditor.Bounds = bounds
            End If
        End Sub

        ' Makes (row, column) visible; toTop / toLeft put it at the top-left corner.
        Private Sub ScrollTo(row As Integer, column As Integer, toTop As Boolean, toLeft As Boolean)
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            layoutDirty = True
            EnsureLayout()
            Dim area = DataRect()
            If row >= 0 AndAlso row < sh.RowCount Then
                If toTop OrElse row < topRow Then
                    topRow = row
                Else
                    While topRow < row AndAlso SpanHeight(sh, topRow, row) > area.Height
                        topRow += 1
                    End While
                End If
            End If
            If column >= 0 AndAlso column < sh.ColumnCount Then
                If toLeft OrElse column < leftColumn Then
                    leftColumn = column
                Else
                    While leftColumn < column AndAlso SpanWidth(sh, leftColumn, column) > area.Width
                        leftColumn += 1
                    End While
                End If
            End If
            layoutDirty = True
            EnsureLayout()
            Invalidate()
        End Sub

        Private Shared Function SpanHeight(sh As SheetView, first As Integer, last As Integer) As Integer
            Dim h = 0
            For r = first To last
                h += sh.RowHeight(r)
            Next
            Return h
        End Function

        Private Shared Function SpanWidth(sh As SheetView, first As Integer, last As Integer) As Integer
            Dim w = 0
            For c = first To last
                w += sh.ColumnWidth(c)
            Next
            Return w
        End Function

        ' Bounds of a shown cell (clipped to the data area), or Empty.
        Private Function CellBounds(row As Integer, column As Integer) As Rectangle
            Dim sh = ActiveSheet
            If row < topRow OrElse column < leftColumn Then Return Rectangle.Empty
            Dim area = DataRect()
            Dim x = area.Left + If(column > leftColumn, SpanWidth(sh, leftColumn, column - 1), 0)
            Dim y = area.Top + If(row > topRow, SpanHeight(sh, topRow, row - 1), 0)
            Dim rect = Rectangle.Intersect(New Rectangle(x, y, sh.ColumnWidth(column), sh.RowHeight(row)), area)
            Return If(rect.Width > 0 AndAlso rect.Height > 0, rect, Rectangle.Empty)
        End Function

        Private Function HitTest(p As Point, ByRef row As Integer, ByRef column As Integer) As Boolean
            Dim sh = ActiveSheet
            EnsureLayout()
            Dim area = DataRect()
            If Not area.Contains(p) Then Return False
            row = -1
            Dim y = area.Top
            For r = topRow To sh.RowCount - 1
                y += sh.RowHeight(r)
                If p.Y < y Then
                    row = r
                    Exit For
                End If
            Next
            column = -1
            Dim x = area.Left
            For c = leftColumn To sh.ColumnCount - 1
                x += sh.ColumnWidth(c)
                If p.X < x Then
                    column = c
                    Exit For
                End If
            Next
            Return row >= 0 AndAlso column >= 0
        End Function

        Private Function ButtonRect(sh As SheetView, row As Integer, column As Integer, bounds As Rectangle) As Rectangle
            Dim combo = TryCast(sh.CellTypeAt(row, column), ComboBoxCellType)
            If combo Is Nothing OrElse bounds.Width < ButtonWidth * 2 Then Return Rectangle.Empty
            Dim x = If(combo.ButtonAlign = FarPoint.Win.ButtonAlign.Left, bounds.Left + 1, bounds.Right - ButtonWidth - 1)
            Return New Rectangle(x, bounds.Top + 1, ButtonWidth, bounds.Height - 3)
        End Function

        Private Function IsOnComboButton(sh As SheetView, row As Integer, column As Integer, p As Point) As Boolean
            Return ButtonRect(sh, row, column, CellBounds(row, column)).Contains(p)
        End Function

        ' ---- drawing ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim sh = ActiveSheet
            EnsureLayout()
            Dim gray = If(sh Is Nothing OrElse sh.GrayAreaBackColor.IsEmpty, SystemColors.AppWorkspace, sh.GrayAreaBackColor)
            Using b As New SolidBrush(gray)
                g.FillRectangle(b, ClientRectangle)
            End Using
            If sh IsNot Nothing Then PaintSheet(g, sh)
            If _borderStyle <> System.Windows.Forms.BorderStyle.None Then
                g.DrawRectangle(SystemPens.ControlDarkDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintSheet(g As Graphics, sh As SheetView)
            Dim b = BorderWidth
            Dim area = DataRect()
            Dim headerH = sh.ColumnHeader.Height
            Dim rowHeaderW = sh.RowHeader.Width
            Dim clip = New Rectangle(b, b, area.Right - b, area.Bottom - b)
            g.SetClip(clip)
            ' Cell text is drawn on one line even for a TextCellType with WordWrap set, which
            ' Spread wraps onto several lines.
            Using centre As New StringFormat(StringFormatFlags.NoWrap),
                  cellFormat As New StringFormat(StringFormatFlags.NoWrap),
                  gridPen As New Pen(Color.FromArgb(192, 192, 192))
                centre.Alignment = StringAlignment.Center
                centre.LineAlignment = StringAlignment.Center
                cellFormat.LineAlignment = StringAlignment.Center
                cellFormat.Trimming = StringTrimming.None

                ' corner
                DrawHeaderBox(g, New Rectangle(b, b, rowHeaderW, headerH))
                ' column headers
                Dim x = area.Left
                For c = leftColumn To sh.ColumnCount - 1
                    If x >= area.Right Then Exit For
                    Dim rect = New Rectangle(x, b, sh.ColumnWidth(c), headerH)
                    DrawHeaderBox(g, rect)
                    Dim caption = sh.HeaderText(c).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
                    g.DrawString(caption, Font, SystemBrushes.ControlText, RectangleF.op_Implicit(rect), centre)
                    x += rect.Width
                Next
                ' rows
                Dim y = area.Top
                For r = topRow To sh.RowCount - 1
                    If y >= area.Bottom Then Exit For
                    Dim h = sh.RowHeight(r)
                    Dim headRect = New Rectangle(b, y, rowHeaderW, h)
                    DrawHeaderBox(g, headRect)
                    ' Row numbers are drawn whatever the row header's AutoText is; Spread leaves
                    ' the row header empty for HeaderAutoText.Blank.
                    g.DrawString((r + 1).ToString(), Font, SystemBrushes.ControlText, RectangleF.op_Implicit(headRect), centre)
                    x = area.Left
                    For c = leftColumn To sh.ColumnCount - 1
                        If x >= area.Right Then Exit For
                        Dim rect = New Rectangle(x, y, sh.ColumnWidth(c), h)
                        DrawCell(g, sh, r, c, rect, cellFormat, gridPen)
                        x += rect.Width
                    Next
                    y += h
                Next
                ' active cell
                If sh.RowCount > 0 AndAlso sh.ColumnCount > 0 Then
                    Dim active = CellBounds(sh.ActiveRowIndex, sh.ActiveColumnIndex)
                    If Not active.IsEmpty Then
                        Using focusPen As New Pen(If(ContainsFocus, Color.Black, Color.Gray), 2)
                            g.DrawRectangle(focusPen, active.X + 1, active.Y + 1, active.Width - 2, active.Height - 2)
                        End Using
                    End If
                End If
            End Using
            g.ResetClip()
        End Sub

        Private Shared Sub DrawHeaderBox(g As Graphics, rect As Rectangle)
            g.FillRectangle(SystemBrushes.Control, rect)
            g.DrawLine(SystemPens.ControlDark, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            g.DrawLine(SystemPens.ControlDark, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
        End Sub

        Private Sub DrawCell(g As Graphics, sh As SheetView, row As Integer, column As Integer, rect As Rectangle, format As StringFormat, gridPen As Pen)
            Using back As New SolidBrush(sh.BackColorAt(row, column))
                g.FillRectangle(back, rect)
            End Using
            g.DrawLine(gridPen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            g.DrawLine(gridPen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
            Dim textRect = New Rectangle(rect.X + 2, rect.Y, rect.Width - 5, rect.Height - 1)
            Dim button = ButtonRect(sh, row, column, rect)
            If Not button.IsEmpty Then
                If button.Left <= rect.Left + 1 Then
                    textRect = New Rectangle(button.Right + 2, rect.Y, rect.Right - button.Right - 5, rect.Height - 1)
                Else
                    textRect.Width = button.Left - textRect.Left - 2
                End If
                ControlPaint.DrawComboButton(g, button, ButtonState.Normal)
            End If
            Dim text = sh.CellText(row, column)
            If text = "" OrElse textRect.Width <= 0 Then Return
            Select Case sh.AlignmentAt(row, column)
                Case CellHorizontalAlignment.Center
                    format.Alignment = StringAlignment.Center
                Case CellHorizontalAlignment.Right
                    format.Alignment = StringAlignment.Far
                Case Else
                    format.Alignment = StringAlignment.Near
            End Select
            g.DrawString(text, If(sh.FontAt(row, column), Font), SystemBrushes.WindowText, RectangleF.op_Implicit(textRect), format)
        End Sub
    End Class
End Namespace
