Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DraderelPanel4 As DraderelPanel
End Class
