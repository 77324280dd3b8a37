' Starts the upgrade wizard. With exactly one argument that names an existing file ending in .xml,
' .dtb or .dt, the wizard opens that file directly. With any other number of arguments, a file
' dialog lets the user pick a .dt or .dtb file.
Imports System
Imports System.IO
Imports System.IO.FileAccess
Imports System.Windows.Forms

Module Main
    Friend AssemblyKey As Object = "ewvzs422xzxz12345"
    <STAThread()> Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()

        If Not args Is Nothing Then
            If args.Length = 1 Then

                If File.Exists(args(0)) Then
                    Dim upgradeFile As New FileInfo(args(0))

                    ' The extension comparison is case-sensitive, so a path ending in ".DT"
                    ' matches none of these and the program exits without showing any window.
                    If upgradeFile.Extension = ".xml" Or upgradeFile.Extension = ".dtb" Or upgradeFile.Extension = ".dt" Then
                        Dim wizard As New UpgradeWizard
                        wizard.CurrentUpgradePath = args(0)
                        Application.Run(wizard)
                    End If
                End If

            Else
                Dim fd As New OpenFileDialog
                fd.Title = "Upgrade DranoTro Backup or Collection File"
                fd.Filter = "Collection Files|*.dt; *.dtb"
                If fd.ShowDialog() = DialogResult.OK Then
                    Dim w As New UpgradeWizard
                    w.CurrentUpgradePath = fd.FileName
                    Application.Run(w)
                End If
            End If
        End If
    End Sub
End Module
