Partial Public Class ConfigureNotificationControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Fill the command panel with DraderelWebLabel controls containing content field references for this notification type
    Public Sub RenderCommandTextItems()

        ' Clearing first lets repeated calls rebuild the list instead of appending duplicates.
        Dim oldControls(Me.pnlCommandText.Controls.Count - 1) As Control
        Me.pnlCommandText.Controls.CopyTo(oldControls, 0)
        Me.pnlCommandText.Controls.Clear()
        For Each oldControl As Control In oldControls
            oldControl.Dispose()
        Next
        Me.pnlCommandText.SuspendLayout()
        Dim d As DranoTro.Components.Fields.FieldDefinition
        For Each d In FendeTix.DranoTro.Components.FieldManagement.CachedObjects

            ' Only fields with this policy are listed.
            If d.Field_DefinitionQueryPolicy.IsPolicy(FendeTix.DranoTro.Components.Fields.FieldQueryPolicy.NotificationTagSubstitution) Then

                'Add a cmat reference label
                Dim cmatLabel As New MagnoWebLabel
                ' A reference name of Total is shown as [Total].
                cmatLabel.LinkText = String.Concat("[", d.Field_ReferenceName, "]")
                ' Top-docked controls stack in reverse add order, so the last field added shows
                ' first.
                cmatLabel.Dock = DockStyle.Top
                Me.pnlCommandText.Controls.Add(cmatLabel)
            End If

        Next
        Me.pnlCommandText.ResumeLayout()
        Application.DoEvents()

    End Sub

    Private Sub ConfigureNotificationControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RenderCommandTextItems()

    End Sub
End Class
