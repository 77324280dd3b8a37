' Stands in for NHunspell's Hunspell class (not served, and it needs Windows DLLs): the members the
' spell-check box calls, handing on to the served WeCantSpell.Hunspell.
Imports WeCantSpell.Hunspell

Namespace NHunspell
    Public Class Hunspell
        Implements IDisposable

        Private m_WordList As WordList

        Public Sub New(ByVal affFile As String, ByVal dictFile As String)
            m_WordList = WordList.CreateFromFiles(dictFile, affFile)
        End Sub

        ''' <summary>
        ''' An empty word, which the box's split gives between two separators, has nothing misspelt.
        ''' </summary>
        Public Function Spell(ByVal word As String) As Boolean
            If word = "" Then Return True
            Return m_WordList.Check(word)
        End Function

        Public Function Suggest(ByVal word As String) As List(Of String)
            Return New List(Of String)(m_WordList.Suggest(word))
        End Function

        Public Function Add(ByVal word As String) As Boolean
            Return m_WordList.Add(word)
        End Function

        ''' <summary>Releases the word list; the instance is not used afterwards.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_WordList = Nothing
        End Sub

    End Class
End Namespace
