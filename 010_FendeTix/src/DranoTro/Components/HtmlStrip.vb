Imports System.Text.RegularExpressions

Namespace DranoTro.Components

''' <summary>
''' Plain text of an HTML fragment, for comparing memo fields by their text.
''' </summary>
Public Class HtmlStrip

    Public Shared Function StripHTML(ByVal HTML As String) As String
        If HTML Is Nothing Then Return Nothing
        Dim Text As String = Regex.Replace(HTML, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Text = Regex.Replace(Text, "<br\s*/?>|</p>", vbCrLf, RegexOptions.IgnoreCase)
        Text = Regex.Replace(Text, "<[^>]*>", "")
        Return System.Web.HttpUtility.HtmlDecode(Text).Trim
    End Function

End Class

End Namespace
