Imports FendeTix.DranoTro.Components

Namespace DranoTro.Plugins.Receiver.Accounts

    ''' <summary>
    ''' An exclusion condition of a mail account: a message whose field ("Subject", "Sender email"
    ''' or "Body") meets the operand and criteria is not converted (see PluginReceiver.IsExcluded).
    ''' </summary>
    <Serializable()> Public Class Rule
        Public RuleField As String
        Public RuleOperand As MailServer.AccountRuleOperand
        Public RuleCriteria As String = ""
    End Class

End Namespace
