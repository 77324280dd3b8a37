''' <summary>
''' Member-less class, hidden from the toolbox and design view.
''' </summary>
<Global.System.ComponentModel.ToolboxItem(False)> _
<Global.System.ComponentModel.DesignTimeVisible(False)> _
Public Class ctrlProgBarRight

End Class
