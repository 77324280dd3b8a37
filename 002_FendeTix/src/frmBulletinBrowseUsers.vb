' Shows a checklist of users, with four group rows above them, and returns the checked entries as
' a BulletinUserCollection. The constructor fills the list through RetrieveUsers.
' CurrentSelectedUsers should therefore be assigned only after construction, because its setter
' can only check rows that already exist. When OK is pressed, a fresh collection is built from the
' text of each checked row.
Imports FendeTix.DranoTro.Components

Public Class frmBulletinBrowseUsers

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call


        Call RetrieveUsers()

    End Sub

#Region " Property Procedures "

    Private xCurrentSelectedUsers As New BulletinUserCollection

    Public Property CurrentSelectedUsers() As BulletinUserCollection
        Get
            Return xCurrentSelectedUsers
        End Get
        Set(ByVal Value As BulletinUserCollection)

            xCurrentSelectedUsers = Value

            ' Names are matched case-insensitively against row text. A user whose name appears on
            ' several rows checks every one of those rows. Names with no matching row are ignored.
            If Value Is Nothing = False Then
                For Each CurUser As BulletinUser In Value
                    For Each item As ListViewItem In lstUsers.Items
                        If item.Text.ToLower = CurUser.Username.ToLower Then
                            item.Checked = True
                        End If
                    Next
                Next
            End If

        End Set
    End Property

#End Region

#Region " Methods "

    Public Sub RetrieveUsers()

        lstUsers.BeginUpdate()

        Dim xUsers As ObjectBaseCollection = UserManagement.User_RetrieveUsers

        If xUsers Is Nothing = False Then

            For Each xUser As User In xUsers

                Dim li As New ListViewItem
                li.Text = xUser.User_Name
                li.SubItems.Add(CType(xUser.User_Type, TheUserType).ToString)

                Me.lstUsers.Items.Add(li)

            Next

        End If

        ' Each insert goes to index 0, so these four run in reverse order. The list ends up with
        ' Customers, Staff Members, Technicians and Administrators at the top, above all the
        ' retrieved users.
        Me.lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Administrators", "N/A"}))
        Me.lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Technicians", "N/A"}))
        Me.lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Staff Members", "N/A"}))
        Me.lstUsers.Items.Insert(0, New ListViewItem(New String() {"All Customers", "N/A"}))
        lstUsers.EndUpdate()

    End Sub

#End Region

    Private Sub frmBulletinBrowseUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Both branches replace the collection, so with nothing checked the result is an empty
        ' collection rather than Nothing.
        If Me.lstUsers.CheckedItems.Count = 0 Then
            Me.CurrentSelectedUsers = New BulletinUserCollection
            Me.DialogResult = DialogResult.OK
        Else
            Me.CurrentSelectedUsers = New BulletinUserCollection

            For Each item As ListViewItem In Me.lstUsers.CheckedItems
                ' Group rows are added by their display text, for example "All Customers", in the
                ' same way as real usernames.
                Me.CurrentSelectedUsers.Add(item.Text)
            Next

            Me.DialogResult = DialogResult.OK
        End If

    End Sub

    Private Sub lstUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUsers.SelectedIndexChanged

    End Sub

    Private Sub lstUsers_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstUsers.ColumnClick

        Call dtFunctions.SortColumn(e.Column, CType(sender, ListView), True)

    End Sub
End Class
