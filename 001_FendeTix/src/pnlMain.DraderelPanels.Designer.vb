Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
End Class
