''' <summary>
''' The date filter popup of an automation action's date field: frmConfigDate, whose number-of-days
''' option its caller captions as days from today.
''' </summary>
Public Class frmConfigDateAutomationAction
    Inherits frmConfigDate
End Class
