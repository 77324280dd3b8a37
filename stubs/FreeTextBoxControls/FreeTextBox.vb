' Stand-in for the FreeTextBox rich-text editor control (FreeTextBoxControls.FreeTextBox): only the
' members the web client calls. It is a multi-line text box that shows its text as the editor does
' with its HTML mode off, without the markup, and posts it as typed; the toolbar settings have no
' toolbar to act on.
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

        ' The text area holds a line break, which browsers drop, then the text as the editor shows it
        ' (its tags left out, its character references read), encoded, without the writer's
        ' indentation, so that a browser posts a text without markup back as it was given.
        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            RenderBeginTag(writer)
            writer.WriteLine()
            Dim Indent As Integer = writer.Indent
            writer.Indent = 0
            writer.Write(HttpUtility.HtmlEncode(HttpUtility.HtmlDecode(Regex.Replace(Text, "</?[A-Za-z][^>]*>", ""))))
            writer.Indent = Indent
            RenderEndTag(writer)
        End Sub
    End Class
End Namespace
