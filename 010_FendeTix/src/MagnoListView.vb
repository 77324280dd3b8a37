' Turns a ListView into an in-place cell editor. MouseDown removes any open editor and records
' where the press landed; Click or DoubleClick, chosen by CurrentIsDoubleClick, then runs DoWork,
' which finds the row and column under that point and opens the editor that CurrentControlItems
' defines for the column: a TextBox, ComboBox or TimePicker placed over the cell, or a modal date
' or notes dialog. Each placed editor carries {sub item, row} in its Tag, and the change handlers
' read that pair back to write the cell and raise OnItemSelectedChanged or OnItemChanged.
Imports System.Windows.Forms.ListViewItem
Imports System.Windows.Forms
Imports System.ComponentModel

<System.ComponentModel.ToolboxItem(True)> _
<System.ComponentModel.DesignTimeVisible(True)> _
Public Class MagnoListView
    Inherits System.Windows.Forms.ListView

#Region "Item Changed"

    ''' <summary>
    ''' Raised with the edited row, the cell's new text and its text before the change; the
    ''' Enter-key path passes Nothing and an empty string instead.
    ''' </summary>
    Public Event OnItemSelectedChanged(ByVal SubItem As ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String)
    ''' <summary>
    ''' Raised with the edited row when a time, date or note value has been committed.
    ''' </summary>
    Public Event OnItemChanged(ByVal ListViewItem As ListViewItem)

#End Region

#Region "Properties"

    ''' <summary>
    ''' True makes a double click open the cell editor; False makes a single click do it.
    ''' </summary>
    Private xCurrentIsDoubleClick As Boolean = True
    Public Property CurrentIsDoubleClick() As Boolean
        Get
            Return xCurrentIsDoubleClick
        End Get
        Set(ByVal value As Boolean)
            xCurrentIsDoubleClick = value
        End Set
    End Property

    ''' <summary>
    ''' When True, IsMultiEntryMode lets every cell be edited, including cells of rows drawn in the
    ''' grey placeholder colour.
    ''' </summary>
    Private xCurrentMultiEntryMode As Boolean = False
    Public Property CurrentMultiEntryMode() As Boolean
        Get
            Return xCurrentMultiEntryMode
        End Get
        Set(ByVal value As Boolean)
            xCurrentMultiEntryMode = value
        End Set
    End Property

    ''' <summary>
    ''' Editor settings looked up by column index in DoWork; the Content setting makes the designer
    ''' save the entries themselves rather than the collection reference.
    ''' </summary>
    Private xCurrentControlItems As New ItemCollection
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    <Browsable(True)> _
    Public ReadOnly Property CurrentControlItems() As ItemCollection
        Get
            Return xCurrentControlItems
        End Get
    End Property

#End Region

#Region "ListView Event Handles"

    ''' <summary>
    ''' A zero amount puts back the grey "Length of Time" placeholder without raising OnItemChanged;
    ''' any other amount shows the picker's summary in the normal colour and raises it. Either way
    ''' the {amount, unit} pair is kept in the sub item's Tag for DoWork to prefill the next picker,
    ''' OnItemSelectedChanged is raised, and the picker closes only when Enter was accepted.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub TimePickerChanged(ByVal Sender As Object, ByVal TimeAmount As Integer, ByVal TimeUnit As TimeUnit, ByVal AcceptEnter As Boolean)
        Try
            Dim CurrTimePicker As TimePicker = CType(Sender, TimePicker)
            Dim tagData As Object() = CurrTimePicker.Tag
            If tagData Is Nothing = False Then
                Dim CurrSubItem As ListViewItem.ListViewSubItem = CType(tagData(0), ListViewItem.ListViewSubItem)
                Dim PreviousSelection As String = CurrSubItem.Text

                If Not TimeAmount = 0 Then
                    CurrSubItem.Text = CurrTimePicker.TimeSummary
                    CurrSubItem.ForeColor = Nothing
                    CurrSubItem.Tag = New Object() {TimeAmount, TimeUnit}
                    RaiseEvent OnItemChanged(CType(tagData(1), ListViewItem))
                Else
                    CurrSubItem.Tag = New Object() {TimeAmount, TimeUnit}
                    CurrSubItem.Text = "Length of Time"
                    CurrSubItem.ForeColor = Drawing.SystemColors.AppWorkspace
                End If

                If AcceptEnter Then
                    CurrTimePicker.Hide()
                End If
                RaiseEvent OnItemSelectedChanged(CType(tagData(1), ListViewItem), CurrSubItem.Text, PreviousSelection)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Serves text boxes through TextChanged and combo boxes through SelectedIndexChanged and
    ''' TextChanged, reading the {sub item, row} Tag set in DoWork. On any exception every child
    ''' control is removed, which closes the editor.
    ''' </summary>
    Private Sub ControlValueChanged(ByVal Sender As Object, ByVal e As EventArgs)
        Try
            Dim CurrControl As Object = Sender
            Dim CurrData As Object() = CurrControl.Tag

            If Not CurrData Is Nothing Then
                If TypeOf (CurrControl) Is ComboBox Then
                    ' A hidden combo box is ignored, so once one event has written the pick and
                    ' hidden the box, further events from it write nothing.
                    If Not CType(CurrControl, ComboBox).Visible Then Exit Sub
                    Dim CurrSubItem As ListViewItem.ListViewSubItem = CType(CurrData(0), ListViewItem.ListViewSubItem)
                    Dim PreviousSelection As String = CurrSubItem.Text
                    CurrSubItem.Text = CType(CurrControl.SelectedItem, String)
                    CType(CurrControl, ComboBox).Hide()
                    RaiseEvent OnItemSelectedChanged(CType(CurrData(1), ListViewItem), CurrSubItem.Text, PreviousSelection)
                ElseIf TypeOf (CurrControl) Is TextBox Then
                    ' A text box writes through on every keystroke, clearing any grey placeholder
                    ' colour and raising OnItemSelectedChanged each time.
                    Dim CurrSubItem As ListViewItem.ListViewSubItem = CType(CurrData(0), ListViewItem.ListViewSubItem)
                    Dim PreviousSelection As String = CurrSubItem.Text
                    CurrSubItem.Text = CType(CurrControl.Text, String)
                    CurrSubItem.ForeColor = Nothing
                    RaiseEvent OnItemSelectedChanged(CType(CurrData(1), ListViewItem), CurrSubItem.Text, PreviousSelection)
                End If
            End If
        Catch ex As Exception
            Me.Controls.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The edit box holds the plain number, and each keystroke writes it to the cell with Visual
    ''' Basic's named Currency format, which follows the current culture. No event is raised here;
    ''' the change is reported when Enter is pressed.
    ''' </summary>
    Private Sub CurrencyValueChanged(ByVal Sender As Object, ByVal e As EventArgs)
        Try
            Dim CurrControl As TextBox = CType(Sender, TextBox)
            Dim CurrData As Object() = CurrControl.Tag
            Dim CurrSubItem As ListViewItem.ListViewSubItem = CType(CurrData(0), ListViewItem.ListViewSubItem)
            CurrSubItem.Text = Format(CurrControl.Text, "Currency")
        Catch ex As Exception
            Me.Controls.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Enter closes the editor by removing every child control, then reports the row with Nothing
    ''' as new text and an empty previous text, so listeners must read the cell itself. The sender's
    ''' Tag is still readable after removal.
    ''' </summary>
    Private Sub ControlValueEntered(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Try
            If e.KeyChar = Chr(13) Then
                Me.Controls.Clear()
                Dim CurrData As Object() = sender.Tag
                RaiseEvent OnItemSelectedChanged(CType(CurrData(1), ListViewItem), Nothing, "")
            End If
        Catch ex As Exception
            Me.Controls.Clear()
        End Try
    End Sub

#End Region

#Region "Helper Functions"

    ''' <summary>
    ''' Press position from MouseDown; DoWork reads SelectedPointY to find the row and
    ''' SelectedPointLeft to find the column and the icon margin.
    ''' </summary>
    Private SelectedPointX As Integer
    Private SelectedPointY As Integer
    Private SelectedPointLeft As Integer
    Private Sub MagnoListView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Counts down because disposing a child also removes it from Controls, which would shift
        ' the indexes of a forward loop; the Clear afterwards removes anything left.
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Me.Controls(i).Dispose()
        Next
        Me.Controls.Clear()
        ' DoWork relies on these being set first, which holds because MouseDown fires ahead of
        ' Click and DoubleClick.
        SelectedPointX = e.X
        SelectedPointY = e.Y
        SelectedPointLeft = e.X
    End Sub

    ''' <summary>
    ''' Focuses the first child editor and selects all its text so typing replaces the current
    ''' value; failures are ignored.
    ''' </summary>
    Private Sub MagnoListView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Try
            If Me.Controls.Count > 0 Then
                If TypeOf Me.Controls(0) Is TextBox Then
                    CType(Me.Controls(0), TextBox).Select()
                    CType(Me.Controls(0), TextBox).SelectAll()
                ElseIf TypeOf Me.Controls(0) Is ComboBox Then
                    CType(Me.Controls(0), ComboBox).Select()
                    CType(Me.Controls(0), ComboBox).SelectAll()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MagnoListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        If CurrentIsDoubleClick = True Then
            DoWork()
        End If
    End Sub

    Private Sub MagnoListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If CurrentIsDoubleClick = False Then
            DoWork()
        End If
    End Sub

    ''' <summary>
    ''' Rows whose colour is the grey AppWorkspace placeholder are editable only in column 0 unless
    ''' CurrentMultiEntryMode is on: a grey row pressed in column 2 gets no editor, a black row
    ''' does.
    ''' </summary>
    Public Function IsMultiEntryMode(ByVal lstItem As ListViewItem, ByVal Column As ColumnHeader) As Boolean
        Dim currCol As Drawing.Color = lstItem.ForeColor
        If ((currCol.ToArgb = Drawing.SystemColors.AppWorkspace.ToArgb) = False) Or (Column.Index = 0) Or (CurrentMultiEntryMode = True) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Column 0 shares its space with the row icon, so with a small image list the editor starts
    ''' after it: a column starting at 0 with 16-pixel icons gives 16.
    ''' </summary>
    Public Function DetermineLeftTotal(ByVal LeftTotal As Integer, ByVal Column As ColumnHeader, ByVal lstItem As ListViewItem) As Integer
        Dim NewTotal As Integer = LeftTotal
        If Column.Index = 0 = True And lstItem.ListView.SmallImageList IsNot Nothing Then
            NewTotal = NewTotal + lstItem.ListView.SmallImageList.ImageSize.Width
        End If
        Return NewTotal
    End Function

    ''' <summary>
    ''' Narrows column 0 by the icon width to match DetermineLeftTotal: a 100-pixel column with
    ''' 16-pixel icons gives 84; other columns keep their full width.
    ''' </summary>
    Public Function DetermineWidth(ByVal Column As ColumnHeader, ByVal lstItem As ListViewItem) As Integer
        Dim NewTotal As Integer = Column.Width
        If Column.Index = 0 = True And lstItem.ListView.SmallImageList IsNot Nothing Then
            NewTotal = NewTotal - lstItem.ListView.SmallImageList.ImageSize.Width
        End If
        Return NewTotal
    End Function

    ''' <summary>
    ''' True when the press fell within one icon width of the hit column's left edge, and then
    ''' DoWork opens nothing. With 16-pixel icons and a column starting at 100, a press at x = 110
    ''' counts; the test applies to every column. Without a small image list there is no margin.
    ''' </summary>
    Public Function IsMarginClick(ByVal lstItem As ListViewItem, ByVal LeftTotal As Integer) As Boolean
        Dim RetVal As Boolean = False
        If lstItem.ListView.SmallImageList IsNot Nothing Then
            If SelectedPointLeft < LeftTotal + lstItem.ListView.SmallImageList.ImageSize.Width Then
                RetVal = True
            End If
        End If
        Return RetVal
    End Function

    ''' <summary>
    ''' Walks the columns adding widths until one spans the press: with widths 100 and 80, a press
    ''' at x = 130 passes column 0 (LeftTotal becomes 100) and hits column 1. A press exactly on a
    ''' boundary goes to the left column since both ends are inclusive. Only the hit column is
    ''' handled; both branches leave the loop after it.
    ''' </summary>
    Public Sub DoWork()
        Dim LeftTotal As Integer
        ' Probing at x = 10 finds the row from the press's height alone, whichever column was
        ' pressed. Below the last row this is Nothing, and the exception that follows is caught
        ' per column, so nothing opens.
        Dim lstItem As ListViewItem = Me.GetItemAt(10, SelectedPointY)

        For Each Column As ColumnHeader In Me.Columns
            Try
                If SelectedPointLeft >= LeftTotal And SelectedPointLeft <= LeftTotal + Column.Width Then
                    Dim TargetSubItem As ListViewSubItem

                    ' Pads the row with empty sub items until the pressed column has one: a row
                    ' with one sub item pressed in column 2 gains two.
                    If lstItem.SubItems.Count < Column.Index + 1 Then
                        For SI As Integer = 0 To Me.Columns.Count - 1
                            If lstItem.SubItems.Count < Column.Index + 1 Then
                                lstItem.SubItems.Add("")
                            End If
                        Next
                        TargetSubItem = lstItem.SubItems.Item(Column.Index)
                    Else
                        TargetSubItem = lstItem.SubItems.Item(Column.Index)
                    End If

                    If IsMarginClick(lstItem, LeftTotal) = False Then

                        ' A column with no entry in CurrentControlItems makes this lookup throw;
                        ' the per-column catch then leaves the cell without an editor.
                        Dim DefinedControl As SelectionItem = CurrentControlItems.Item(Column.Index)
                        If Not DefinedControl Is Nothing Then
                            If DefinedControl.ItemType = SelectionItemType.Currency Or DefinedControl.ItemType = SelectionItemType.TextBox Then
                                If IsMultiEntryMode(lstItem, Column) = True Then
                                    Dim CurrTextEntry As New TextBox
                                    With CurrTextEntry
                                        .Location = New Point(LeftTotal, lstItem.Bounds.Y)
                                        .Width = Column.Width
                                        .Height = lstItem.Bounds.Height
                                        ' The change handlers cast this {sub item, row} pair back
                                        ' to find the cell to write.
                                        .Tag = New Object() {TargetSubItem, lstItem}
                                    End With

                                    Try
                                        If Not SmallImageList Is Nothing Then
                                            If SmallImageList.ImageSize.Width > 1 And Column.Index = 0 Then
                                                CurrTextEntry.Location = New Point(CurrTextEntry.Location.X + SmallImageList.ImageSize.Width, CurrTextEntry.Location.Y)
                                                CurrTextEntry.Width = CurrTextEntry.Width - SmallImageList.ImageSize.Width
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try

                                    ' A currency cell is edited as a plain number stripped by
                                    ' dtFunctions.UnformatCurrency and reformatted on every
                                    ' keystroke; a text cell is copied as is.
                                    If DefinedControl.ItemType = SelectionItemType.Currency Then
                                        CurrTextEntry.Text = dtFunctions.UnformatCurrency(TargetSubItem.Text)
                                        AddHandler CurrTextEntry.TextChanged, AddressOf CurrencyValueChanged
                                    Else
                                        CurrTextEntry.Text = TargetSubItem.Text
                                        AddHandler CurrTextEntry.TextChanged, AddressOf ControlValueChanged
                                    End If
                                    AddHandler CurrTextEntry.KeyPress, AddressOf ControlValueEntered
                                    Me.Controls.Add(CurrTextEntry)

                                    CurrTextEntry.Focus()
                                End If
                            ElseIf DefinedControl.ItemType = SelectionItemType.ComboBox Then
                                If IsMultiEntryMode(lstItem, Column) = True Then
                                    Dim CurrComboBox As New ComboBox
                                    For Each Item As String In DefinedControl.ItemItems
                                        CurrComboBox.Items.Add(Item)
                                    Next
                                    With CurrComboBox
                                        .Location = New Point(DetermineLeftTotal(LeftTotal, Column, lstItem), lstItem.Bounds.Y)
                                        .Width = DetermineWidth(Column, lstItem)
                                        .Height = lstItem.Bounds.Height
                                        .Tag = New Object() {TargetSubItem, lstItem}
                                        ' Only listed options can be picked. The cell's text is
                                        ' preselected before the handlers are attached, so this
                                        ' preselection writes nothing back and raises no event.
                                        .DropDownStyle = ComboBoxStyle.DropDownList
                                        .SelectedItem = TargetSubItem.Text
                                        .MaxDropDownItems = 30
                                    End With
                                    AddHandler CurrComboBox.SelectedIndexChanged, AddressOf ControlValueChanged
                                    AddHandler CurrComboBox.TextChanged, AddressOf ControlValueChanged
                                    AddHandler CurrComboBox.KeyPress, AddressOf ControlValueEntered
                                    Me.Controls.Add(CurrComboBox)
                                    CurrComboBox.Focus()
                                    CurrComboBox.DroppedDown = True
                                End If
                            ElseIf DefinedControl.ItemType = SelectionItemType.DateTime Then
                                If IsMultiEntryMode(lstItem, Column) = True Then
                                    ' The dialog is modal, so the whole edit finishes here: an
                                    ' empty cell starts at today, otherwise the cell text is
                                    ' passed to SetDate, and seeding failures are ignored. A
                                    ' returned date is written in black, clearing any grey
                                    ' placeholder, and raises only OnItemChanged.
                                    Dim cntrlCalendar As New DatePickerDialog
                                    Try
                                        Dim currSubItem As ListViewItem.ListViewSubItem = lstItem.SubItems.Item(Column.Index)
                                        If currSubItem.Text = Nothing Then
                                            cntrlCalendar.SetDate(Now)
                                        Else
                                            cntrlCalendar.SetDate(currSubItem.Text)
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    cntrlCalendar.ShowDialog()

                                    If cntrlCalendar.ReturnDate <> Nothing Then
                                        lstItem.SubItems.Item(Column.Index).Text = cntrlCalendar.ReturnDate
                                        lstItem.SubItems.Item(Column.Index).ForeColor = Drawing.Color.Black
                                        RaiseEvent OnItemChanged(lstItem)
                                    End If
                                    cntrlCalendar.Dispose()
                                End If

                            ElseIf DefinedControl.ItemType = SelectionItemType.Note Then
                                If IsMultiEntryMode(lstItem, Column) = True Then
                                    Dim dlgNote As New CallLogNotesDialog
                                    dlgNote.txtNotes.Text = lstItem.SubItems(Column.Index).Text

                                    Dim NewValue As DialogResult = dlgNote.ShowDialog()
                                    If NewValue = Windows.Forms.DialogResult.OK Then
                                        ' Only an OK result whose text differs from the notes
                                        ' placeholder is written back.
                                        If dlgNote.txtNotes.Text <> "Click to add notes..." Then
                                            lstItem.SubItems.Item(Column.Index).Text = dlgNote.txtNotes.Text
                                            lstItem.SubItems.Item(Column.Index).ForeColor = Drawing.Color.Black
                                            RaiseEvent OnItemChanged(lstItem)
                                        End If
                                    End If
                                    dlgNote.Dispose()
                                End If
                            ElseIf DefinedControl.ItemType = SelectionItemType.LengthOfTime Then
                                If IsMultiEntryMode(lstItem, Column) = True Then
                                    Dim cntrlTimePicker As New TimePicker
                                    With cntrlTimePicker
                                        .Location = New Point(DetermineLeftTotal(LeftTotal, Column, lstItem), lstItem.Bounds.Y)
                                        .Width = DetermineWidth(Column, lstItem)
                                        .Height = lstItem.Bounds.Height
                                        .Tag = New Object() {TargetSubItem, lstItem}
                                    End With

                                    ' A Tag left by TimePickerChanged holds {amount, unit}, so the
                                    ' picker opens on the cell's current value.
                                    If Not TargetSubItem.Tag Is Nothing Then
                                        Dim currTag As Object() = TargetSubItem.Tag
                                        cntrlTimePicker.TimeAmount = currTag(0)
                                        cntrlTimePicker.TimeUnit = currTag(1)
                                    End If
                                    AddHandler cntrlTimePicker.OnTimeValueChanged, AddressOf TimePickerChanged
                                    Me.Controls.Add(cntrlTimePicker)
                                    cntrlTimePicker.Focus()

                                    cntrlTimePicker.txtAmount.Focus()
                                End If
                            End If
                        End If

                    Else
                        Exit For
                    End If
                    Exit For
                Else
                    LeftTotal = LeftTotal + Column.Width
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

#End Region

End Class

''' <summary>
''' Typed list of per-column editor settings, indexed by the column index DoWork uses; reading past
''' the end throws.
''' </summary>
Public Class ItemCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Gets an item
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As SelectionItem
        Get
            Return DirectCast(List.Item(Index), SelectionItem)
        End Get
    End Property

    ''' <summary>
    ''' Checks to see whether a item exists
    ''' in this collection
    ''' </summary>
    Public Function Contains(ByVal Item As SelectionItem) As Boolean
        Return List.Contains(Item)
    End Function

    ''' <summary>
    ''' Adds a new item to the collection
    ''' </summary>
    Public Function Add(ByVal Item As SelectionItem) As Integer
        List.Add(Item)
    End Function

    ''' <summary>
    ''' Removes an item from the collection
    ''' </summary>
    Public Sub Remove(ByVal Item As SelectionItem)
        List.Remove(Item)
    End Sub

    ''' <summary>
    ''' Returns the index of the matching item
    ''' </summary>
    Public Function IndexOf(ByVal Item As SelectionItem) As Integer
        If Contains(Item) Then
            Return List.IndexOf(Item)
        Else
            Return -1
        End If
    End Function

End Class

''' <summary>
''' As a Component it can be added in the designer. A new entry is a plain text box with an empty
''' option list; only the ComboBox type reads the options.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
<System.ComponentModel.DesignTimeVisible(False)> _
Public Class SelectionItem
    Inherits System.ComponentModel.Component

    Private xType As SelectionItemType = SelectionItemType.TextBox
    Public Property ItemType() As SelectionItemType
        Get
            Return xType
        End Get
        Set(ByVal value As SelectionItemType)
            xType = value
        End Set
    End Property

    Private xItems As New ArrayList
    Public Property ItemItems() As ArrayList
        Get
            Return xItems
        End Get
        Set(ByVal value As ArrayList)
            xItems = value
        End Set
    End Property

End Class
