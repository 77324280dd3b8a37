' Shows an About dialog that fills its captions at load time from the application's product name
' and version, the runtime's version and a release date from modForms, and closes when OK is
' clicked.
Option Explicit On
Imports FendeTix.DranoTro.Forms

Public Class frmAbout

    Public Sub New()
        InitializeComponent()
        ' Positioning runs after InitializeComponent, so the form it places already has its
        ' designer size and controls.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = System.Windows.Forms.Application.ProductName
        lblAppName.Text = System.Windows.Forms.Application.ProductName
        ' GetSystemVersion reports the version of the common language runtime running this
        ' process.
        Me.lblInfo.Text = "Using Microsoft .NET Framework version " & _
        System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion.ToString
        ' If the release date cannot be converted, the version label keeps the product version
        ' and the date label keeps its designer placeholder.
        Try
            lblVersion.Text = System.Windows.Forms.Application.ProductName & " (" & System.Windows.Forms.Application.ProductVersion & ")"
            ' LongDate follows the computer's regional long date format, so the wording differs
            ' between machines.
            lblReleasedDate.Text = "Released " & FormatDateTime(CDate(modForms.AssemblyDateReleased), DateFormat.LongDate)

        Catch ex As Exception
            lblVersion.Text = System.Windows.Forms.Application.ProductName & " (" & System.Windows.Forms.Application.ProductVersion & ")"
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub
End Class
