' Extender component that gives controls on the same form a FieldName property and shows only the
' controls whose FieldName matches CurrentPolicy. Names are kept in a Hashtable keyed by control.
' Setting a name or the policy re-runs Refresh, which sets Visible on every control that has an
' entry.
Imports System.ComponentModel
<ProvideProperty("FieldName", GetType(Control))> _
Public Class DraderelComponentName
    Inherits Component
    Implements IExtenderProvider
    Private CurrentControlCollection As New Hashtable
    Private xCurrentPolicy As String
    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        ' Returns True for any extendee that isn't a DraderelComponentName; for one that is, the
        ' If fails and the function returns its default False.
        If (TypeOf extendee Is DraderelComponentName) = False Or TypeOf extendee Is Control Then
            Return True
        End If
    End Function
    Public Sub SetFieldName(ByVal ctrl As Control, ByVal Text As String)
        CurrentControlCollection.Item(ctrl) = Text
        Refresh()
    End Sub
    Public Function GetFieldName(ByVal ctrl As Control) As String
        If CurrentControlCollection.Contains(ctrl) = True Then
            Return CurrentControlCollection.Item(ctrl)
        Else
            ' A control that was never given a name reports an empty string and is not touched by
            ' Refresh.
            Return ""
        End If
    End Function
    Public Property CurrentPolicy As String
        Set(ByVal value As String)
            xCurrentPolicy = value
            Refresh()
        End Set
        Get
            Return xCurrentPolicy
        End Get
    End Property
    ''' <summary>
    ''' Example: with the policy "Admin", a control named "Admin" is shown and one named "User" is
    ''' hidden. While the policy is Nothing, VB string comparison treats it as equal to "", so
    ''' controls with an empty name stay visible.
    ''' </summary>
    Public Sub Refresh()
        Dim Temp As Control
        For Each Temp In CurrentControlCollection.Keys
            If CurrentControlCollection.Item(Temp) = CurrentPolicy Then
                Temp.Visible = True
            Else
                Temp.Visible = False
            End If
        Next
    End Sub
End Class
