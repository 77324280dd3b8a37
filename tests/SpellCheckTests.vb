Imports System.Collections
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit
Imports VelvoTia.DranoTro.Components

''' <summary>
''' 003's spell-check box on a form under Xvfb (DISPLAY=:99), with the dictionary that the tests'
''' build copies beside the runner; the personal word list goes to a private application-data folder.
''' </summary>
Public Class SpellCheckTests
    Implements IDisposable

    Private ReadOnly m_Form As New Form()
    Private ReadOnly m_AppData As String = Path.Combine(Path.GetTempPath(), "spellcheck-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly m_OldAppData As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    ''' <summary>The box, with the user's hand: typing a word's end and right-clicking a character.</summary>
    Private Class HandBox : Inherits SpellCheckTextBox
        Public Sub TypeWordEnd()
            OnKeyUp(New KeyEventArgs(Keys.Space))
        End Sub
        Public Function RightClick(ByVal CharIndex As Integer) As ContextMenuStrip
            Dim p As Point = GetPositionFromCharIndex(CharIndex)
            OnMouseUp(New MouseEventArgs(MouseButtons.Right, 1, p.X + 2, p.Y + 2, 0))
            ' The box keeps no reference to the menu it shows: Mono's ToolStripManager lists it.
            Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IEnumerable)
            For Each strip As WeakReference In strips
                Dim menu = TryCast(strip.Target, ContextMenuStrip)
                If menu IsNot Nothing AndAlso menu.Visible Then RightClick = menu
            Next
        End Function
        ''' <summary>
        ''' Each range selected, as "start+length": the box selects each word that it marks. Mono
        ''' keeps one SelectionBackColor for the whole box and paints none, so the ranges show
        ''' which words were marked.
        ''' </summary>
        Public ReadOnly Selections As New List(Of String)
        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If SelectionLength > 0 Then Selections.Add(SelectionStart & "+" & SelectionLength)
        End Sub
    End Class

    Public Sub New()
        Directory.CreateDirectory(m_AppData)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", m_AppData)
        m_Form.Show()
    End Sub

    Private Function NewBox(ByVal Text As String) As HandBox
        Dim box As New HandBox() With {.Width = 600}
        m_Form.Controls.Add(box)
        box.Text = Text
        Return box
    End Function

    Private Shared Sub Click(ByVal Menu As ContextMenuStrip, ByVal ItemText As String)
        Menu.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = ItemText).PerformClick()
        Menu.Close()
    End Sub

    <Fact>
    Public Sub MisspeltWordsAreMarkedWhenAWordIsTyped()
        Dim box = NewBox("helo, world helo ")
        box.TypeWordEnd()
        Assert.Equal(Color.Yellow, box.SelectionBackColor)
        Assert.Equal({"0+4", "12+4"}, New SortedSet(Of String)(box.Selections))
        Assert.Equal("helo, world helo ", box.Text)
        Assert.Equal(0, box.SelectionLength)
    End Sub

    <Fact>
    Public Sub AWordPastTheFirst32767CharactersIsMarked()
        Dim box = NewBox(String.Concat(Enumerable.Repeat("the ", 8200)) & "helo ")
        box.SpellChecking()
        Assert.Equal(Color.Yellow, box.SelectionBackColor)
        Assert.Equal(0, box.SelectionLength)
    End Sub

    <Fact>
    Public Sub ASuggestionFromTheMenuReplacesTheWord()
        Dim box = NewBox("I sent helo today")
        box.TypeWordEnd()
        Click(box.RightClick(8), "hello")
        Assert.Equal("I sent hello today", box.Text)
        Assert.Equal(SystemColors.Window, box.SelectionBackColor)
    End Sub

    <Fact>
    Public Sub ALearntWordIsKeptForTheNextStart()
        Click(NewBox("wrld").RightClick(1), "Learn Word")
        Dim box = NewBox("wrld ")
        box.SpellChecking()
        Assert.Empty(box.Selections)
        Assert.DoesNotContain("Learn Word", box.RightClick(1).Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub TheEmailEntriesRaiseTheSharedEvents()
        Dim added As String = Nothing, sent As String = Nothing
        Dim onAdd As SpellCheckTextBox.EmailAddUserEventHandler = Sub(a) added = a
        Dim onSend As SpellCheckTextBox.EmailSendEmailEventHandler = Sub(a) sent = a
        AddHandler SpellCheckTextBox.EmailAddUser, onAdd
        AddHandler SpellCheckTextBox.EmailSendEmail, onSend
        Try
            Dim box = NewBox("Write to john.doe@example.com today")
            Click(box.RightClick(12), "Add john.doe@example.com to Users")
            Click(box.RightClick(12), "Send Email")
        Finally
            RemoveHandler SpellCheckTextBox.EmailAddUser, onAdd
            RemoveHandler SpellCheckTextBox.EmailSendEmail, onSend
        End Try
        Assert.Equal("john.doe@example.com", added)
        Assert.Equal("john.doe@example.com", sent)
    End Sub

    <Fact>
    Public Sub ThemeEnabledFollowsThemeActive()
        Const Key As String = "Software\Microsoft\Windows\CurrentVersion\ThemeManager"
        Dim themes = Registry.CurrentUser.CreateSubKey(Key)
        Dim old = themes.GetValue("ThemeActive")
        Try
            themes.SetValue("ThemeActive", "1")
            Assert.True(VelvoTia.ThemeEnabled.ThemeEnabled2())
            themes.SetValue("ThemeActive", "0")
            Assert.False(VelvoTia.ThemeEnabled.ThemeEnabled2())
        Finally
            If old Is Nothing Then themes.DeleteValue("ThemeActive") Else themes.SetValue("ThemeActive", old)
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Form.Dispose()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", m_OldAppData)
        Directory.Delete(m_AppData, True)
    End Sub
End Class
