' Holds one mail account's settings as serializable public fields: an outgoing SMTP server with
' optional authentication, and an incoming POP3 or IMAP mailbox with its rules, message-ID cache,
' folder and conversion window. Nested enums type the choices for security, TLS, rule matching,
' account type and time frame. The class has no behaviour of its own, so callers read and write
' the fields directly.
Namespace DranoTro.Components
<Serializable()> Public Class MailServer

    Public MailSMTPServerName As String
    Public MailSMTPServer As String
    Public MailSMTPSSL As Boolean = False
    ''' <summary>
    ''' The integer default is converted implicitly, so the field starts as the string "25"; the
    ''' POP3 port further down starts as "110" in the same way.
    ''' </summary>
    Public MailSMTPPort As String = 25
    Public MailSMTPReplyAddress As String
    Public MailSMTPAuthentication As Boolean = False
    Public MailSMTPAuthenticationUsername As String
    Public MailSMTPAuthenticationPassword As String
    Public MailSMTP As Boolean = False

    Public MailMessageIDCache As New ArrayList
    Public MailRules As New ArrayList
    Public MailSMTPMessageError As String
    Public MailServer As String
    Public MailServerPort As String = 110
    Public MailUsername As String
    Public MailPassword As String
    Public MailAccountType As AccountType = AccountType.POP3
    Public MailInboxPath As String = "INBOX"
    Public MailConditionMatch As AccountConditionMatch = AccountConditionMatch.All
    Public MailDeleteMessageOffServer As Boolean = False
    Public MailRequiresSSL As Boolean = False
    Public MailEmailAddress As String = ""
    Public MailAccountName As String = ""
    Public MailConversionUnreadOnly As Boolean = False
    ''' <summary>
    ''' This is evaluated each time an instance is built, so the default is 14 days before
    ''' construction rather than a fixed date.
    ''' </summary>
    Public MailConversionDate As Date = Now.AddDays(-14)
    Public MailConversionDateTimeFrame As Boolean = False
    Public MailConversionDateTimeSelection As AccountConversionTimeFrame = AccountConversionTimeFrame.Week
    Public MailConversionDateTimeAmount As Integer = 2
    Public MailConversionDateTodays As Boolean = False
    Public MailErrorIndex As Integer = 0
    Public MailEndIndex As Integer = 0
    Public MailIncomingFolder As String = "\Work Orders\Incoming Work Orders"
    ''' <summary>
    ''' It has no initializer, so it starts at AccountSecurity.None (0).
    ''' </summary>
    Public MailSecurity As AccountSecurity
    Public MailTLSCipherSuite As AccountTLSCipherSuite = AccountTLSCipherSuite.All
    Public MailTLSProtocol As AccountTLSProtocol = AccountTLSProtocol.Any
#Region " Classes "

    Public Enum AccountSecurity
        None = 0
        Implicit = 1
        Explicit = 2
        ''' <summary>
        ''' This shares the value 2 with Explicit, so the two compare equal and a stored 2 cannot
        ''' tell them apart.
        ''' </summary>
        Secure = 2
    End Enum

    Public Enum AccountTLSProtocol
        Any = 0
        SSL = 1
        TLS = 2
        None = 3
        TLS1_1 = 4
    End Enum

    Public Enum AccountTLSCipherSuite
        All = 0
        Secure = 1
    End Enum

    Public Enum AccountConditionMatch
        All
        Any
    End Enum

    Public Enum AccountRuleOperand
        [Is]
        Isnt
        Contains
        DoesntContain
    End Enum

    Public Enum AccountType
        IMAP
        POP3
    End Enum

    Public Enum AccountConversionTimeFrame
        Day
        Week
        Month
        Year
    End Enum

#End Region

End Class
End Namespace
