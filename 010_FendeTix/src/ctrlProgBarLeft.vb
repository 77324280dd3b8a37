''' <summary>
''' Declares a member-less class kept out of the toolbox and design view.
''' </summary>
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
<Global.System.ComponentModel.ToolboxItem(False)> _
<Global.System.ComponentModel.DesignTimeVisible(False)> _
Public Class ctrlProgBarLeft

End Class
