' Stands in for the rich-text editing control the desktop client uses (not served): a spell-check
' box (003) whose text is read and written as plain text (TextOnly) or RTF (TextRTF).
Imports System.Drawing
Imports System.Windows.Forms

Public Class RichTextBoxControl
    Inherits VelvoTia.DranoTro.Components.SpellCheckTextBox

    Private xTextIncreaseOutput As Boolean

    ''' <summary>The font of text that carries no font of its own.</summary>
    Public Property DefaultFontInfo() As Font
        Get
            Return Me.Font
        End Get
        Set(ByVal Value As Font)
            Me.Font = Value
        End Set
    End Property

    ''' <summary>The client's forms give it a transparent colour, which a text box does not take:
    ''' it shows the window colour then.</summary>
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            If Value.A < 255 Then Value = SystemColors.Window
            MyBase.BackColor = Value
        End Set
    End Property

    Public Property TextOnly() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    ''' <summary>An RTF's last \par closes its last paragraph and adds no line, as in the control
    ''' stood in for; Mono's box would make it a line break.</summary>
    Public Property TextRTF() As String
        Get
            Return Me.Rtf
        End Get
        Set(ByVal Value As String)
            Me.Rtf = System.Text.RegularExpressions.Regex.Replace(Value, "\\par\s*}\s*$", "}")
        End Set
    End Property

    ''' <summary>Mono's box wraps the text it holds, when its window is made, at the width it was
    ''' constructed with, and takes its own width only from a later resize: text set before a tab
    ''' was laid out wrapped at about 90 pixels. It takes its width as its window is made.</summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        OnSizeChanged(e)
    End Sub

    ''' <summary>Kept as set; the client's forms set it to False.</summary>
    Public Property TextIncreaseOutput() As Boolean
        Get
            Return xTextIncreaseOutput
        End Get
        Set(ByVal Value As Boolean)
            xTextIncreaseOutput = Value
        End Set
    End Property

End Class
