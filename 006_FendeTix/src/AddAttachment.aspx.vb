Imports FendeTix.DranoTro.Components

''' <summary>
''' The popup that the work order's attachment list opens: Upload sends the chosen file to the
''' server and leaves it in dtMain.CurrentUploadedAttachment, which the list takes when the popup
''' submits the form that opened it.
''' </summary>
Public Class AddAttachment
    Inherits System.Web.UI.Page

    Protected WithEvents txtFile As System.Web.UI.HtmlControls.HtmlInputFile
    Protected WithEvents btnUpload As System.Web.UI.WebControls.Button

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        If txtFile.PostedFile Is Nothing OrElse txtFile.PostedFile.FileName = "" Then Exit Sub
        Dim FileName As String = IO.Path.GetFileName(txtFile.PostedFile.FileName)
        Dim Item As New Attachment(IO.Path.GetFileNameWithoutExtension(FileName), IO.Path.GetExtension(FileName), Nothing)
        Item.Attachment_ObjectType = TheObjectType.WorkOrder
        Item.Attachment_ByteData = New Byte(txtFile.PostedFile.ContentLength - 1) {}
        txtFile.PostedFile.InputStream.Read(Item.Attachment_ByteData, 0, Item.Attachment_ByteData.Length)
        Dim xResponse As DranoTro.Components.Response = DranoTro.Components.Response.FromSerializedArray(dtMain.CurrentService.Attachment_Upload(dtFunctions.GetSerializedClass(Item, GetType(Attachment))), GetType(Attachment))
        If xResponse.Response = TheRequestResponse.True Then
            Item.Attachment_GUID = xResponse.ReturnGUID
            Item.Attachment_ByteData = Nothing
            dtMain.CurrentUploadedAttachment = Item
            Page.RegisterStartupScript("close", "<script language='javascript'>opener.document.forms[0].submit();self.close();</script>")
        Else
            Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & xResponse.ToErrorMessage & Chr(34) & ");</script>")
        End If
    End Sub
End Class
