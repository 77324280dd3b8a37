' Fetches the current user's bulletins through BulletinManagement and adds one ctrlBulletin child
' control to tdBulletins for each row returned. Every path that yields nothing to show adds a
' ctrlSearchNoResults control in place of the list: an unsuccessful response, a null or empty
' result array, or an exception.
Imports FendeTix.DranoTro.Components

Public Class ctrlBulletins
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim xDA As Response = BulletinManagement.Bulletin_GetAllSpecific(dtMain.CurrentUser.User_Name)
            If xDA.Response = TheRequestResponse.True Then
                ' ReturnObject2 is expected to hold an array of rows, and each row is itself an
                ' Object() that is read by position.
                Dim xResult() As Object = CType(xDA.ReturnObject2, Object())
                Dim i As Object

                'If no results are found
                If xResult Is Nothing Then
                    tdBulletins.Controls.Add(LoadControl("ctrlSearchNoResults.ascx"))
                    Exit Sub
                End If

                For Each i In xResult
                    Dim j() As Object = CType(i, Object())
                    Dim xTable As ctrlBulletin = CType(LoadControl("ctrlBulletin.ascx"), ctrlBulletin)
                    ' The row's fourth column becomes the body text, and it is HTML-encoded before
                    ' it is handed to the child control.
                    xTable.CurrentDescription = dtFunctions.EncodeToHTML(j(3))
                    ' For example, a row with j(0)=12, j(2)="Server outage" and j(5)="High" gives
                    ' the title "Bulletin 12: Server outage (High)".
                    xTable.CurrentTitle = "Bulletin " & j(0) & ": " & j(2) & " (" & j(5) & ")"
                    tdBulletins.Controls.Add(xTable)
                Next
                ' A non-null but empty array skips the loop entirely, so the placeholder is added
                ' here instead.
                If xResult.Length = 0 Then
                    tdBulletins.Controls.Add(LoadControl("ctrlSearchNoResults.ascx"))
                End If
            Else
                tdBulletins.Controls.Add(LoadControl("ctrlSearchNoResults.ascx"))
                Exit Sub
            End If

        Catch ex As Exception
            ' Bulletins already added before a failing row stay on the page, and the placeholder
            ' is appended after them.
            tdBulletins.Controls.Add(LoadControl("ctrlSearchNoResults.ascx"))
        End Try
    End Sub

End Class
