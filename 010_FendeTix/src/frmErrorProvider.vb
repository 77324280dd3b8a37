' Window that closes on its Close button; the constructor positions it with
' dtFunctions.SetFormLocation once its controls are built.
Partial Public Class frmErrorProvider

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        dtFunctions.SetFormLocation(Me)
    End Sub

#Region " Public Member Declarations "

#End Region

#Region " Private Member Declarations "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region
End Class
