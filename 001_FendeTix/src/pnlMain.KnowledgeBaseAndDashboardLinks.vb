' Handlers for the main panel's knowledge-base and dashboard links and its work-order checkboxes.
' The knowledge-base links move the main form to a fixed directory. The dashboard links open the
' search panel scoped to \Work Orders and run one of its preset queries. The convert link hands
' the active work-order document to the main form's article conversion. The two checkboxes write
' into the work order held in lstTechnicians.Tag and mark it as having unsaved changes.
Imports DraderelBar
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Components
Imports FendeTix.ColorScheme

Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl



    Public Delegate Sub del_RenderPanel(ByVal Panel As Panel)


    ''' <summary>
    ''' Each knowledge-base link calls SetCurrentDirectory on the main form with a fixed root. The
    ''' wait cursor is set before the call and restored after it returns.
    ''' </summary>
    Private Sub lblGoWorkOrdersKB_LinkClicked(ByVal Sender As Object) Handles lblGoWorkOrdersKB.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Work Orders")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoUsersKB_LinkClicked(ByVal Sender As Object) Handles lblGoUsersKB.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Users")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoCompaniesKB_LinkClicked(ByVal Sender As Object) Handles lblGoCompaniesKB.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Companies")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoAssetsKB_LinkClicked(ByVal Sender As Object) Handles lblGoAssetsKB.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Assets")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblSearchKB_LinkClicked(ByVal Sender As Object) Handles lblSearchKB.LinkClicked
        'Go to search page.
        GoSearch()
    End Sub

    ''' <summary>
    ''' The label's background is reapplied from the color scheme on every paint, so it picks up the
    ''' current middle-panel color.
    ''' </summary>
    Private Sub pnlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        lblNote.BackColor = modColorScheme.Color_MiddlePanel
    End Sub

    Private Sub lblConvertToArticle_LinkClicked(ByVal Sender As Object) Handles lblConvertToArticle.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        'Convert work order to article.
        'WIll convert current active document.
        Dim TheDock As TD.SandDock.DockControl = modForms.frmMain.CenterDocumentContainer.ActiveDocument
        ' AndAlso short-circuits, so Controls is read only when a document is active. Nothing is
        ' converted unless the document's first child control is a work-order editor; otherwise
        ' only the cursor changes.
        If TheDock IsNot Nothing AndAlso TypeOf TheDock.Controls(0) Is ctrlWorkOrder Then
            Dim WO As ctrlWorkOrder
            WO = TheDock.Controls(0)
            modForms.frmMain.Article_ConvertFromWorkOrder(WO.CurrentWorkOrder)
        End If


        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The order matters here: GoSearch brings up the search panel first, and the directory is set
    ''' before the preset menu handler runs so the query targets \Work Orders. The handler is called
    ''' directly with Nothing for sender and args.
    ''' </summary>
    Private Sub lnkDashboardData_LinkClicked(ByVal Sender As Object) Handles lnkDashboardData.LinkClicked
        GoSearch()
        Me.MagnoSearchPanel.txtDirectory.Text = "\Work Orders"
        Me.MagnoSearchPanel.mnuRecentlySubmitted_Click(Nothing, Nothing)
    End Sub

    Private Sub chkWorkOrderExcludeAutomation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWorkOrderExcludeAutomation.CheckedChanged
        Cursor.Current = Cursors.WaitCursor

        'When this flag is checked, Automation_Exclude="The"Value
        Dim WoCurrent As ctrlWorkOrder = Me.lstTechnicians.Tag
        If WoCurrent IsNot Nothing Then
            WoCurrent.CurrentWorkOrder.RelatedItems("Automation_Exclude") = Me.chkWorkOrderExcludeAutomation.Checked.ToString
            WoCurrent.CurrentChangesSaved = False
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lnkModifiedItems_LinkClicked(ByVal Sender As Object) Handles lnkModifiedItems.LinkClicked
        GoSearch()
        Me.MagnoSearchPanel.txtDirectory.Text = "\Work Orders"
        Me.MagnoSearchPanel.mnuRecentlyModified_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern as the other dashboard links, but with the overdue preset.
    ''' </summary>
    Private Sub lnkOverdueItems_LinkClicked(ByVal Sender As Object) Handles lnkOverdueItems.LinkClicked
        GoSearch()
        Me.MagnoSearchPanel.txtDirectory.Text = "\Work Orders"
        Me.MagnoSearchPanel.mnuOverdue_Click(Nothing, Nothing)
    End Sub

    Private Sub chkApproved_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkApproved.CheckedChanged
        Cursor.Current = Cursors.WaitCursor

        Dim WoCurrent As ctrlWorkOrder = Me.lstTechnicians.Tag

        If WoCurrent IsNot Nothing Then
            ' Unlike the exclusion flag, approval is written as a Boolean property, and the work
            ' order is then flagged as unsaved.
            WoCurrent.CurrentWorkOrder.WoApproved = Me.chkApproved.Checked
            WoCurrent.CurrentChangesSaved = False
        End If

        Cursor.Current = Cursors.Default
    End Sub
End Class
