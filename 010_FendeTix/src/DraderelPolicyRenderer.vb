''' <summary>
''' Lets a form tag each of its controls with a field name and then disables the controls whose
''' field the current user security policy marks as restricted. As an extender provider it adds a
''' FieldName property to every control, keeping the control-to-name pairs in a hashtable. Changing
''' a field name or swapping the policy both call Refresh, which walks every tagged control and asks
''' the policy about its field. Restricted controls are switched off, and unrestricted
''' DraderelBoxCollection controls get their layout recalculated.
''' </summary>
<System.ComponentModel.ProvideProperty("FieldName", GetType(System.Windows.Forms.Control))> _
Public Class DraderelPolicyRenderer
    Inherits System.ComponentModel.Component
    Implements System.ComponentModel.IExtenderProvider

#Region "Variables"
    ''' <summary>
    ''' Keys are the extended controls and values are their field names, so setting a name again for
    ''' the same control overwrites the old one.
    ''' </summary>
    Private CurrentControlCollection As New Collections.Hashtable
    ''' <summary>
    ''' Starts with a policy instance rather than Nothing, so Refresh does real work even before a
    ''' policy is assigned.
    ''' </summary>
    Private CurrentSecurityPolicy_Variable As New DranoTro.Components.UserSecurityPolicy
#End Region

#Region "Properties"



#Region "ExtenderProvider Component"
    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        ' Only Control instances receive the FieldName property; any other component returns
        ' False.
        If TypeOf extendee Is Windows.Forms.Control Then
            Return True
        Else
            Return False
        End If
    End Function

#Region "Properties"
    Public Property CurrentSecurityPolicy() As DranoTro.Components.UserSecurityPolicy
        Get
            Return CurrentSecurityPolicy_Variable
        End Get
        Set(ByVal value As DranoTro.Components.UserSecurityPolicy)
            ' Refresh runs right after the swap, so controls are re-checked against the new policy
            ' at once.
            CurrentSecurityPolicy_Variable = value
            Refresh()
        End Set
    End Property
#End Region

    Public Sub SetFieldName(ByVal ctrl As System.Windows.Forms.Control, ByVal Name As String)
        ' Every assignment, including the designer's initial ones, triggers a full Refresh over
        ' all tagged controls.
        CurrentControlCollection(ctrl) = Name
        Refresh()
    End Sub

    Public Function GetFieldName(ByVal ctrl As System.Windows.Forms.Control) As String
        If CurrentControlCollection.Contains(ctrl) Then
            Return CurrentControlCollection(ctrl)
        End If
        ' A control that was never tagged gets an empty name rather than Nothing.
        Return ""
    End Function
#End Region

#End Region


#Region "System Declarations"
    Public Sub Refresh()
        ' A Nothing policy skips the whole pass, so no control is changed.
        If CurrentSecurityPolicy_Variable IsNot Nothing Then
            For Each ctrl As Windows.Forms.Control In CurrentControlCollection.Keys
                ' The TypeOf test comes first so AndAlso never compares a non-string Tag with
                ' "ignore".
                If TypeOf ctrl.Tag Is String AndAlso ctrl.Tag = "ignore" Then
                    Continue For
                End If

                Dim ControlReference As String = CurrentControlCollection.Item(ctrl)

                ' Refresh never sets Enabled to True. It only disables restricted controls and
                ' recalculates the layout of unrestricted DraderelBoxCollection controls.
                If IsControlRestricted(ControlReference) Then
                    ' Select Case True takes the first matching type test; every branch ends by
                    ' setting Enabled to False.
                    Select Case True
                        Case TypeOf ctrl Is Windows.Forms.TextBox
                            DirectCast(ctrl, Windows.Forms.TextBox).Enabled = False
                        Case TypeOf ctrl Is Windows.Forms.Button
                            Dim btn = DirectCast(ctrl, Windows.Forms.Button)
                            btn.Enabled = False
                        Case TypeOf ctrl Is Windows.Forms.ComboBox
                            DirectCast(ctrl, Windows.Forms.ComboBox).Enabled = False
                        Case Else
                            ctrl.Enabled = False
                    End Select
                Else
                    Select Case True
                        Case TypeOf ctrl Is DraderelBoxCollection
                            CType(ctrl, DraderelBoxCollection).CalculateLayout()
                    End Select
                End If
            Next
        End If
    End Sub

#Region "Apply Restrictions based on Mouse Event"
    Public Sub Button_Clicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If sender.Enabled = False Then
            sender.Enabled = False
        End If
    End Sub
#End Region

    Public Function IsControlRestricted(ByVal FieldReferenceName As String) As Boolean
        ' Reads through the property, so it always asks whichever policy is current.
        Return CurrentSecurityPolicy.IsRestricted(FieldReferenceName)
    End Function

#End Region


End Class
