' Sends email through the web service layer and recognises ticket tags embedded in text.
' EmailTagging builds tags of the form "[" + prefix + reference + "]". It finds the first such tag
' in a text case-insensitively and exposes the tag and the reference inside it, and it can remove
' the tag from the text.
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components
Public Class EmailManagement
    Inherits DataManagement

#Region "   Email   "

    ''' <summary>
    ''' Returns the web service's result; any exception becomes False.
    ''' </summary>
    Public Shared Function Objects_SendEmail(ByVal Subject As String, ByVal Body As String, ByVal [To]() As String, ByVal From As String, ByVal Attachments() As Object) As Boolean
        'pass to the web service
        Try
            Return (WebServicesLayer.Services.Service.Server_SendMail(Subject, Body, [To], From, Attachments))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Class EmailTagging
        Dim LoweredText As String
        ''' <summary>
        ''' GenerateTag uses this default on an instance made with the parameterless constructor;
        ''' the parsing constructor replaces it with "[" plus the lowered TagPrefix.
        ''' </summary>
        Dim LoweredTag As String = "[dt-ticket-"

        Dim varTagString As String
        Dim varTagTicketNumber As String
        Dim varTagFound As Boolean = False
        Public ReadOnly Property TagFound() As Boolean
            Get
                Return varTagFound
            End Get
        End Property
        Public ReadOnly Property TagString() As String
            Get
                Return varTagString
            End Get
        End Property
        Public ReadOnly Property TagTicketNumber() As String
            Get
                Return varTagTicketNumber
            End Get
        End Property

        Public Function GenerateTag(ByVal ReferenceNumber As String) As String
            Return LoweredTag & ReferenceNumber & "]"
        End Function

        ''' <summary>
        ''' Parses Text with a new EmailTagging and removes the tag's span from the original text,
        ''' so the case of the rest is kept.
        ''' </summary>
        Public Function RemoveTag(ByVal Text As String, Optional ByVal TagPrefix As String = "dt-ticket-") As String
            Dim ET As New EmailTagging(Text, TagPrefix)
            If (ET.TagFound) Then
                'remove the tag
                Return (Text.Remove(Text.ToLower.IndexOf(ET.TagString), ET.TagString.Length))
            Else
                Return (Text)
            End If
        End Function

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Example: "Re: help [DT-Ticket-1042]" gives LoweredTag "[dt-ticket-", TagString
        ''' "[dt-ticket-1042]" and TagTicketNumber "1042", both in lower case. If no ] follows the
        ''' prefix, FoundPortion is empty and the second Substring gets a negative length and
        ''' throws; the Catch then leaves TagFound False.
        ''' </summary>
        Public Sub New(ByVal Text As String, Optional ByVal TagPrefix As String = "dt-ticket-")
            LoweredText = Text.ToLower
            LoweredTag = "[" & TagPrefix.ToLower
            Try
                If (LoweredText.Contains(LoweredTag)) Then
                    Dim Index As Integer = LoweredText.IndexOf(LoweredTag)
                    Dim Remainder As String = LoweredText.Substring(Index)
                    Dim FoundPortion As String = LoweredText.Substring(Index, Remainder.IndexOf("]") + 1)
                    varTagString = FoundPortion
                    varTagTicketNumber = varTagString.Substring(LoweredTag.Length, varTagString.Length - LoweredTag.Length - 1)
                    varTagFound = True
                Else
                    varTagFound = False
                End If
            Catch ex As Exception
                varTagFound = False
            End Try
        End Sub
    End Class

#End Region

End Class
End Namespace
