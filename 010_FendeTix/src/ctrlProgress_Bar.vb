''' <summary>
''' Hidden from the toolbox and designer; DraderelProgress places it as its sliding highlight.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
<System.ComponentModel.DesignTimeVisible(False)> _
Public Class ctrlProgress_Bar

End Class
