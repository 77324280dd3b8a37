' Collects a link location of one of three kinds, chosen by the list index: 0 is a single file, 1
' is a folder or network share, and 2 is an internet URL or page. Loading the form selects kind 0.
' The Get Link button fills the text box from a file or folder picker, or opens the typed URL
' through the shell so it can be checked. The Add button closes the form with OK only when a file
' or folder path exists, but accepts a URL without checking it. After OK, callers read the
' location through CurrentLink.
Imports System.IO
Public Class AttachmentLinkDialog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Returns the text box contents exactly as typed. Only the Add button's existence checks stand
    ''' between this value and the caller.
    ''' </summary>
    Public ReadOnly Property CurrentLink() As String
        Get
            Return txtLinkLocation.Text
        End Get
    End Property

    Private Sub AttachmentLinkDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        ' Selects a kind at startup so that both Select Case blocks below match a branch. At index
        ' -1, neither button would do anything.
        lstLinkType.SelectedIndex = 0
    End Sub

    Private Sub lstLinkType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLinkType.SelectedIndexChanged
        Select Case lstLinkType.SelectedIndex
            Case 0
                ' single file

            Case 1
                ' network share
            Case 2
                ' link to URL or file or web page on internet

        End Select
    End Sub

    Private Sub btnGetLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetLink.Click
        ' The wait cursor covers whichever picker or shell call runs. It is reset to the default
        ' after the Select for every kind.
        Cursor.Current = Cursors.WaitCursor
        Select Case lstLinkType.SelectedIndex
            Case 0
                Dim dlg As New OpenFileDialog
                dlg.Title = "Insert Link"
                dlg.Multiselect = False
                Dim result As DialogResult = dlg.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then
                    txtLinkLocation.Text = dlg.FileName
                End If
            Case 1
                Dim dlg As New FolderBrowserDialog
                dlg.ShowNewFolderButton = True
                ' Seeds the folder picker with the current text, so it opens at a previously typed
                ' or chosen path.
                dlg.SelectedPath = txtLinkLocation.Text
                dlg.RootFolder = Environment.SpecialFolder.Desktop
                Dim result As DialogResult = dlg.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then
                    txtLinkLocation.Text = dlg.SelectedPath
                End If
            Case 2
                If txtLinkLocation.Text = "" Then
                    MessageBox.Show("Please specify the URL to the file or web page on the internet.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    Try
                        ' Hands the text to the shell, which opens it with whatever the system
                        ' associates with it. Any failure is caught and shown as a message instead
                        ' of escaping the click handler.
                        Process.Start(txtLinkLocation.Text)
                    Catch ex As Exception
                        ' Restores the cursor before the message box appears, so the error is not
                        ' shown under a wait cursor.
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
                End If


        End Select

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Select Case lstLinkType.SelectedIndex
            Case 0
                ' File.Exists gives False for an empty or malformed path, so the form stays open
                ' and shows the prompt instead.
                If File.Exists(txtLinkLocation.Text) Then
                    DialogResult = DialogResult.OK
                Else
                    MessageBox.Show("Please specify a path to a valid file.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Case 1
                If Directory.Exists(txtLinkLocation.Text) Then
                    DialogResult = DialogResult.OK
                Else
                    MessageBox.Show("Please specify a path to a valid directory or network share.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            ' URLs are accepted without any check, including an empty text box.
            Case 2
                DialogResult = DialogResult.OK
        End Select
    End Sub
End Class
