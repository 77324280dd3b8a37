Imports FendeTix.DranoTro.Components

''' <summary>
''' The attachments of a knowledge base article: a list of file names, and View, which sends the
''' selected file from the server. The article page sets the attachments on every request.
''' </summary>
Public Class ctrlAttachments
    Inherits System.Web.UI.UserControl

    Protected WithEvents lstAttachments As System.Web.UI.WebControls.ListBox
    Protected WithEvents btnView As System.Web.UI.WebControls.Button

    Private xCurrentObjectType As TheObjectType
    Public Property CurrentObjectType() As TheObjectType
        Get
            Return xCurrentObjectType
        End Get
        Set(ByVal Value As TheObjectType)
            xCurrentObjectType = Value
        End Set
    End Property

    Private xCurrentAttachments As New AttachmentCollection
    Public Property CurrentAttachments() As AttachmentCollection
        Get
            Return xCurrentAttachments
        End Get
        Set(ByVal Value As AttachmentCollection)
            xCurrentAttachments = Value
            lstAttachments.Items.Clear()
            For Each Item As Attachment In Value
                lstAttachments.Items.Add(Item.Attachment_FileName)
            Next
        End Set
    End Property

    ''' <summary>The list only views; there is nothing to add or remove here.</summary>
    Public Sub DisableAttachmentOptions()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If lstAttachments.SelectedIndex = -1 Then Exit Sub
        Dim Item As Attachment = CurrentAttachments(lstAttachments.SelectedIndex)
        Dim buffer As Byte() = dtMain.CurrentService.Attachment_RetrieveData(dtFunctions.GetSerializedClass(Item, GetType(Attachment)))
        If buffer Is Nothing Then
            Page.RegisterStartupScript("alertScript", "<script language='javascript'>alert(""The specified attachment file could not be located on the DranoTro Server."");</script>")
        Else
            Response.Clear()
            Response.ContentType = "application/octet-stream"
            Response.AppendHeader("Content-Disposition", "attachment; filename=""" & Item.Attachment_FileName & """")
            Response.OutputStream.Write(buffer, 0, buffer.Length)
            Response.End()
        End If
    End Sub
End Class
