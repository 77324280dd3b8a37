' Stands in for Rebex.Mail and Rebex.Mime (paid, not to be used): a received message read through
' the served MimeKit, with the parts the plug-in turns into a work order.
Imports System.IO

Namespace Rebex.Mime
    Public Class MimeMessage
        Friend Message As MimeKit.MimeMessage

        Public Sub Load(ByVal input As Stream)
            Message = MimeKit.MimeMessage.Load(input)
        End Sub
    End Class
End Namespace

Namespace Rebex.Mail
    Public Class MailMessage
        Public ReadOnly Property Subject As String
        ''' <summary>The plain-text body; empty when the message has none.</summary>
        Public ReadOnly Property BodyText As String
        Public ReadOnly Property BodyHtml As String
        Public ReadOnly Property Attachments As New List(Of Attachment)
        Public ReadOnly Property From As New List(Of MailAddress)
        Public ReadOnly Property [To] As New List(Of MailAddress)
        ''' <summary>Nothing when the message carries no Date header.</summary>
        Public ReadOnly Property [Date] As MailDateTime

        Public Sub New(ByVal message As Rebex.Mime.MimeMessage)
            Dim Source As MimeKit.MimeMessage = message.Message
            Subject = If(Source.Subject, "")
            BodyText = If(Source.TextBody, "")
            BodyHtml = If(Source.HtmlBody, "")
            For Each Entity As MimeKit.MimeEntity In Source.Attachments
                Attachments.Add(New Attachment(Entity))
            Next
            For Each Address As MimeKit.MailboxAddress In Source.From.Mailboxes
                From.Add(New MailAddress(Address.Address))
            Next
            For Each Address As MimeKit.MailboxAddress In Source.To.Mailboxes
                [To].Add(New MailAddress(Address.Address))
            Next
            If Source.Headers.Contains(MimeKit.HeaderId.Date) Then [Date] = New MailDateTime(Source.Date)
        End Sub

        ''' <summary>The first sender's address, which the plug-in's mail rules test.</summary>
        Public ReadOnly Property FromAddress As String
            Get
                If From.Count > 0 Then Return From(0).Address
                Return ""
            End Get
        End Property
    End Class

    Public Class MailAddress
        Public ReadOnly Property Address As String
        Friend Sub New(ByVal Address As String)
            Me.Address = Address
        End Sub
    End Class

    Public Class MailDateTime
        Public ReadOnly Property LocalTime As DateTime
        Friend Sub New(ByVal Value As DateTimeOffset)
            LocalTime = Value.LocalDateTime
        End Sub
    End Class

    Public Class Attachment
        Private ReadOnly Entity As MimeKit.MimeEntity

        Friend Sub New(ByVal Entity As MimeKit.MimeEntity)
            Me.Entity = Entity
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Dim Part As MimeKit.MimePart = TryCast(Entity, MimeKit.MimePart)
                If Part IsNot Nothing Then Return If(Part.FileName, "")
                If Entity.ContentDisposition IsNot Nothing Then Return If(Entity.ContentDisposition.FileName, "")
                Return ""
            End Get
        End Property

        ''' <summary>Writes the attachment's decoded content (an attached e-mail as it was sent) to the stream.</summary>
        Public Sub Save(ByVal output As Stream)
            Dim Part As MimeKit.MimePart = TryCast(Entity, MimeKit.MimePart)
            If Part IsNot Nothing Then
                Part.Content.DecodeTo(output)
            Else
                CType(Entity, MimeKit.MessagePart).Message.WriteTo(output)
            End If
        End Sub
    End Class
End Namespace
