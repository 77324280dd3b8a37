' Shows one entry of Items at a time in the embedded MagnoControlLabel and steps through the
' entries with the left and right arrow labels, wrapping at both ends. Each click passes
' SelectedIndex by reference to GetNextIndex or GetLastIndex, which move it and return that
' entry's text for the label. Load shows the entry at SelectedIndex, so fill Items before the
' control loads.
Imports System.Threading

Public Class MagnoControlList
    Dim varItems As New ArrayList
    ReadOnly Property Items() As ArrayList
        Get
            Return varItems
        End Get
    End Property
    ''' <summary>
    ''' Blinks the label three times by swapping a bold font with Nothing, which restores the
    ''' inherited font. DoEvents forces each repaint, and the five sleeps block the UI thread for
    ''' about 500 ms.
    ''' </summary>
    Sub Flash()
        Application.DoEvents()
        MagnoControlLabel.txtLabel.Font = New Font("Tahoma", 8.5, FontStyle.Bold, GraphicsUnit.Point)
        Application.DoEvents()
        Thread.Sleep(100)
        MagnoControlLabel.txtLabel.Font = Nothing
        Application.DoEvents()
        Thread.Sleep(100)
        MagnoControlLabel.txtLabel.Font = New Font("Tahoma", 8.5, FontStyle.Bold, GraphicsUnit.Point)
        Application.DoEvents()
        Thread.Sleep(100)
        MagnoControlLabel.txtLabel.Font = Nothing
        Application.DoEvents()
        Thread.Sleep(100)
        MagnoControlLabel.txtLabel.Font = New Font("Tahoma", 8.5, FontStyle.Bold, GraphicsUnit.Point)
        Application.DoEvents()
        Thread.Sleep(100)
        MagnoControlLabel.txtLabel.Font = Nothing
        Application.DoEvents()
    End Sub
    Dim varSelectedIndex As Integer = 0
    Property SelectedIndex() As Integer
        Get
            Return varSelectedIndex
        End Get
        Set(ByVal value As Integer)
            varSelectedIndex = value
        End Set
    End Property
    Dim varComboBox As New ComboBox
    Private Sub MagnoControlList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Items.Count > 0 Then
            Me.MagnoControlLabel.LabelText = Items(SelectedIndex)
        Else
            Me.MagnoControlLabel.LabelText = ""
        End If
    End Sub

    Private Sub lblRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRight.Click
        ' Because a property is passed ByRef, Visual Basic writes the moved index back through the
        ' SelectedIndex setter after the call.
        Me.MagnoControlLabel.LabelText = Me.GetNextIndex(SelectedIndex)
    End Sub

    Private Sub lblLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLeft.Click
        Me.MagnoControlLabel.LabelText = Me.GetLastIndex(SelectedIndex)
    End Sub

    ''' <summary>
    ''' With 3 items, index 2 wraps to 0 and Items(0) is returned. An empty list returns an empty
    ''' string and keeps the index.
    ''' </summary>
    Function GetNextIndex(ByRef CurrentIndex As Integer) As String
        If Items.Count = 0 Then Return ""
        If CurrentIndex = (Items.Count - 1) Then
            CurrentIndex = 0
            Return Items(0)
        Else
            CurrentIndex += 1
            Return Items(CurrentIndex)
        End If
    End Function
    ''' <summary>
    ''' With 3 items, index 0 wraps to 2 and Items(2) is returned.
    ''' </summary>
    Function GetLastIndex(ByRef CurrentIndex As Integer) As String
        If Items.Count = 0 Then Return ""
        If CurrentIndex = 0 Then
            CurrentIndex = (Items.Count - 1)
            Return Items(Items.Count - 1)
        Else
            CurrentIndex -= 1
            Return Items(CurrentIndex)
        End If
    End Function

    Private Sub MagnoControlLabel_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class

Public Class ListItem
    Dim varText As String
    Property Text() As String
        Get
            Return varText
        End Get
        Set(ByVal value As String)
            varText = value
        End Set
    End Property
    Public Sub New(ByVal Text As String)
        Me.Text = Text
    End Sub
    Public Sub New()

    End Sub
End Class
