Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
''' <summary>
''' Adds a company (CurrentMode Add) or edits the one given by CurrentCompanyID or
''' CurrentCompanyName. After OK, CurrentCompany holds the company as saved.
''' </summary>
Public Class frmCompanyAddEdit
    Inherits ClientDialog

    Public CurrentMode As TheCurrentMode = TheCurrentMode.Edit
    Public CurrentCompanyID As Integer = -1
    Public CurrentCompanyName As String = ""
    Public CurrentCompany As Company

    Private xFields() As String = {"Company_Name", "Company_Phone1", "Company_Fax", "Company_Street1", "Company_Street2", "Company_City", "Company_State", "Company_Zip", "Company_Country", "Company_Notes"}
    Private xCaptions() As String = {"Name:", "Phone:", "Fax:", "Street:", "Street 2:", "City:", "State:", "Zip:", "Country:", "Notes:"}
    Private xTextBoxes(9) As TextBox
    Friend WithEvents chkIsClient As New CheckBox
    Friend WithEvents chkIsVendor As New CheckBox
    Friend WithEvents chkIsManufacturer As New CheckBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(380, 400)
        For i As Integer = 0 To xFields.Length - 1
            Dim xLabel As New Label
            xLabel.Text = xCaptions(i)
            xLabel.SetBounds(12, 15 + i * 28, 80, 20)
            xTextBoxes(i) = New TextBox
            xTextBoxes(i).SetBounds(95, 12 + i * 28, 273, 20)
            Me.Controls.Add(xLabel)
            Me.Controls.Add(xTextBoxes(i))
        Next
        chkIsClient.Text = "Client"
        chkIsClient.SetBounds(95, 296, 80, 20)
        chkIsVendor.Text = "Vendor"
        chkIsVendor.SetBounds(180, 296, 80, 20)
        chkIsManufacturer.Text = "Manufacturer"
        chkIsManufacturer.SetBounds(265, 296, 105, 20)
        btnOK.Text = "&OK"
        btnOK.SetBounds(212, 365, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(293, 365, 75, 23)
        Me.Controls.AddRange(New Control() {chkIsClient, chkIsVendor, chkIsManufacturer, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Sub frmCompanyAddEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If CurrentMode = TheCurrentMode.Add AndAlso CurrentCompanyID = -1 AndAlso CurrentCompanyName = "" Then
            Me.Text = "New Company"
            CurrentCompany = New Company
            Exit Sub
        End If
        CurrentMode = TheCurrentMode.Edit
        Dim xResponse As Response
        If CurrentCompanyID <> -1 Then
            xResponse = CompanyManagement.Company_Retrieve(CurrentCompanyID)
        Else
            xResponse = CompanyManagement.Company_Retrieve(CurrentCompanyName)
        End If
        If xResponse.ReturnObject Is Nothing Then
            MessageBox.Show(dtFunctions.ErrorGenerator(xResponse.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        CurrentCompany = Company.FromRecordBase(xResponse.ReturnObject)
        CurrentCompanyID = CurrentCompany.Identifier
        Me.Text = CurrentCompany.Company_Name & " - Company Properties"
        For i As Integer = 0 To xFields.Length - 1
            xTextBoxes(i).Text = CallByName(CurrentCompany, xFields(i), CallType.Get)
        Next
        chkIsClient.Checked = CurrentCompany.Company_IsClient
        chkIsVendor.Checked = CurrentCompany.Company_IsVendor
        chkIsManufacturer.Checked = CurrentCompany.Company_IsManufacturer
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If xTextBoxes(0).Text.Trim = "" Then
            MessageBox.Show("Please enter the name of the company.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        For i As Integer = 0 To xFields.Length - 1
            CallByName(CurrentCompany, xFields(i), CallType.Let, xTextBoxes(i).Text)
        Next
        CurrentCompany.Company_IsClient = chkIsClient.Checked
        CurrentCompany.Company_IsVendor = chkIsVendor.Checked
        CurrentCompany.Company_IsManufacturer = chkIsManufacturer.Checked
        Dim xResponse As Response
        If CurrentMode = TheCurrentMode.Add Then
            xResponse = CurrentCompany.Create()
        Else
            xResponse = CompanyManagement.Company_Edit(CurrentCompanyID, CurrentCompany)
        End If
        If xResponse.Response = TheRequestResponse.[True] Then
            If CurrentMode = TheCurrentMode.Add Then CurrentCompany.Identifier = xResponse.ReturnID
            Me.DialogResult = DialogResult.OK
        Else
            MessageBox.Show(dtFunctions.ErrorGenerator(xResponse.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
