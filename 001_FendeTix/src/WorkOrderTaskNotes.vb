' Keeps a work order and its ctrlWorkOrder control as public properties, and handles clicks on
' btnItemAdd.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.SubControls
Imports FendeTix.Reflection
Public Class WorkOrderTaskNotes
    ''' <summary>
    ''' Nothing in this class assigns either property, so callers set them.
    ''' </summary>
    Public Property CurrentWorkOrder As WorkOrder
    Public Property CurrentWorkOrderControl As ctrlWorkOrder

    Private Sub btnItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAdd.Click

    End Sub

End Class
