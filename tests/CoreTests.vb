Imports System.Windows.Forms
Imports FendeTix
Imports FendeTix.DranoTro.Components
Imports Xunit

' The suite's calls to the vendor's Central service, answered by the stand-in stubs/Central on
' 127.0.0.1, where 010's proxy points by default: Central holds no licences and no updates.
Public Class CoreTests
    Implements IDisposable

    Private ReadOnly Central As Net.HttpListener = Global.Central.StandIn.Start(Global.Central.StandIn.DefaultPrefix)

    Public Sub Dispose() Implements IDisposable.Dispose
        Central.Close()
    End Sub

    ' Online registration asks Central, which refuses the key: the product stays unregistered.
    <Fact>
    Public Sub OnlineRegistrationIsRefusedAndTheProductStaysUnregistered()
        Dim Product As RegistrationManagement.RegisteredProduct = RegistrationManagement.RegisteredProduct.Other8
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(RegistrationManagement.RegistrationPath(Product), False)
        Using Dialog As New ProductRegistrationDialog With {.CurrentRegisteredProduct = Product, .CurrentProductGUID = "ffb48b89-9ee2-43db-a638-e4e19a31905f"}
            Dialog.Show()
            Dialog.Controls.Find("txtLicenseKey", True)(0).Text = "ABCD1234-EFGH5678"
            Assert.Equal({"You have specified an incorrect license for this software.  Please try again."}, MessagesShownBy(AddressOf Dialog.RegisterOnline))
        End Using
        Assert.False(RegistrationManagement.GetRegistered(Product))
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(RegistrationManagement.RegistrationPath(Product), False)
    End Sub

    ' The update check finds no newer version, and feedback is received.
    <Fact>
    Public Sub UpdateCheckFindsNoUpdateAndFeedbackIsReceived()
        Dim Check As New CheckForUpdates
        Assert.True(Check.CurrentWebService.IsConnected)
        Assert.False(Check.CheckForUpdatesFound)
        Assert.True(WebServicesLayer.Services.DraderelService.Products_SubmitRequestOrDefect("Summary", "Description", "Linux", "DranoTro", "", "tester@example.com", "", "YOUR_ASSEMBLY_KEY"))
    End Sub

End Class

Public Module CoreTestHelpers

    ' Runs Action on this thread, closing each message box it shows; returns their texts.
    Public Function MessagesShownBy(ByVal Action As Action) As String()
        Dim Shown As New List(Of String)
        Using Closer As New Timer With {.Interval = 200}
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = "MessageBoxForm").ToArray
                                            Shown.Add(CStr(Box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                                            Box.Close()
                                        Next
                                    End Sub
            Closer.Start()
            Action()
        End Using
        Return Shown.ToArray
    End Function

End Module
