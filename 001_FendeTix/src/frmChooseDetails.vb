Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Settings
''' <summary>
''' Chooses the fields shown as columns: of the main list for the current folder, or, with
''' ChooseReportFields, of the reports on CurrentReportObjectType (kept in the setting
''' "<type>_ReportColumns").
''' </summary>
Public Class frmChooseDetails
    Inherits ClientDialog

    Public ChooseReportFields As Boolean = False
    Public CurrentReportObjectType As TheObjectType = TheObjectType.WorkOrder
    Friend WithEvents lstFields As New CheckedListBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button
    Private xObjectType As TheObjectType

    Public Sub New()
        MyBase.New()
        Me.Text = "Choose Details"
        Me.ClientSize = New Size(300, 340)
        lstFields.CheckOnClick = True
        lstFields.SetBounds(12, 12, 276, 285)
        btnOK.Text = "&OK"
        btnOK.SetBounds(132, 305, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(213, 305, 75, 23)
        Me.Controls.AddRange(New Control() {lstFields, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Sub frmChooseDetails_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        xObjectType = If(ChooseReportFields, CurrentReportObjectType, ObjectTypeOfFolder(modForms.frmMain.CurrentFolderType))
        Dim xShown As String() = modForms.frmMain.GenerateListViewFieldNames(xObjectType)
        If ChooseReportFields AndAlso TypeOf dtFunctions.Settings(xObjectType.ToString & "_ReportColumns") Is ArrayList Then
            xShown = CType(CType(dtFunctions.Settings(xObjectType.ToString & "_ReportColumns"), ArrayList).ToArray(GetType(String)), String())
        End If
        For Each xName As String In FieldManagement.Field_GetFieldNameList(Fields.FieldQueryPolicy.All, xObjectType)
            lstFields.Items.Add(xName, Array.IndexOf(xShown, xName) > -1)
        Next
    End Sub

    Private Function ObjectTypeOfFolder(ByVal FolderType As TheFolderType) As TheObjectType
        Select Case FolderType
            Case TheFolderType.Users : Return TheObjectType.User
            Case TheFolderType.Company : Return TheObjectType.Company
            Case TheFolderType.KnowledgeBase : Return TheObjectType.KnowledgeBase
            Case TheFolderType.Asset : Return TheObjectType.Asset
            Case Else : Return TheObjectType.WorkOrder
        End Select
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If lstFields.CheckedItems.Count = 0 Then Exit Sub
        Dim xChosen As New ArrayList
        For Each xName As String In lstFields.CheckedItems
            xChosen.Add(xName)
        Next
        If ChooseReportFields Then
            dtFunctions.Settings(xObjectType.ToString & "_ReportColumns") = xChosen
        Else
            ' Each column is "name|width"; a column already shown keeps its width.
            Dim xColumns As New ArrayList
            Dim xOld As String() = ColumnSettings()
            For Each xName As String In xChosen
                Dim xWidth As String = "100"
                For Each xColumn As String In xOld
                    If xColumn.Split("|"c)(0) = xName Then xWidth = xColumn.Split("|"c)(1)
                Next
                xColumns.Add(xName & "|" & xWidth)
            Next
            Dim xNew As String() = CType(xColumns.ToArray(GetType(String)), String())
            Select Case xObjectType
                Case TheObjectType.User : ModSettings.ColumnWidths_UsersColumns = xNew
                Case TheObjectType.Company : ModSettings.ColumnWidths_CompaniesColumns = xNew
                Case TheObjectType.KnowledgeBase : ModSettings.ColumnWidths_ArticleColumns = xNew
                Case TheObjectType.Asset : ModSettings.ColumnWidths_AssetColumns = xNew
                Case Else : ModSettings.ColumnWidths_WorkOrders = xNew
            End Select
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Function ColumnSettings() As String()
        Select Case xObjectType
            Case TheObjectType.User : Return ModSettings.ColumnWidths_UsersColumns
            Case TheObjectType.Company : Return ModSettings.ColumnWidths_CompaniesColumns
            Case TheObjectType.KnowledgeBase : Return ModSettings.ColumnWidths_ArticleColumns
            Case TheObjectType.Asset : Return ModSettings.ColumnWidths_AssetColumns
            Case Else : Return ModSettings.ColumnWidths_WorkOrders
        End Select
    End Function

End Class
