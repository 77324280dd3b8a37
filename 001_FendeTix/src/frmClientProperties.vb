Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.RemoteAccess.Service
''' <summary>Shows what the server knows of one connected client, found by its GUID.</summary>
Public Class frmClientProperties
    Inherits System.Windows.Forms.Form

    Public xGUID As String
    Friend WithEvents lstProperties As New ListView
    Friend WithEvents btnOK As New Button

    Public Sub New(ByVal GUID As String)
        MyBase.New()
        xGUID = GUID
        Me.Text = "Client Properties"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(380, 300)
        lstProperties.View = View.Details
        lstProperties.Columns.Add("Property", 140)
        lstProperties.Columns.Add("Value", 210)
        lstProperties.SetBounds(12, 12, 356, 245)
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(293, 265, 75, 23)
        Me.Controls.AddRange(New Control() {lstProperties, btnOK})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
    End Sub

    Private Sub frmClientProperties_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim xProperties As ClientProperties = modService.Server_GetClientInformation(xGUID)
        If xProperties Is Nothing Then
            lstProperties.Items.Add("The client's information could not be retrieved.")
            Exit Sub
        End If
        For Each xField As Reflection.FieldInfo In GetType(ClientProperties).GetFields()
            Dim xItem As New ListViewItem(xField.Name.Replace("Client_", ""))
            xItem.SubItems.Add(CStr(xField.GetValue(xProperties)))
            lstProperties.Items.Add(xItem)
        Next
    End Sub

End Class
