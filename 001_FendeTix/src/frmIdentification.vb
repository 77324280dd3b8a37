' Lets the user view and edit the client identity held in ModSettings.ClientProperties: company,
' computer name, description, phones and address. On load the fields are filled from those
' properties. OK writes them back and saves the settings, but only when both the company and
' computer names are non-blank. If it is not the first run, it then starts a background thread
' that calls Server_EditClient. The Closing handler enforces the same name rule, so the form
' cannot be closed while either name is empty.
Imports FendeTix.DranoTro.Resources
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.RemoteAccess.Service

Public Class frmIdentification
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Public Sub PaintForm()

        tbServerDetails.BackColor = FendeTix.ColorScheme.modColorScheme.Color_TabBackColor

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' The description is stored encoded in settings, so it is decoded here for display;
    ''' btnOK_Click encodes it again with EncodeString before storing.
    ''' </summary>
    Private Sub frmIdentification_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        PaintForm()

        With ModSettings.ClientProperties

            lstCompanyName.Text = .Client_CompanyName
            txtName.Text = .Client_Name
            txtDescription.Text = dtFunctions.DecodeString(.Client_Description)
            txtPhone1.Text = .Client_Phone1
            txtPhone2.Text = .Client_Phone2
            txtStreet1.Text = .Client_Street1
            txtCity.Text = .Client_City
            txtState.Text = .Client_State
            txtZipCode.Text = .Client_Zip
            txtCountry.Text = .Client_Country

        End With

        Application.DoEvents()

    End Sub

    Private Sub frmIdentification_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        PaintForm()

    End Sub

    ''' <summary>
    ''' Both names must be non-blank after trimming, and the company name is checked first. For
    ''' example, company "Acme" with a computer name of only spaces shows the computer-name balloon,
    ''' and nothing is stored or saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If lstCompanyName.Text.Trim.Length > 0 And txtName.Text.Trim.Length > 0 Then

            'set client properties
            With ModSettings.ClientProperties

                .Client_CompanyName = lstCompanyName.Text
                .Client_Name = txtName.Text
                .Client_Description = dtFunctions.EncodeString(txtDescription.Text)
                .Client_Phone1 = txtPhone1.Text
                .Client_Phone2 = txtPhone2.Text
                .Client_Street1 = txtStreet1.Text
                .Client_City = txtCity.Text
                .Client_State = txtState.Text
                .Client_Zip = txtZipCode.Text
                .Client_Country = txtCountry.Text

            End With

            ' Close raises frmIdentification_Closing, which lets the close go ahead because both
            ' names were just checked; DoEvents lets the close be processed before SaveSettings
            ' runs.
            Me.Close()
            Application.DoEvents()


            ModSettings.SaveSettings()

            'edit the client 
            If ModSettings.FirstRun = False Then
                Dim objEdit As New Threading.Thread(AddressOf EditClient)
                objEdit.Start()
            End If


        ElseIf lstCompanyName.Text.Trim.Length = 0 Then
            MagnoBalloon.Show("Please specify the name of your company or organization.", Application.ProductName, BalloonTooltipIcon.Warning, _
                lstCompanyName, BalloonAlignment.BottomLeft, True, False, 10)

        ElseIf txtName.Text.Trim.Length = 0 Then
            MagnoBalloon.Show("Please specify a unique name for this computer.", Application.ProductName, BalloonTooltipIcon.Warning, _
                txtName, BalloonAlignment.BottomLeft, True, False, 10)
        Else
            MagnoBalloon.Show("Please specify the company and computer names.  These are needed for document printing and network identification.", Application.ProductName, BalloonTooltipIcon.Warning, _
             lstCompanyName, BalloonAlignment.BottomLeft, True, False, 10)
        End If

    End Sub

    Public Sub EditClient()

        Server_EditClient()

    End Sub


    ''' <summary>
    ''' Cancels every close while either name is blank, including a close from btnCancel, so the
    ''' form can only be dismissed once both names are filled. A close that passes here does not
    ''' itself store or save the field values; only btnOK_Click does that.
    ''' </summary>
    Private Sub frmIdentification_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If lstCompanyName.Text.Trim.Length > 0 And txtName.Text.Trim.Length > 0 Then


        ElseIf lstCompanyName.Text.Trim.Length = 0 Then
            MagnoBalloon.Show("Please specify the name of your company or organization.", Application.ProductName, BalloonTooltipIcon.Warning, _
                lstCompanyName, BalloonAlignment.BottomLeft, True, False, 10)
            e.Cancel = True
        ElseIf txtName.Text.Trim.Length = 0 Then
            MagnoBalloon.Show("Please specify a unique name for this computer.", Application.ProductName, BalloonTooltipIcon.Warning, _
                txtName, BalloonAlignment.BottomLeft, True, False, 10)
            e.Cancel = True
        Else
            MagnoBalloon.Show("Please specify the company and computer names.  These are needed for document printing and network identification.", Application.ProductName, BalloonTooltipIcon.Warning, _
             lstCompanyName, BalloonAlignment.BottomLeft, True, False, 10)
            e.Cancel = True
        End If

    End Sub
End Class
