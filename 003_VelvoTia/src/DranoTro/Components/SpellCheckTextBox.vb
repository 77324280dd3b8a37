' Extends RichTextBox with spell checking through NHunspell, detection of e-mail addresses and web
' links, and a right-click menu built anew on each click. A space or Enter runs
' UnderLineWrongWords, which splits the text into letter runs, checks them against
' en_US.aff/en_US.dic in the application folder plus a per-user word list, and paints misspellings
' yellow through SelectionHighlight. Entering the control underlines e-mail addresses in navy. On
' right-click, ParseText finds the address or link under the pointer and the letter run there is
' checked, giving suggestions and Learn Word beside the clipboard commands; each item keeps its
' data in Tag for its click handler.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.TextBox
Imports NHunspell
Imports System.Text
Imports System.IO
Namespace DranoTro.Components
    Public Class SpellCheckTextBox : Inherits RichTextBox

#Region " Declarations "

        ''' <summary>
        ''' Starts True. While False, KeyUp runs no check and a right-click shows no menu at all,
        ''' clipboard items included; e-mail underlining on Enter still runs.
        ''' </summary>
        Private m_blnSpellCheck As Boolean = True

#End Region

#Region " Properties "

        Public Property SpellCheck() As Boolean
            Get
                Return m_blnSpellCheck
            End Get
            Set(ByVal value As Boolean)
                m_blnSpellCheck = value
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
            End Set
        End Property

#End Region

#Region " Email Events "

        ''' <summary>
        ''' Shared, so a handler attached once receives addresses from every instance; raised by the
        ''' e-mail items of the right-click menu with the address text as argument.
        ''' </summary>
        Public Shared Event EmailAddUser(ByVal EmailAddress As String)
        Public Shared Event EmailSendEmail(ByVal EmailAddress As String)

#End Region

#Region " Enums "
        ''' <summary>
        ''' Selects the ending characters and the acceptance test in ParseText; for Other, ParseText
        ''' never returns a non-empty string.
        ''' </summary>
        Public Enum Format
            Email
            URL
            Other
        End Enum
#End Region

        ''' <summary>
        ''' Runs when Learn Word is clicked. Tag holds {last index, first index} of the word under
        ''' the pointer, both inclusive, as stored by the mouse-up handler.
        ''' </summary>
        Private Sub ToolStripMenuLearn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim m_ToolStripMenuItemLearn As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim m_intShow As Integer()

            m_intShow = m_ToolStripMenuItemLearn.Tag

            Dim m_intFinish As Integer = m_intShow(0)
            Dim m_intStart As Integer = m_intShow(1)
            ' Inclusive bounds: a word at indexes 4 through 7 gives length 7 - 4 + 1 = 4.
            Dim m_intLength As Integer = m_intFinish - m_intStart + 1

            SelectionStart = m_intStart
            SelectionLength = m_intLength

            ' The selection is made first so SelectedText yields exactly the word that gets
            ' appended to the per-user list.
            Me.AddCurrentWordToCustomDictionary(Me.SelectedText)

            ' Painting the selection with the window colour takes away the yellow mark that
            ' UnderLineWrongWords gave the word.
            SelectionHighlight = SystemColors.Window
        End Sub
        ''' <summary>
        ''' Runs when a suggestion is clicked: its Text replaces the word whose {last, first}
        ''' indexes are in Tag, then the replacement is reselected so its mark can be cleared.
        ''' </summary>
        Private Sub ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim m_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Dim m_intShow As Integer()

            m_intShow = m_ToolStripMenuItem.Tag

            Dim m_intFinish As Integer = m_intShow(0)
            Dim m_intStart As Integer = m_intShow(1)
            Dim m_intLength As Integer = m_intFinish - m_intStart + 1

            SelectionStart = m_intStart
            SelectionLength = m_intLength

            ' Assigning SelectedText replaces the word, so any text after it shifts by the
            ' difference between the suggestion's length and the word's.
            Me.SelectedText = m_ToolStripMenuItem.Text

            Me.Refresh()
            ' Reselected by the suggestion's own length, since it can be longer or shorter than
            ' the word it replaced; e.g. 'qick' at 4 replaced by 'quick' selects indexes 4 through
            ' 8.
            SelectionStart = m_intStart
            SelectionLength = m_ToolStripMenuItem.Text.Length

            SelectionHighlight = SystemColors.Window
            ' Reassigns a font with the same family, size and style to the inserted text.
            SelectionFont = New Font(SelectionFont.FontFamily, SelectionFont.Size, SelectionFont.Style)

        End Sub

#Region " Events "
        Private Sub SpellCheckTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        End Sub

        ''' <summary>
        ''' Only with no selection, because ParseAllEmails ends by collapsing the selection to its
        ''' saved start and would otherwise discard an existing selection on entry.
        ''' </summary>
        Private Sub SpellCheckTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
            If SelectionLength = 0 Then
                Me.ParseAllEmails()
            End If
        End Sub

        Private Sub SpellCheckTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        End Sub

        ''' <summary>
        ''' A space or a new line ends a word, so the text is checked as it is typed.
        ''' </summary>
        Private Sub SpellCheckTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
            ' Each check rescans the whole text, not only the word just finished.
            If Me.SpellCheck And (e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter) Then Me.SpellChecking()
        End Sub

        Private Sub SpellCheckTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        End Sub

        Private Sub SpellCheckTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        End Sub

#End Region

#Region " Click Events "

        ''' <summary>
        ''' Copies the selection as plain text, then clears it; with nothing selected it does
        ''' nothing, and the menu item is disabled in that case anyway.
        ''' </summary>
        Private Sub MenuCut(ByVal sender As Object, ByVal e As System.EventArgs)
            If SelectionLength > 0 Then
                Clipboard.SetText(SelectedText, TextDataFormat.Text)
                SelectedText = ""
            End If
        End Sub

        Private Sub MenuCopy(ByVal sender As Object, ByVal e As System.EventArgs)
            If SelectionLength > 0 Then
                Clipboard.SetText(SelectedText, TextDataFormat.Text)
            End If
        End Sub

        ''' <summary>
        ''' Replaces the selection with the clipboard text, or inserts it at the caret when nothing
        ''' is selected.
        ''' </summary>
        Private Sub MenuPaste(ByVal sender As Object, ByVal e As System.EventArgs)
            Me.SelectedText = Clipboard.GetText()
        End Sub

        ''' <summary>
        ''' Tag holds the address ParseText found under the pointer when the menu was built.
        ''' </summary>
        Private Sub MenuAddUser(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim m_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            RaiseEvent EmailAddUser(m_ToolStripMenuItem.Tag.ToString)
        End Sub
        Private Sub MenuSendEmail(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim m_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            RaiseEvent EmailSendEmail(m_ToolStripMenuItem.Tag.ToString)
        End Sub

        ''' <summary>
        ''' Tag holds the link text accepted by ParseText, beginning with www or http:, passed as it
        ''' is to Process.Start.
        ''' </summary>
        Private Sub MenuNavigateToUrl(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim m_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Process.Start(m_ToolStripMenuItem.Tag)
        End Sub

#End Region

#Region " Functions "

        ''' <summary>
        ''' Walks every character index, asking ParseText for an e-mail address around it; each
        ''' address found is located with Find, coloured navy and underlined, and the scan then
        ''' jumps past it.
        ''' </summary>
        Public Function ParseAllEmails()
            '---- collect current selectedstart position
            Dim m_intSave As Integer = SelectionStart

            Dim m_intStartPoint As Integer = 0
            Dim m_strText As String = Me.Text
            For objCharIndex As Integer = 0 To Me.Text.Length - 1
                ' Indexes 0 and 1 always give an empty result, because ParseText needs a position
                ' above 1.
                Dim m_strEmail As String = Me.ParseText(Format.Email, m_strText, objCharIndex, Nothing)
                If m_strEmail <> "" Then
                    ' Find searches from the end of the previous match and selects what it finds,
                    ' so each address is styled once and a repeated address is found at its next
                    ' occurrence.
                    Dim m_intIndex As Integer = Find(m_strEmail, m_intStartPoint, RichTextBoxFinds.WholeWord)
                    If m_intIndex <> -1 Then
                        m_intStartPoint = m_intIndex + m_strEmail.Length - 1
                        objCharIndex = m_intStartPoint
                        Dim m_FontStyle As FontStyle = (SelectionFont.Style ^ 4)
                        SelectionStart = m_intIndex
                        SelectionLength = m_strEmail.Length
                        SelectionColor = Color.Navy
                        ' The new font takes exactly the Underline style, so bold or italic on the
                        ' address is replaced rather than combined.
                        SelectionFont = New Font(SelectionFont, FontStyle.Underline)
                    End If
                End If
            Next

            '-- reset selection start position
            SelectionStart = m_intSave
            SelectionLength = 0

        End Function

        ''' <summary>
        ''' Returns the e-mail address or web link containing position StartingCarotLocation in
        ''' InputText, or an empty string. The token runs from just after the nearest ending
        ''' character at or before the position to just before the nearest one at or after it, is
        ''' trimmed, loses one leading and one trailing period, and must pass the Format's test.
        ''' EndingCharacters replaces the built-in set when given.
        ''' </summary>
        Public Function ParseText(ByVal Format As Format, ByVal InputText As String, ByVal StartingCarotLocation As Integer, ByVal EndingCharacters() As Char) As String

            Dim m_chrEndingCharacters As Char()

            If EndingCharacters Is Nothing Then
                Select Case Format
                    Case Format.Email
                        ' Multi-character entries such as the newline strings become their first
                        ' character when converted to Char. Compared with the URL set, '/' and '!'
                        ' also end an address, while '@' ends only a link.
                        m_chrEndingCharacters = New Char() {"/", "\", "[", "]", ";", "*", "#", "!", "$", "%", "^", "&", "<", ">", ")", "(", " ", """", Environment.NewLine, vbCr, vbCrLf, Convert.ToChar(13), ControlChars.Lf}
                    Case Format.URL
                        m_chrEndingCharacters = New Char() {"#", "@", "%", "^", " ", """", Environment.NewLine, vbCr, vbCrLf, Convert.ToChar(13), ControlChars.Lf}
                End Select
            Else
                m_chrEndingCharacters = EndingCharacters
            End If

            Dim m_intStartIndex As Integer = 0
            Dim m_intEndIndex As Integer = 0

            ' Positions 0 and 1, and texts shorter than two characters, always give an empty
            ' string.
            If StartingCarotLocation > 1 And InputText.Length > 1 Then

                Dim m_blnStartFound As Boolean = False
                ' Scans left from the position itself; if no ending character is met, the token
                ' starts at 0.
                For objStartingIndex As Integer = StartingCarotLocation To 0 Step -1
                    Dim objKey As Char = InputText(objStartingIndex)
                    For Each objSeperator As Char In m_chrEndingCharacters
                        If objKey = objSeperator Then
                            m_intStartIndex = objStartingIndex + 1
                            m_blnStartFound = True
                            Exit For
                        End If
                    Next
                    If m_blnStartFound Then Exit For
                Next

                Dim m_blnEndFound As Boolean = False
                ' Also starts at the position itself: if that character is an ending character,
                ' both scans stop on it, start becomes one past end, and the result is empty.
                For objEndIndex As Integer = StartingCarotLocation To InputText.Length - 1
                    Dim objKey As Char = InputText(objEndIndex)
                    For Each objSeperator As Char In m_chrEndingCharacters
                        If objKey = objSeperator Then
                            m_intEndIndex = objEndIndex
                            m_blnEndFound = True
                            Exit For
                        End If
                    Next
                    If m_blnEndFound Then Exit For
                Next

                ' No ending character to the right, so the token runs to the end of the text; an
                ' end of 0 can mean nothing else, since the scan begins above 1.
                If m_intEndIndex = 0 Then
                    m_intEndIndex = InputText.Length
                End If

                If m_intEndIndex > 0 And m_intStartIndex < m_intEndIndex Then
                    Dim m_strText As String = InputText.Substring(m_intStartIndex, m_intEndIndex - m_intStartIndex).Trim

                    If m_strText = Nothing Then Return ""
                    If m_strText.Length <= 0 Then Return ""

                    If m_strText(m_strText.Length - 1) = "." Then
                        m_strText = m_strText.Remove(m_strText.Length - 1)
                    End If

                    If m_strText.Length > 0 Then
                        If m_strText(0) = "." Then
                            m_strText = m_strText.Remove(0, 1)
                        End If
                    End If

                    Select Case Format
                        Case Format.Email
                            Dim m_intAt As Integer = m_strText.IndexOf("@")
                            If m_intAt > -1 Then
                                If m_intAt > 1 And m_intAt < m_strText.Length - 1 Then
                                    If m_strText.Contains(".") Then
                                        Return m_strText
                                    End If
                                End If
                            End If
                        Case Format.URL
                            ' One '?' and then one '!' are stripped from each end before the
                            ' prefix test.
                            Dim m_punctuation As Char() = New Char() {"?", "!"c}
                            For Each m_strChar As Char In m_punctuation
                                If m_strText.Length > 0 AndAlso m_strText(m_strText.Length - 1) = m_strChar Then
                                    m_strText = m_strText.Remove(m_strText.Length - 1)
                                End If
                                If m_strText.Length > 0 AndAlso m_strText(0) = m_strChar Then
                                    m_strText = m_strText.Remove(0, 1)
                                End If
                            Next m_strChar
                            If m_strText.IndexOf("www", 0) = 0 Then
                                Return m_strText
                            ElseIf m_strText.IndexOf("http:", 0) = 0 Then
                                Return m_strText
                            Else
                                Return ""
                            End If
                        Case Format.Other
                    End Select
                    ' Reached by Format.Other and by an e-mail candidate that fails its test.
                    Return ""
                End If
            Else
                Return ""
            End If
            Return ""
        End Function
#End Region

#Region " Menus "
        Private Sub SpellCheckTextBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick

        End Sub
        ''' <summary>
        ''' Handles MouseUp despite its name. On a right-button release it builds a new menu: e-mail
        ''' items, a link item, Cut/Copy/Paste, then suggestions and Learn Word for the letter run
        ''' under the pointer. Other buttons show nothing.
        ''' </summary>
        Private Sub SpellCheckTextBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
            If Me.SpellCheck Then
                Dim m_ContextMenuStrip As ContextMenuStrip = Nothing
                Dim m_strSelectedWord As String = Me.SelectedText
                Dim m_strParentText As String = Me.Text
                Dim ShowMenu As Boolean = False
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    '-- ADD USER
                    Dim m_strEmailAddUser As String = Me.ParseText(Format.Email, m_strParentText, Me.GetCharIndexFromPosition(New System.Drawing.Point(e.X, e.Y)), Nothing)
                    If m_strEmailAddUser <> "" Then
                        ' Each group adds a separator only when the menu already has items, so no
                        ' menu begins with one.
                        If m_ContextMenuStrip Is Nothing Then
                            m_ContextMenuStrip = New ContextMenuStrip
                        Else
                            Dim m_ToolStripSeparator As New ToolStripSeparator
                            m_ContextMenuStrip.Items.Add(m_ToolStripSeparator)
                        End If
                        Dim m_ToolStripMenuItemEmailAddUser As New ToolStripMenuItem("Add " & m_strEmailAddUser & " to Users", Nothing, AddressOf MenuAddUser)
                        ' The address is attached to both items so their handlers raise the shared
                        ' events with it.
                        m_ToolStripMenuItemEmailAddUser.Tag = m_strEmailAddUser
                        m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemEmailAddUser)
                        Dim m_ToolStripMenuItemEmailSendEmail As New ToolStripMenuItem("Send Email", Nothing, AddressOf MenuSendEmail)
                        m_ToolStripMenuItemEmailSendEmail.Tag = m_strEmailAddUser
                        m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemEmailSendEmail)
                        ShowMenu = True
                    End If
                    '-- NAVIGATE TO
                    Dim m_strUrlNavigateTo As String = Me.ParseText(Format.URL, m_strParentText, Me.GetCharIndexFromPosition(New System.Drawing.Point(e.X, e.Y)), Nothing)
                    If m_strUrlNavigateTo <> "" Then
                        If m_ContextMenuStrip Is Nothing Then
                            m_ContextMenuStrip = New ContextMenuStrip
                        Else
                            Dim m_ToolStripSeparator As New ToolStripSeparator
                            m_ContextMenuStrip.Items.Add(m_ToolStripSeparator)
                        End If
                        Dim m_ToolStripMenuItemNavigateTo As New ToolStripMenuItem("Navigate to " & m_strUrlNavigateTo, Nothing, AddressOf MenuNavigateToUrl)
                        m_ToolStripMenuItemNavigateTo.Tag = m_strUrlNavigateTo
                        m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemNavigateTo)
                        ShowMenu = True
                    End If
                    '-- REMOVE WORD

                    If ShowMenu Then
                    End If

                    ' The clipboard group is always added, so every right-click with spell
                    ' checking on shows a menu.
                    If m_ContextMenuStrip Is Nothing Then
                        m_ContextMenuStrip = New ContextMenuStrip
                    Else
                        Dim m_ToolStripSeparator As New ToolStripSeparator
                        m_ContextMenuStrip.Items.Add(m_ToolStripSeparator)
                    End If

                    Dim m_ToolStripMenuItemCut As New ToolStripMenuItem("Cut", Nothing, AddressOf MenuCut)
                    Dim m_ToolStripMenuItemCopy As New ToolStripMenuItem("Copy", Nothing, AddressOf MenuCopy)
                    Dim m_ToolStripMenuItemPaste As New ToolStripMenuItem("Paste", Nothing, AddressOf MenuPaste)

                    m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemCut)
                    m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemCopy)
                    m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemPaste)

                    ' Paste stays enabled with an empty selection, since it can insert at the
                    ' caret.
                    If Me.SelectionLength = 0 Then
                        m_ToolStripMenuItemCut.Enabled = False
                        m_ToolStripMenuItemCopy.Enabled = False
                    End If

                    ' Any exception here, such as from a missing dictionary file, is dropped and
                    ' the menu shows whatever was added before it.
                    Try
                        Dim intCurrentSelection As Integer = Me.GetCharIndexFromPosition(New System.Drawing.Point(e.X, e.Y))
                        Dim intEndOfWord As Integer = Me.Text.Length - 1

                        ' The forward scan stops before the next space, or at the last character
                        ' when no space follows.
                        If Me.Text.IndexOf(" ", intCurrentSelection) <> -1 Then
                            intEndOfWord = Me.Text.IndexOf(" ", intCurrentSelection) - 1
                        End If

                        Dim m_intKeyStart As Integer = intCurrentSelection
                        Dim m_intKeyEnd As Integer = intCurrentSelection

                        '-- Parse Chars Before
                        For FoundChar As Integer = intCurrentSelection To 0 Step -1
                            ' Walks left from the clicked character while letters continue; a
                            ' non-letter under the pointer leaves start and end on it, giving a
                            ' one-character word.
                            Dim CurrentKey As Char = Me.Text(FoundChar)
                            If Char.IsLetter(CurrentKey) Then
                                m_intKeyStart = FoundChar
                            Else
                                Exit For
                            End If
                        Next
                        '-- Parse Chars After
                        For FoundChar As Integer = intCurrentSelection To intEndOfWord
                            ' Walks right over letters up to that bound. E.g. 'the qick' clicked
                            ' at index 6 gives start 4, end 7 and the word 'qick'.
                            Dim CurrentKey As Char = Me.Text(FoundChar)
                            If Char.IsLetter(CurrentKey) Then
                                m_intKeyEnd = FoundChar
                            Else
                                Exit For
                            End If
                        Next

                        '-- Get Whole Word
                        Dim m_strWord As String = Me.Text.Substring(m_intKeyStart, m_intKeyEnd - m_intKeyStart + 1)

                        If m_strWord.Length > 0 Then

                            ' Loaded from en_US.aff and en_US.dic in the application folder on
                            ' each right-click, with the personal word list as when typing, so
                            ' only a word that typing marks is offered for correction.
                            Using spell = New Hunspell(Application.StartupPath & "\en_US.aff", Application.StartupPath & "\en_US.dic")
                                AddCustomWordsToPresentDictionary(spell)
                                Dim suggestions = spell.Suggest(m_strWord)
                                ' Suggestions appear only for a word the dictionary rejects and
                                ' for which it offers alternatives; a rejected word with no
                                ' suggestions gets no Learn Word item either.
                                If suggestions.Count > 0 AndAlso Not spell.Spell(m_strWord) Then
                                    m_ContextMenuStrip.Items.Add(New ToolStripSeparator())
                                    For Each suggestion As String In suggestions
                                        Dim m_ToolStripMenuItem As ToolStripMenuItem = New ToolStripMenuItem()
                                        m_ToolStripMenuItem.Name = suggestion
                                        m_ToolStripMenuItem.Text = m_ToolStripMenuItem.Name
                                        ' Stored as {end, start}, the order both click handlers
                                        ' read back.
                                        m_ToolStripMenuItem.Tag = New Integer() {m_intKeyEnd, m_intKeyStart}
                                        AddHandler m_ToolStripMenuItem.Click, AddressOf ToolStripMenuItem_Click
                                        m_ContextMenuStrip.Items.Add(m_ToolStripMenuItem)
                                    Next
                                    m_ContextMenuStrip.Items.Add(New ToolStripSeparator())
                                    Dim m_ToolStripMenuItemLeearn As New ToolStripMenuItem()
                                    m_ToolStripMenuItemLeearn.Name = "Learn"
                                    m_ToolStripMenuItemLeearn.Text = "Learn Word"
                                    m_ToolStripMenuItemLeearn.Tag = New Integer() {m_intKeyEnd, m_intKeyStart}
                                    AddHandler m_ToolStripMenuItemLeearn.Click, AddressOf ToolStripMenuLearn_Click
                                    m_ContextMenuStrip.Items.Add(m_ToolStripMenuItemLeearn)
                                End If
                            End Using
                        End If
                    Catch ex As Exception

                    End Try

                End If
                ' Show does not wait for a choice; the chosen item's handler runs later through
                ' its Click handler.
                If Not m_ContextMenuStrip Is Nothing Then
                    m_ContextMenuStrip.Show(Me, New System.Drawing.Point(e.X, e.Y))
                    m_ContextMenuStrip = Nothing
                End If
            End If

        End Sub
#End Region

#Region " MS Office's Way "
        Private Sub SpellCheckTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        End Sub
#End Region

#Region " Select Highlight Color Text "
        Private Function IsWrongWord(ByVal m_strWord As String) As Boolean

        End Function
#End Region

#Region " Revert Word "

        Public Sub RevertWordsToOriginalFormat()
        End Sub

#End Region

#Region " Select Highlight Color Background "

        ''' <summary>
        ''' Write-only. Gives the selected text a background colour by rewriting SelectedRtf: the
        ''' colour is added to the selection's colour table and replaces every \highlight in it. An
        ''' empty selection is left untouched. Mono's RichTextBox reads no \highlight and adds a
        ''' paragraph mark on each SelectedRtf write, so there the colour is set directly.
        ''' </summary>
        Public WriteOnly Property SelectionHighlight() As System.Drawing.Color
            Set(ByVal value As System.Drawing.Color)
                If SelectedText Is Nothing Then Return
                If SelectedText = "" Then Return
                If Type.GetType("Mono.Runtime") IsNot Nothing Then
                    SelectionBackColor = value
                    Return
                End If
                Dim NewRTF As New StringBuilder
                Dim Colortbl As String
                Dim SasStr As String
                Dim Marker As Integer
                Dim N As Integer
                Dim I As Integer
                Dim K As Integer
                Dim Newcolnum As Integer
                Dim OldRTF As String
                Dim Skip As Integer

                ' The selection's RTF is rebuilt in three pieces: the header up to the end of the
                ' font table, a colour table with the new colour appended, and the body with every
                ' \highlight control word removed behind one new \highlight.
                OldRTF = SelectedRtf

                Skip = 0

                ' 1-based position of the first '}}', taken as the end of the font table; Mid and
                ' InStr count from 1 throughout.
                Marker = InStr(1, OldRTF, "}}", CompareMethod.Binary)

                NewRTF.Append(Mid(OldRTF, 1, Marker + 1))

                ' Searches for a colour table after the font table.
                N = InStr(Marker, OldRTF, "{\colortbl", CompareMethod.Binary)
                ' No colour table: one is started with the empty auto entry ';', so the new colour
                ' becomes entry 1 and the body begins right after '}}'.
                If (N = 0) Then
                    NewRTF.Append("{\colortbl ;")
                    N = Marker
                    Skip = 1
                Else
                    ' N ends up on the character before the table's closing brace.
                    N = InStr(N, OldRTF, "}", CompareMethod.Binary)
                    N -= 1

                    ' Copies from just after '}}' up to that brace, so the table is taken to
                    ' follow the font table directly.
                    Colortbl = Mid(OldRTF, Marker + 2, N - Marker - 1)
                    ' Each ';' ends one entry, the leading auto entry included, so the count is
                    ' the index the appended colour will get: '{\colortbl ;\red255\green0\blue0;'
                    ' has two, making the new colour entry 2.
                    For I = 1 To Colortbl.Length()
                        If (Mid(Colortbl, I, 1) = ";") Then
                            Skip += 1
                        End If
                    Next


                    NewRTF.Append(Colortbl)
                End If
                ' Appends the colour's channels, e.g. '\red255\green255\blue0;' for yellow, then
                ' closes the table.
                NewRTF.Append("\red" + Trim(value.R.ToString()))
                NewRTF.Append("\green" + Trim(value.G.ToString()))
                NewRTF.Append("\blue" + Trim(value.B.ToString()))
                NewRTF.Append(";")
                NewRTF.Append("}")
                ' Set once at the start of the body, pointing at the appended entry.
                NewRTF.Append("\highlight" + Trim(Skip.ToString()))

                ' Body: everything after the original table's closing brace, or after '}}' when
                ' there was no table.
                SasStr = Mid(OldRTF, N + 2, OldRTF.Length() - N - 1)
                Newcolnum = 1

                Do
                    ' Copies the body piece by piece, cutting out each \highlight with its number
                    ' and one trailing space, so only the new index applies.
                    K = InStr(Newcolnum, SasStr, "\highlight", CompareMethod.Binary)
                    If (K = 0) Then
                        ' No more control words: the remaining body is copied without its final
                        ' character.
                        NewRTF.Append(Mid(SasStr, Newcolnum, SasStr.Length() - Newcolnum))
                        Exit Do
                    Else
                        ' Marker moves from the 't' of '\highlight' over the digits. For
                        ' '\highlight3 x' it stops on the space and copying resumes at 'x'; for
                        ' '\highlight12\b' it stops on '2' and resumes at '\b'.
                        Marker = K + 9

                        Do
                            Marker += 1
                            If (Mid(SasStr, Marker + 1, 1) = " ") Then
                                Marker += 1
                                Exit Do
                            End If
                        Loop While (InStr(1, "0123456789", Mid(SasStr, Marker + 1, 1), CompareMethod.Binary) <> 0)

                        ' Keeps the text between the previous cut and this control word.
                        NewRTF.Append(Mid(SasStr, Newcolnum, K - Newcolnum))
                        Newcolnum = Marker + 1
                    End If
                Loop

                ' Writing SelectedRtf replaces the selection with the rebuilt RTF.
                SelectedRtf = NewRTF.ToString()
            End Set
        End Property

#End Region

#Region " Underline Wrong Words "

        ''' <summary>
        ''' Keeps letters only; every other character, digits included, is dropped, so "don't!"
        ''' becomes "dont".
        ''' </summary>
        Public Function RemovePunctuationFromWord(ByVal Word As String) As String
            Dim m_Sb As New StringBuilder
            For Each objKey As Char In Word
                If Not Char.IsSymbol(objKey) Then
                    If Not Char.IsPunctuation(objKey) Then
                        If Char.IsLetter(objKey) Then
                            m_Sb.Append(objKey)
                        End If
                    End If
                End If
            Next
            Return m_Sb.ToString
        End Function
        ''' <summary>
        ''' Splits at each non-letter, so consecutive non-letters give empty entries: 'Hi, you'
        ''' yields 'Hi', '', 'you'. A final run is added only when not empty.
        ''' </summary>
        Public Function SplitPunctuationFromText(ByVal Text As String) As String()
            Dim m_StringsList As New List(Of String)
            Dim m_Current As String = ""
            For Each objKey As Char In Text
                If Char.IsLetter(objKey) Then
                    m_Current &= objKey
                Else
                    '-- SEPERATOR
                    m_StringsList.Add(m_Current)
                    m_Current = ""
                End If
            Next
            If m_Current <> "" Then
                '-- SEPERATOR
                m_StringsList.Add(m_Current)
            End If
            Return m_StringsList.ToArray
        End Function
        ''' <summary>
        ''' Appends '/' and the word to en_US_custom.dic in the user's roaming application data
        ''' folder, creating the file if absent, so it reads like '/qick/teh'. Errors are discarded
        ''' and the word is then not stored.
        ''' </summary>
        Public Function AddCurrentWordToCustomDictionary(ByVal Word As String)
            Try
                Dim m_StreamWriter As New StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\en_US_custom.dic", True)
                m_StreamWriter.Write("/" & Word)
                m_StreamWriter.Close()
            Catch ex As Exception

            End Try

        End Function
        ''' <summary>
        ''' Reads that file back and adds each '/'-separated entry to the given Hunspell instance in
        ''' memory only, so learned words count for that one check; a missing file adds nothing.
        ''' </summary>
        Public Function AddCustomWordsToPresentDictionary(ByVal Nhunspell As Hunspell)
            Try
                Dim m_FilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\en_US_custom.dic"
                If File.Exists(m_FilePath) Then
                    Dim m_Stream As New StreamReader(m_FilePath)
                    Dim m_Contents As String = m_Stream.ReadToEnd
                    Dim m_Split As String() = m_Contents.Split("/"c)
                    If Not m_Split Is Nothing Then
                        If m_Split.Length > 0 Then
                            For Each m_Word As String In m_Split
                                Nhunspell.Add(m_Word)
                            Next
                        End If
                    End If
                    m_Stream.Close()
                End If
            Catch ex As Exception

            End Try
        End Function
        ''' <summary>
        ''' Reloads the dictionaries, spell-checks every letter run, highlights each misspelling in
        ''' yellow and restores the caret. Correct words are left as they are, so yellow from an
        ''' earlier pass stays until a suggestion or Learn Word resets it.
        ''' </summary>
        Public Function UnderLineWrongWords(Optional ByVal DefaultFont As Font = Nothing) As ArrayList
            Dim intCurPos As Integer = Me.SelectionStart

            ' Caret moved to the start before the scan; its old position is restored at the end.
            Me.SelectionStart = 0

            Dim objFont As Font = SelectionFont
            Dim m_intStartIndex As Integer = 0
            Using m_objHunspell As New Hunspell(Application.StartupPath & "\en_US.aff", Application.StartupPath & "\en_US.dic")

                AddCustomWordsToPresentDictionary(m_objHunspell)

                Dim m_strText As String = Me.Text
                Dim m_Array As String() = SplitPunctuationFromText(m_strText)
                Dim m_WrongWords As New ArrayList
                If Not m_Array Is Nothing Then
                    For Each m_strPart As String In m_Array
                        Dim m_strLettersOnly As String = RemovePunctuationFromWord(m_strPart)
                        ' Collected in text order, duplicates included, which the highlighting
                        ' loop follows to walk matches left to right.
                        Dim m_blnCorrectWord As Boolean = m_objHunspell.Spell(m_strLettersOnly)
                        If m_blnCorrectWord = False Then m_WrongWords.Add(m_strLettersOnly)
                    Next
                End If

                ' Words are highlighted in text order, and each search resumes after the previous match,
                ' so a repeated misspelling marks its next occurrence. IndexOf is case-sensitive and
                ' ignores word boundaries.
                For Each m_strWord As String In m_WrongWords
                    ' Find moves the selection to a whole-word match, but the selection set next
                    ' from IndexOf decides what is highlighted.
                    Find(m_strWord, m_intStartIndex, RichTextBoxFinds.WholeWord)
                    m_intStartIndex = Me.Text.IndexOf(m_strWord, m_intStartIndex)
                    If m_strWord(m_strWord.Length - 1) = "." Then
                        Me.SelectionStart = m_intStartIndex
                        Me.SelectionLength = m_strWord.Length - 1
                    Else
                        Me.SelectionStart = m_intStartIndex
                        Me.SelectionLength = m_strWord.Length
                    End If

                    Me.SelectionHighlight = Color.Yellow
                    ' The next search begins after this match.
                    m_intStartIndex += m_strWord.Length
                Next

                ' Only SelectionStart comes back; any previous selection length is lost.
                Me.SelectionStart = intCurPos
                Me.SelectionLength = 0


            End Using

        End Function
        ''' <summary>
        ''' Any exception ends the pass silently; highlights already applied stay, and the caret may
        ''' be left where the loop stopped.
        ''' </summary>
        Public Sub SpellChecking()
            Try
                UnderLineWrongWords()
            Catch ex As Exception
            End Try
        End Sub

#End Region

    End Class
End Namespace
