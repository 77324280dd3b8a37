''' <summary>
''' A user control that keeps a per-session list of attachment objects, shows their file names in a
''' list box, and lets the user add, download or remove them. The ArrayList under the session key
''' "CurrentAttachments" holds the attachments across postbacks. Page_Load moves any upload waiting
''' in dtMain.CurrentUploadedAttachment into that list and then redraws the box. View and Remove
''' match the selected text against Attachment_FileName, so a file name stands for its attachment.
''' </summary>
Public Class ctrlWorkOrderAttachments
    Inherits System.Web.UI.UserControl

    Protected WithEvents lstAttachments As System.Web.UI.WebControls.ListBox
    Protected WithEvents btnRemove As System.Web.UI.WebControls.Button
    Protected WithEvents btnView As System.Web.UI.WebControls.Button

    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents btnAdd As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Only Add and Remove are turned off; btnView stays usable, so files can still be downloaded.
    ''' </summary>
    Public Sub DisableAttachmentOptions()

        btnAdd.Disabled = True
        btnRemove.Enabled = False

    End Sub

    ''' <summary>
    ''' The getter creates an empty list on first use, so callers never get Nothing. The setter
    ''' replaces the whole list and redraws the box at once.
    ''' </summary>
    Public Property CurrentAttachments() As System.Collections.ArrayList
        Get

            If Session("CurrentAttachments") Is Nothing Then
                Session("CurrentAttachments") = New System.Collections.ArrayList
            End If

            Return Session("CurrentAttachments")

        End Get
        Set(ByVal Value As System.Collections.ArrayList)
            Session("CurrentAttachments") = Value
            RenderAttachments()
        End Set
    End Property


    Public Sub RenderAttachments()
        ' The box is rebuilt from scratch, so its items follow the session list in order. Two
        ' attachments with the same name give two identical entries.
        lstAttachments.Items.Clear()
        Dim LastAttachment As FendeTix.DranoTro.Components.Attachment
        For Each LastAttachment In CurrentAttachments
            lstAttachments.Items.Add(LastAttachment.Attachment_FileName)
        Next
    End Sub


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lstAttachments.Attributes("STYLE") = "WIDTH: 100%"
        lstAttachments.Attributes("STYLE") &= "; HEIGHT: 125px"

        ' btnAdd is a plain HTML input, so clicking it opens the AddAttachment.aspx popup on the
        ' client instead of posting back. No handler is wired to btnAdd_Click.
        btnAdd.Attributes.Add("onclick", "openPopup('AddAttachment.aspx', 350,200);")

        ' A waiting upload is appended once and then cleared, so later page loads don't add it
        ' again.
        If dtMain.CurrentUploadedAttachment Is Nothing = False Then

            CurrentAttachments.Add(dtMain.CurrentUploadedAttachment)
            dtMain.CurrentUploadedAttachment = Nothing
        End If

        RenderAttachments()
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click


        If lstAttachments.SelectedIndex <> -1 Then

            Try

                Dim strSelectedAttachment As String = lstAttachments.SelectedItem.Text

                Dim LastAttachment As FendeTix.DranoTro.Components.Attachment
                For Each LastAttachment In CurrentAttachments
                    ' With duplicate names, every matching attachment is fetched in turn.
                    If LastAttachment.Attachment_FileName = strSelectedAttachment Then

                        ' The file is fetched by Attachment_GUID; the name is only used to find
                        ' the attachment.
                        Dim buffer As Byte() = dtMain.CurrentService.Attachment_GetFile(LastAttachment.Attachment_GUID)

                        If buffer Is Nothing = False Then

                            ' Clear drops the page markup already buffered, so the response
                            ' carries only the file bytes under a generic binary type.
                            Response.Clear()
                            Response.ContentType = "application/octet-stream"
                            Response.OutputStream.Write(buffer, 0, buffer.Length)
                            Response.AppendHeader("Content-Disposition", "attachment; filename=""" & LastAttachment.Attachment_FileName & """")
                            Response.End()

                        Else

                            Page.RegisterStartupScript("alertScript", "<script language='javascript'>alert(""The specified attachment file could not be located on the DranoTro Server."");</script>")
                        End If


                    End If
                Next

            Catch ex As Exception

                ' Any exception, not only a missing file, shows this same alert.
                Page.RegisterStartupScript("alertScript", "<script language='javascript'>alert(""The specified attachment file could not be located on the DranoTro Server."");</script>")


            End Try

        End If


    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        If lstAttachments.SelectedIndex <> -1 Then

            Dim strSelectedAttachment As String = lstAttachments.SelectedItem.Text

            Dim LastAttachment As FendeTix.DranoTro.Components.Attachment
            For Each LastAttachment In CurrentAttachments
                If LastAttachment.Attachment_FileName = strSelectedAttachment Then
                    ' The item is removed from both the box and the session list. Exit Sub is
                    ' needed here: changing the ArrayList inside For Each would make the next step
                    ' of the loop throw.
                    lstAttachments.Items.Remove(lstAttachments.SelectedItem)
                    CurrentAttachments.Remove(LastAttachment)
                    Exit Sub
                End If
            Next

        End If

    End Sub
End Class
