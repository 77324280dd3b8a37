''' <summary>
''' Editor window for web-client fields; its size and caption come only from the designer partial.
''' </summary>
Public Class frmWebClientFieldEditor

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
