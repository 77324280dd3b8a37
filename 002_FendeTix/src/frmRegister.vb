''' <summary>
''' Lets the user register the program, unregister it, or extend its evaluation period by typing a
''' key. On load, the form reads the stored state through
''' FendeTix.DranoTro.Registry.Management.GetRegistered. It then shows either a key-entry layout or
''' an already-registered layout, in which the register button becomes an unregister button. The
''' register handler compares the typed key against fixed keys and writes the outcome through the
''' same Management module. It sets DialogResult so the code that opened the form can tell whether
''' the stored state changed.
''' </summary>
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.BackColor = FendeTix.ColorScheme.modColorScheme.Color_FormBackColor
        ' The colour scheme is applied after InitializeComponent so that a designer-set BackColor
        ' cannot override it. The form is then placed by dtFunctions.SetFormLocation before it is
        ' shown.
        dtFunctions.SetFormLocation(Me)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a form opened with ShowDialog closes it and returns Cancel to
        ' the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Acts according to the current stored state: when unregistered it interprets the typed key,
    ''' and when registered it offers to unregister.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' The wait cursor is switched back to the default at the end of the handler, after every
        ' branch has run.
        Cursor.Current = Cursors.WaitCursor
        ' The whole handler does nothing when the button is disabled.
        If btnRegister.Enabled Then
            ' Unregistered path below; the registered path, where the button reads Unregister,
            ' starts at the Else further down.
            If Not FendeTix.DranoTro.Registry.Management.GetRegistered() Then
                ' Both sides are lower-cased, so a key typed in any mix of upper and lower case
                ' still matches. Each full registration key stores True and closes the form with
                ' OK.
                If txtRegistrationKey.Text.ToLower = ("198MGHNI27").ToLower Then
                    FendeTix.DranoTro.Registry.Management.SetRegistration(True)
                    MessageBox.Show("You have successfully registered the " & Application.ProductName & ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = DialogResult.OK
                ElseIf txtRegistrationKey.Text.ToLower = ("778GAM5587").ToLower Then
                    FendeTix.DranoTro.Registry.Management.SetRegistration(True)
                    MessageBox.Show("You have successfully registered the " & Application.ProductName & ".", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = DialogResult.OK
                ElseIf txtRegistrationKey.Text.ToLower = ("X481288907").ToLower Then
                    ' Each extension key calls a different ExtendRegistrationDate method. A False
                    ' return means an extension was already used, and the form closes with Cancel.
                    ' A True return closes it with OK and tells the user to relaunch.
                    Dim bolExtendSucess As Boolean
                    bolExtendSucess = FendeTix.DranoTro.Registry.Management.ExtendRegistrationDate1Week()
                    If bolExtendSucess = False Then
                        MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.DialogResult = DialogResult.Cancel
                    ElseIf bolExtendSucess = True Then
                        MessageBox.Show("You have successfully extended the evaluation period for this product by 2 week(s).  The program will now close, after which you will have to relaunch it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.DialogResult = DialogResult.OK
                    End If
                ElseIf txtRegistrationKey.Text.ToLower = ("X481288914").ToLower Then
                    Dim bolExtendSucess As Boolean
                    bolExtendSucess = FendeTix.DranoTro.Registry.Management.ExtendRegistrationDate2Week()
                    If bolExtendSucess = False Then
                        MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.DialogResult = DialogResult.Cancel
                    ElseIf bolExtendSucess = True Then
                        MessageBox.Show("You have successfully extended the evaluation period for this product by 2 week(s).  The program will now close, after which you will have to relaunch it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.DialogResult = DialogResult.OK
                    End If
                ElseIf txtRegistrationKey.Text.ToLower = ("X481288921").ToLower Then
                    Dim bolExtendSucess As Boolean
                    bolExtendSucess = FendeTix.DranoTro.Registry.Management.ExtendRegistrationDate3Week()
                    If bolExtendSucess = False Then
                        MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.DialogResult = DialogResult.Cancel
                    ElseIf bolExtendSucess = True Then
                        MessageBox.Show("You have successfully extended the evaluation period for this product by 3 week(s).  The program will now close, after which you will have to relaunch it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.DialogResult = DialogResult.OK
                    End If
                ElseIf txtRegistrationKey.Text.ToLower = ("X481288956").ToLower Then
                    Dim bolExtendSucess As Boolean
                    bolExtendSucess = FendeTix.DranoTro.Registry.Management.ExtendRegistrationDate8Week()
                    If bolExtendSucess = False Then
                        MessageBox.Show("You have already extended the evaluation period.  Unfortunately, you cannot extend this period more than once.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.DialogResult = DialogResult.Cancel
                    ElseIf bolExtendSucess = True Then
                        MessageBox.Show("You have successfully extended the evaluation period for this product by 8 week(s).  The program will now close, after which you will have to relaunch it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.DialogResult = DialogResult.OK
                    End If
                Else
                    ' An unrecognised key sets no DialogResult, so the form stays open. The
                    ' balloon points at the key box so the user can retry.
                    Me.MagnoBalloon.Show("You have specified an incorrect registration key for this software.  Please try again.", "Wrong Registration Key", txtRegistrationKey, BalloonTooltipIcon.Error, True)
                End If
            Else
                ' Only a Yes answer changes anything. No, or any other answer, leaves the
                ' registration and the form untouched.
                Select Case MessageBox.Show("Are you sure you'd like to unregister the product?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        FendeTix.DranoTro.Registry.Management.SetRegistration(False)
                        ' After clearing the stored flag, the form stays open and switches back to
                        ' the unregistered layout that Load would show. The next click then takes
                        ' the key-entry path.
                        Me.pnlRegistration.Visible = False
                        Me.btnRegister.Text = "&Register"
                        Me.txtRegistrationKey.Text = ""

                    Case Windows.Forms.DialogResult.No
                End Select
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Chooses the layout from the stored registration state, before the user can click anything.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName & " Registration"
        If FendeTix.DranoTro.Registry.Management.GetRegistered() Then
            ' The key box is reused to display a status message while registered. That text is
            ' cleared if the user unregisters.
            Me.txtRegistrationKey.Text = "The " & Application.ProductName & " has already been registered."
            Me.pnlRegistration.Visible = True
            Me.btnRegister.Text = "&Unregister"
            Me.btnCancel.Text = "&Close"
            ' Hiding the order link means it can only be used while the product is unregistered.
            Me.lblOrder.Visible = False
        Else
            Me.pnlRegistration.Visible = False
        End If
    End Sub

    Private Sub frmRegister_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The colour is reapplied on every repaint, so a changed scheme colour appears the next
        ' time the form paints.
        Me.BackColor = FendeTix.ColorScheme.modColorScheme.Color_FormBackColor
    End Sub

    Private Sub lblOrder_LinkClicked(ByVal Sender As Object) Handles lblOrder.LinkClicked
        ' The order link hands this fixed web address to Process.Start, which opens it outside the
        ' program.
        Const WEB_PAGE As String = "http://www.product-vendor.example/default.aspx?CurrentPage=2"
        System.Diagnostics.Process.Start(WEB_PAGE)
    End Sub

End Class
