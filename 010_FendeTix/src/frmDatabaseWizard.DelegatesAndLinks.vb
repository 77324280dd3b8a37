' Holds the delegate types, the mode enumeration and the click handlers for the wizard form's
' choice links and buttons. Every upgrade link and image moves the wizard to its second step in
' UpgradeMigrate mode. The begin-using controls set DialogResult to OK, while connecting to an
' existing database sets Ignore, so the caller can tell the two apart. The browse button fills in
' the upgrade file path and revalidates the step.
Imports FendeTix.DranoTro.Components.Data

Partial Public Class frmDatabaseWizard
    Inherits System.Windows.Forms.Form

#Region " Delegates "
    ''' <summary>
    ''' Each delegate type lets a method with the matching signature be passed to Control.Invoke, as
    ''' UpgradeDatabaseStructureDialog does with its own CreateDatabase_UpdateStatus_Delegate.
    ''' </summary>
    Public Delegate Sub CreateDatabase_UpdateStatus_Delegate(ByVal CreationStatus As DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer)
    Public Delegate Sub RenderFoundSqlServersList_Delegate(ByVal Status As Integer)
    Public Delegate Sub RenderSqlServerList_Delegate(ByVal SqlServers As String())
    Public Delegate Sub RenderStep_Delegate()
    Public Delegate Sub FindUpgradeUpdateStatus_Delegate(ByVal IsFound As Boolean, ByVal Path As String)
#End Region

    ''' <summary>
    ''' Only UpgradeMigrate is assigned in this file. None (-1) means no mode was given.
    ''' </summary>
    Public Enum TheCurrentMode
        ''' <summary>
        ''' With None set to -1, the members after it count on from 0: CreateDatabase is 0,
        ''' UpgradeMigrate 1 and UseExisting 2.
        ''' </summary>
        None = -1
        CreateDatabase
        UpgradeMigrate
        UseExisting
    End Enum

#Region " imgConnectToExistingDatabase_Click: Form Events... "
    Private Sub imgConnectToExistingDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgConnectToExistingDatabase.Click
        Cursor.Current = Cursors.WaitCursor
        ' Ignore, rather than OK, is what separates connecting to an existing database from the
        ' begin-using choice for whoever reads DialogResult.
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " imgUpgradeDatabase2_Click: Form Events... "
    Private Sub imgUpgradeDatabase2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgUpgradeDatabase2.Click
        ' The mode is set before the step, so the step change happens with UpgradeMigrate already
        ' in place; the other three upgrade handlers repeat this pair in the same order.
        CurrentMode = TheCurrentMode.UpgradeMigrate
        CurrentStep = TheCurrentStep.Second
    End Sub
#End Region

#Region " lblUpgradeDatabase2_LinkClicked: Form Events... "
    Private Sub lblUpgradeDatabase2_LinkClicked(ByVal Sender As Object) Handles lblUpgradeDatabase2.LinkClicked
        CurrentMode = TheCurrentMode.UpgradeMigrate
        CurrentStep = TheCurrentStep.Second
    End Sub
#End Region

#Region " lblUpgradeDatabase_LinkClicked: Form Events... "
    Private Sub lblUpgradeDatabase_LinkClicked(ByVal Sender As Object) Handles lblUpgradeDatabase.LinkClicked
        CurrentMode = TheCurrentMode.UpgradeMigrate
        CurrentStep = TheCurrentStep.Second
    End Sub
#End Region

#Region " imgUpgradeDatabase_Click: Form Events... "
    Private Sub imgUpgradeDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgUpgradeDatabase.Click
        CurrentMode = TheCurrentMode.UpgradeMigrate
        CurrentStep = TheCurrentStep.Second
    End Sub
#End Region

#Region " omgBeginUsingDatabase_Click: Form Events... "
    Private Sub omgBeginUsingDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles omgBeginUsingDatabase.Click
        Cursor.Current = Cursors.WaitCursor
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " lblBeginUsingDatabase_LinkClicked: Form Events... "
    Private Sub lblBeginUsingDatabase_LinkClicked(ByVal Sender As Object) Handles lblBeginUsingDatabase.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Cursor.Current = Cursors.Default
    End Sub
#End Region

#Region " btnBrowseUpgradePath_Click ... "
    Private Sub btnBrowseUpgradePath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseUpgradePath.Click
        Cursor.Current = Cursors.WaitCursor

        Dim dlgLoad As New OpenFileDialog
        dlgLoad.Filter = "DranoTro Data Files|*.dt; *.dtb"
        ' Presetting FileName from the text box opens the dialog on the current path; on Cancel
        ' the text is left as it was.
        dlgLoad.FileName = txtUpgradePath.Text

        Dim varResponse As DialogResult = dlgLoad.ShowDialog()
        If varResponse = System.Windows.Forms.DialogResult.OK Then
            txtUpgradePath.Text = dlgLoad.FileName
        End If

        ' Runs whether or not a file was picked, so the step is rechecked against whatever the
        ' text box now holds.
        ValidateStep()
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " lblMore_LinkClicked ... "
    Private Sub lblMore_LinkClicked(ByVal Sender As Object) Handles lblMore.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' Process.Start with a web address hands it to the system's default handler, normally the
        ' browser.
        Process.Start("http://www.vendor-site.example/Default.aspx?CurrentPage=13")
        Cursor.Current = Cursors.Default
    End Sub
#End Region

End Class
