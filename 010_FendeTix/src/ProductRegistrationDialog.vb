' Handles licensing for one product: it activates a key online, validates a license file, applies
' evaluation-extension keys, and unregisters. btnRegister_Click sends work to Register or
' Unregister depending on the stored registration state. Online activation runs RegisterOnline on
' a worker thread, which marshals a numeric status back to UpdateStatus on the UI thread. A valid
' key or file ends in UpdateStatus(2), which saves the registration. Every state change then
' reruns the Load handler to redraw the panels and buttons. CurrentRegisteredProduct and
' CurrentProductGUID must be set before the form loads, because every branch reads them.
Imports FendeTix.DranoTro.Components

Public Class ProductRegistrationDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which product's registration is read and written by RegistrationManagement, and
    ''' which caption and file option the Load handler shows.
    ''' </summary>
    Private varCurrentRegisteredProduct As RegistrationManagement.RegisteredProduct
    ''' <summary>
    ''' Keeps the online-activation worker so the Closing handler can abort it if the dialog closes
    ''' mid-request.
    ''' </summary>
    Private varCurrentThread As Threading.Thread
    ''' <summary>
    ''' Created with the form; the property below lets a caller supply a different service instance
    ''' before registering.
    ''' </summary>
    Private varCurrentWebService As New Services.Central.Service
    ''' <summary>
    ''' Sent to the web service as the product identifier when a key is validated, and to the
    ''' feedback form as its assembly key.
    ''' </summary>
    Private varCurrentProductGUID As String

    Public Property CurrentProductGUID() As String
        Get
            Return varCurrentProductGUID
        End Get
        Set(ByVal value As String)
            varCurrentProductGUID = value
        End Set
    End Property

    Public Property CurrentRegisteredProduct() As RegistrationManagement.RegisteredProduct
        Get
            Return varCurrentRegisteredProduct
        End Get
        Set(ByVal value As RegistrationManagement.RegisteredProduct)
            varCurrentRegisteredProduct = value
        End Set
    End Property

    Public Property CurrentWebService() As Services.Central.Service
        Get
            Return varCurrentWebService
        End Get
        Set(ByVal value As Services.Central.Service)
            varCurrentWebService = value
        End Set
    End Property

#Region "Constants"
    Friend Const AssemblyRegistrationKeyExtension1Week As String = "X481288907"
    Friend Const AssemblyRegistrationKeyExtension2Week As String = "X481288914"
    Friend Const AssemblyRegistrationKeyExtension3Week As String = "X481288921"
    Friend Const AssemblyRegistrationKeyExtension8Week As String = "X481288956"

#End Region

    ''' <summary>
    ''' Picks one of three paths: the license file when chkRegisterKey is unchecked, an evaluation
    ''' extension when the key matches a constant above, and otherwise online activation. Since
    ''' blnLicenseFileValid is never changed from True, each ElseIf that compares against it acts as
    ''' a plain Else.
    ''' </summary>
    Public Sub Register()

        Dim blnLicenseFileValid As Boolean = True

        'Determine what method of registration was used.
        Dim blnRegisterOnline As Boolean = chkRegisterKey.Checked
        ' A file that validates goes straight to UpdateStatus(2) on the UI thread, so no Invoke is
        ' needed on this path.
        If blnRegisterOnline = False Then
            'Register using license file method.
            If LicenseFile.ValidateLicense(txtLicenseFilePath.Text) = True Then
                'License file is valid.  We will now call the handler to install the product registration.
                UpdateStatus(2)
            Else
                'License file is invalid.
                MessageBox.Show("You have specified an incorrect license for this software.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Turns the button back on and shows the entry panel so the user can fix the path
                ' and try again.
                btnRegister.Enabled = True
                pnlRegister.BringToFront()
            End If
        ElseIf blnRegisterOnline = blnLicenseFileValid Then
            ' The extension branches differ only in their week count. A False result means an
            ' extension was already used. Setting DialogResult closes the dialog when it is shown
            ' modally, reporting Cancel for a refusal and OK for success.
            If txtLicenseKey.Text.ToLower = AssemblyRegistrationKeyExtension1Week.ToLower Then
                Dim blnValid As Boolean = RegistrationManagement.ExtendRegistrationDate1Week(CurrentRegisteredProduct)
                If blnValid = False Then
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ElseIf blnValid = blnLicenseFileValid Then
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 1 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            ElseIf txtLicenseKey.Text.ToLower = AssemblyRegistrationKeyExtension2Week.ToLower Then
                Dim blnValid As Boolean = RegistrationManagement.ExtendRegistrationDate2Week(CurrentRegisteredProduct)
                If blnValid = False Then
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ElseIf blnValid = blnLicenseFileValid Then
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 2 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            ElseIf txtLicenseKey.Text.ToLower = AssemblyRegistrationKeyExtension3Week.ToLower Then
                Dim blnValid As Boolean = RegistrationManagement.ExtendRegistrationDate3Week(CurrentRegisteredProduct)
                If blnValid = False Then
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ElseIf blnValid = blnLicenseFileValid Then
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 3 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            ElseIf txtLicenseKey.Text.ToLower = AssemblyRegistrationKeyExtension8Week.ToLower Then
                Dim blnValid As Boolean = RegistrationManagement.ExtendRegistrationDate8Week(CurrentRegisteredProduct)
                If blnValid = False Then
                    MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                ElseIf blnValid = blnLicenseFileValid Then
                    MessageBox.Show("You have successfully extended the evaluation period for this product by 8 week(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            Else
                'Register using online activation.
                btnRegister.Enabled = False
                ' The button stays off while the worker runs, and btnRegister_Click ignores clicks
                ' until UpdateStatus turns it back on. The worker reads txtLicenseKey itself.
                pnlValidating.BringToFront()
                varCurrentThread = New Threading.Thread(AddressOf RegisterOnline)
                varCurrentThread.Start()
            End If
        End If

    End Sub

    Public Sub Unregister()

        'If the user has software registered, we will present them with an option to
        'unregister it so they can move it to a different computer.

        'If the user wishes to unregister their license key, we will unregister it.
        Dim lngUserChoice As DialogResult = MessageBox.Show("Are you sure you wish to unregister this license from this computer?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' On Yes, the registration is removed and the Load handler reruns, so the button reads
        ' "Register" again and the entry panel returns.
        If lngUserChoice = Windows.Forms.DialogResult.Yes Then
            RegistrationManagement.UnRegister(CurrentRegisteredProduct)
            ProductRegistrationDialog_Load(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It reports 2 for a valid key, 0 for an invalid key or any
    ''' exception, and 1 when the service is not connected, always through Invoke so the controls
    ''' are only touched on the UI thread.
    ''' </summary>
    Public Sub RegisterOnline()

        Try
            If CurrentWebService.IsConnected = True Then
                'Validate the license key.
                Dim GoodKey As String = txtLicenseKey.Text.Trim.Replace("-", "").Insert(8, "-")
                If CurrentWebService.Account_ValidateLicense_3_5(GoodKey, CurrentProductGUID) = True Then
                    'Valid key
                    Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), 2)
                Else
                    'Invalid key
                    Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), 0)
                End If
            Else
                Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), 1)
            End If
        Catch ex As Exception
            Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), 0)
        End Try

    End Sub

    ''' <summary>
    ''' Signature used with Invoke to run UpdateStatus on the UI thread from RegisterOnline.
    ''' </summary>
    Delegate Sub UpdateStatus_Delegate(ByVal Status As Integer)

    ''' <summary>
    ''' Status 0 and 1 show a message and reopen the entry panel for another try. Status 2 stores
    ''' the registration and reloads the form, which then shows the completed panel. Any other value
    ''' does nothing.
    ''' </summary>
    Sub UpdateStatus(ByVal Status As Integer)

        Select Case Status
            Case 0
                'Invalid License, Try Again
                MessageBox.Show("You have specified an incorrect license for this software.  Please try again.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                btnRegister.Enabled = True
                pnlRegister.BringToFront()
            Case 1
                'Could Not Connect, Try Again
                MessageBox.Show("A connection to the internet web service could not be established.  Please try again.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                btnRegister.Enabled = True
                pnlRegister.BringToFront()
            Case 2
                'Key Valid - Install Key - Enable Registration - Refresh Tab
                RegistrationManagement.SetRegistration(True, CurrentRegisteredProduct)
                ProductRegistrationDialog_Load(Nothing, Nothing)
        End Select

    End Sub


#Region "Form Handlers"

    ''' <summary>
    ''' Also called directly with Nothing arguments to refresh the form after any registration
    ''' change, so it must not depend on sender or e.
    ''' </summary>
    Private Sub ProductRegistrationDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Me.Text = Application.ProductName & " Registration"

        ' For these four products, license-file registration is hidden, which leaves only key
        ' entry. Other products keep the generic caption set above.
        Select Case CurrentRegisteredProduct
            Case RegistrationManagement.RegisteredProduct.ActiveDirectory
                chkRegisterFile.Visible = False
                pnlRegisterFile.Visible = False
                Me.Text = "Active Directory Integration Registration"
            Case RegistrationManagement.RegisteredProduct.EmailReceiver
                chkRegisterFile.Visible = False
                pnlRegisterFile.Visible = False
                Me.Text = "Email Receiver Registration"
            Case RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector
                chkRegisterFile.Visible = False
                pnlRegisterFile.Visible = False
                Me.Text = "Enterprise Database Connector Registration"
            Case RegistrationManagement.RegisteredProduct.NetworkWorkstationAudit
                chkRegisterFile.Visible = False
                pnlRegisterFile.Visible = False
                Me.Text = "Network and Workstation Audit Registration"
        End Select
        ' When already registered, the same button becomes Unregister; btnRegister_Click makes the
        ' matching choice by checking this state again.
        If RegistrationManagement.GetRegistered(CurrentRegisteredProduct) = True Then
            btnRegister.Text = "&Unregister"
            btnCancel.Text = "&Close"
            pnlRegistrationComplete.BringToFront()
        Else
            btnRegister.Text = "&Register"
            pnlRegister.BringToFront()
        End If

    End Sub

    Private Sub lblExtension_LinkClicked(ByVal Sender As Object) Handles lblExtension.LinkClicked

        Cursor = Cursors.WaitCursor

        ' The feedback form is opened modally with list entry 3 preselected, so the wait cursor
        ' stays until it closes.
        Dim varFeedbackForm As New frmFeedback
        varFeedbackForm.AssemblyKey = CurrentProductGUID
        varFeedbackForm.lstType.SelectedIndex = 3
        varFeedbackForm.ShowDialog()

        Cursor = Cursors.Default

    End Sub

    Private Sub lblOrder_LinkClicked(ByVal Sender As Object)
        Cursor = Cursors.WaitCursor
        System.Diagnostics.Process.Start("http://fendetix.com/Purchase.aspx")
        Cursor = Cursors.Default
    End Sub

    Private Sub chkRegisterFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegisterFile.CheckedChanged
        ' Keeps the file-path panel usable only while the license-file option is checked.
        pnlRegisterFile.Enabled = chkRegisterFile.Checked
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        Cursor = Cursors.WaitCursor

        ' Ignores clicks that arrive while online validation has the button disabled.
        If btnRegister.Enabled = True Then
            If RegistrationManagement.GetRegistered(CurrentRegisteredProduct) = True Then
                Unregister()
            Else
                Register()
            End If
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub ProductRegistrationDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Stops a worker that may still be waiting on the web service, so it cannot Invoke into a
        ' closed form.
        If varCurrentThread IsNot Nothing Then
            varCurrentThread.Abort()
            varCurrentThread = Nothing
        End If

    End Sub

    Private Sub chkRegisterKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegisterKey.CheckedChanged

        ' Focuses the key box as soon as key entry is chosen. Register also reads this checkbox to
        ' decide between key and file registration.
        If chkRegisterKey.Checked Then txtLicenseKey.Select()
        pnlRegisterKey.Enabled = chkRegisterKey.Checked

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Cursor = Cursors.WaitCursor

        Dim dlgBrowse As New OpenFileDialog
        dlgBrowse.Filter = "License Files|*.txt; *.lic"
        dlgBrowse.Title = "Open License File"
        ' The path box changes only when the user confirms a file, so Cancel keeps the earlier
        ' path.
        Dim lngResult As DialogResult = dlgBrowse.ShowDialog()
        If lngResult = Windows.Forms.DialogResult.OK Then
            txtLicenseFilePath.Text = dlgBrowse.FileName
        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub lblPurchase_LinkClicked(ByVal Sender As Object) Handles lblPurchase.LinkClicked
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Opens the purchase page in the default browser, with the wait cursor shown only while
        ' the process starts.
        System.Diagnostics.Process.Start("http://www.fendetix.com/purchase.aspx")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


#End Region

End Class
