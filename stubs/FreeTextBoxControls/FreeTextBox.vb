' Stand-in for the FreeTextBox rich-text editor control (FreeTextBoxControls.FreeTextBox): only the
' members the web client calls. It is a multi-line text box; its text is posted as typed (HTML
' included), and the toolbar settings have no toolbar to act on.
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
    End Class
End Namespace
