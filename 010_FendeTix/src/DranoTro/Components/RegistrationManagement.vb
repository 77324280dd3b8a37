' Keeps per-product trial and registration state as values under HKEY_CURRENT_USER, one subkey per
' RegisteredProduct, and turns it into trial events and results. RegistrationComplete must run
' before the trial checks: on first run it writes the first-run marker and a trial end date 15
' days ahead, which GetRegistrationDate and CheckRegistration later read back. The shared
' Registration1 to Registration6 names are the value names inside each product's subkey. The
' setters and extension methods overwrite those values, and the version helpers always use the
' Server product's subkey.
Imports Microsoft.Win32
Namespace DranoTro.Components
Public Class RegistrationManagement
    Friend Shared RegistrationPathTemplate As String = "SYSTEM\CurrentControlSet\Control\SystemProviderManagement"
    Friend Shared Registration1 As String = "SystemProvider1"
    Friend Shared Registration2 As String = "SystemProvider2"
    Friend Shared Registration3 As String = "SystemProvider3"
    Friend Shared Registration4 As String = "SystemProvider4"
    Friend Shared Registration5 As String = "SystemProvider5"
    Friend Shared Registration6 As String = "SystemProvider6"

    ''' <summary>
    ''' The enum's integer value is appended to the base path, so DesktopClient (1) maps to
    ''' "...SystemProviderManagement1" and each product gets its own subkey.
    ''' </summary>
    Public Shared ReadOnly Property RegistrationPath(ByVal RegisteredProduct As RegisteredProduct) As String
        Get
            Return "SYSTEM\CurrentControlSet\Control\SystemProviderManagement" & CInt(RegisteredProduct).ToString
        End Get
    End Property

    Public Enum RegisteredProduct As Integer
        Server
        DesktopClient
        EmailReceiver
        NetworkWorkstationAudit
        ActiveDirectory
        EnterpriseDatabaseConnector
        Other5
        Other6
        Other7
        Other8
    End Enum

    ''' <summary>
    ''' Does nothing for a registered product. Otherwise it raises exactly one event. TimeSpan.Days
    ''' truncates toward zero, so 2.9 days left reports 2, and 0.5 days or any past date gives 0 or
    ''' less, which ends the trial.
    ''' </summary>
    Public Shared Sub CheckRegistration(ByVal Product As RegisteredProduct)
        If GetRegistered(Product) = False Then
            'Application not registered
            'Check date
            Dim d As Date = GetRegistrationDate(Product)
            Dim Offset As TimeSpan
            Dim DaysRemaining As Integer
            Offset = d.Subtract(Now)
            DaysRemaining = Offset.Days
            If DaysRemaining <= 0 Then
                'Shutdown
                RaiseEvent OnRegistrationEvent(RegistrationEvent.TrialComplete, 0)
            Else
                RaiseEvent OnRegistrationEvent(RegistrationEvent.TrialReminder, DaysRemaining)
            End If
        End If
    End Sub

#Region " Update Registration "
    ''' <summary>
    ''' Handlers of OnRegistrationEvent get TrialComplete with DaysLeft 0, or TrialReminder with a
    ''' positive day count.
    ''' </summary>
    Public Enum RegistrationEvent As Integer
        TrialComplete
        TrialReminder
    End Enum
    Public Shared Event OnRegistrationEvent(ByVal [Event] As RegistrationEvent, ByVal DaysLeft As Integer)

#End Region

#Region " Registration Functions "
    ''' <summary>
    ''' Returns True when the trial has expired and False while days remain. For a registered
    ''' product it falls through and returns Nothing. The first-run step must come before the date
    ''' read, so the end date exists when it is read.
    ''' </summary>
    Public Shared Function RegistrationComplete(ByVal Product As RegisteredProduct)
        If GetFirstRun(Product) Then
            SetFirstRun(False, Product)
            SetRegistrationDate(Product)
        End If
        'Display for registration
        If GetRegistered(Product) = False Then
            Dim d As Date = GetRegistrationDate(Product)
            Dim Offset As TimeSpan
            Dim DaysRemaining As Integer
            Offset = d.Subtract(Now)
            DaysRemaining = Offset.Days
            If DaysRemaining <= 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Registration1 is stored by SetRegistration as the text "True" or "False". A missing value
    ''' gives CBool(Nothing), which is False. A null key or any exception also yields False.
    ''' </summary>
    Public Shared Function GetRegistered(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            ' CreateSubKey opens the key or creates it, so even a read leaves the product subkey
            ' in place.
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key IsNot Nothing Then
                Return CBool(key.GetValue(Registration1))
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registration2 holds the trial end date as text and is parsed with CDate. A missing value
    ''' converts to the default Date, so the trial counts as expired. A conversion failure shows the
    ''' message and returns Now, which also gives 0 days left.
    ''' </summary>
    Public Shared Function GetRegistrationDate(ByVal Product As RegisteredProduct) As Date
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key IsNot Nothing Then
                Return CDate(key.GetValue(Registration2))
            Else
                Return Now
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Now
        End Try
    End Function

    ''' <summary>
    ''' Only the presence of Registration3 matters, not its stored value. After any SetFirstRun
    ''' call, this returns False. It returns True for a missing value, a null key or an error.
    ''' </summary>
    Public Shared Function GetFirstRun(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key IsNot Nothing Then
                If key.GetValue(Registration3) Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End Try
    End Function

    Public Shared Sub SetFirstRun(ByVal IsFirstRun As Boolean, ByVal Product As RegisteredProduct)
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            key.SetValue(Registration3, IsFirstRun)
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Sub UnRegister(ByVal Product As RegisteredProduct)
        SetRegistration(False, Product)
    End Sub

    ''' <summary>
    ''' SetValue writes the Boolean as a string value, which GetRegistered converts back with CBool.
    ''' </summary>
    Public Shared Sub SetRegistration(ByVal Registered As Boolean, ByVal Product As RegisteredProduct)

        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            key.SetValue(Registration1, Registered)
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The end date is 15 days from now, so a check made right after this call reports 14 days,
    ''' because the span is just under 15 whole days.
    ''' </summary>
    Public Shared Sub SetRegistrationDate(ByVal Product As RegisteredProduct)
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            key.SetValue(Registration2, Now.AddDays(15))
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Registration5 records that an extension was used and is shared by all four Extend methods,
    ''' so only one extension per product ever succeeds. The new end date is counted from now, not
    ''' from the old end date: 8 days gives a reminder of 7 right away. An error shows the message
    ''' and returns False.
    ''' </summary>
    Public Shared Function ExtendRegistrationDate1Week(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key.GetValue(Registration5, False) = False Then
                'This is the first extension
                key.SetValue(Registration2, Now.AddDays(8))
                key.SetValue(Registration5, True)
                Return True
            Else
                'Already extended
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Same single-use rule as the one-week extension. The end date becomes now plus 15 days, so
    ''' the next check reports 14.
    ''' </summary>
    Public Shared Function ExtendRegistrationDate2Week(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key.GetValue(Registration5, False) = False Then
                'This is the first extension
                key.SetValue(Registration2, Now.AddDays(15))
                key.SetValue(Registration5, True)
                Return True
            Else
                'Already extended
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Same single-use rule. Now plus 21 days, so the next check reports 20.
    ''' </summary>
    Public Shared Function ExtendRegistrationDate3Week(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key.GetValue(Registration5, False) = False Then
                'This is the first extension
                key.SetValue(Registration2, Now.AddDays(21))
                key.SetValue(Registration5, True)
                Return True
            Else
                'Already extended
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Same single-use rule. Now plus 56 days, so the next check reports 55.
    ''' </summary>
    Public Shared Function ExtendRegistrationDate8Week(ByVal Product As RegisteredProduct) As Boolean
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(Product))
            If key.GetValue(Registration5, False) = False Then
                'This is the first extension
                key.SetValue(Registration2, Now.AddDays(56))
                key.SetValue(Registration5, True)
                Return True
            Else
                'Already extended
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to retrieve registration information.  This could be due to account security settings on this computer.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    'Set Version
    Public Shared Function CurrentVersion_Write()
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            ' The version is always kept under the Server product's subkey, whatever product is
            ' running, and any write error is ignored.
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(RegisteredProduct.Server))
            key.SetValue(Registration6, Application.ProductVersion)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reads Registration6 from the Server product's subkey. It returns Nothing when the value is
    ''' missing or on any exception.
    ''' </summary>
    Public Shared Function CurrentVersion_Read() As String
        Try
            Dim HKLM As RegistryKey = Registry.CurrentUser
            Dim key As RegistryKey = HKLM.CreateSubKey(RegistrationPath(RegisteredProduct.Server))
            If key IsNot Nothing Then
                Dim retval As String
                retval = CStr(key.GetValue(Registration6))
                Return retval
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region
End Class
End Namespace
