' Windows Forms user control part holding the current policy renderer.
Partial Public Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents binds Handles clauses to whichever instance is assigned here.
    ''' </summary>
    Public WithEvents CurrentPolicyRenderer As DraderelPolicyRenderer

#End Region

End Class
