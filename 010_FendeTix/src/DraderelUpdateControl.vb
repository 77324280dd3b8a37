''' <summary>
''' One available update in the update window: a check box (chkTitle) titled with the update, which
''' chooses whether it is downloaded.
''' </summary>
Public Class DraderelUpdateControl
    Inherits UserControl

    Public WithEvents chkTitle As New CheckBox
    Private lblLink As New Label
    Private varCurrentUpdateItem As DranoTro.Components.UpdateItem

    Public Sub New()
        chkTitle.Dock = DockStyle.Top
        chkTitle.Checked = True
        chkTitle.Font = New Font(Me.Font, FontStyle.Bold)
        lblLink.Dock = DockStyle.Top
        lblLink.ForeColor = SystemColors.GrayText
        Me.Controls.Add(lblLink)
        Me.Controls.Add(chkTitle)
    End Sub

    Public Property CurrentUpdateItem() As DranoTro.Components.UpdateItem
        Get
            Return varCurrentUpdateItem
        End Get
        Set(ByVal value As DranoTro.Components.UpdateItem)
            varCurrentUpdateItem = value
            chkTitle.Text = value.Update_Title
            lblLink.Text = value.Update_DownloadURL
        End Set
    End Property

End Class
