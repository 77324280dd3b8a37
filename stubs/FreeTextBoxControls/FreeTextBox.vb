' Stand-in for the FreeTextBox rich-text editor control (FreeTextBoxControls.FreeTextBox): only the
' members the web client calls. It is a multi-line text box: the starting markup it is given before
' it is put on a page shows as the editor shows it with its HTML mode off, without the markup; a text
' given on the page shows as it is and is posted as typed; the toolbar settings have no toolbar to
' act on.
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace FreeTextBoxControls
    Public Enum RenderMode
        Deafult
    End Enum

    Public Class FreeTextBox
        Inherits TextBox

        Public Sub New()
            Me.TextMode = TextBoxMode.MultiLine
        End Sub

        Public Property RenderMode As RenderMode
        Public Property UseToolbarBackGroundImage As Boolean
        Public Property ToolbarBackColor As System.Drawing.Color
        Public Property EnableToolbars As Boolean
        Public Property EnableHtmlMode As Boolean
        Public Property AutoGenerateToolbarsFromString As Boolean
        Public ReadOnly Property Toolbars As New System.Collections.ArrayList

        ' A text given before the box is put on a page is the editor's own starting markup, which it
        ' shows with its tags left out and its character references read; a text given on the page,
        ' a stored value or a posted one, is the text itself.
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal Value As String)
                MyBase.Text = If(Parent Is Nothing, HttpUtility.HtmlDecode(Regex.Replace(Value, "</?[A-Za-z][^>]*>", "")), Value)
            End Set
        End Property

        ' The text area holds a line break, which browsers drop, then the encoded text without the
        ' writer's indentation, so that a browser posts the text back as it was given.
        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            RenderBeginTag(writer)
            writer.WriteLine()
            Dim Indent As Integer = writer.Indent
            writer.Indent = 0
            writer.Write(HttpUtility.HtmlEncode(Text))
            writer.Indent = Indent
            RenderEndTag(writer)
        End Sub
    End Class
End Namespace
