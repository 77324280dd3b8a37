' Hides this control class from the Toolbox; its body declares no members.
Option Explicit On
<System.ComponentModel.ToolboxItem(False)> _
Public Class DraderelBoxLeftItem

End Class
