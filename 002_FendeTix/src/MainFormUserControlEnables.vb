''' <summary>
''' The user controls of the main window, as the busy indicator on each (its CurrentStep) names
''' them.
''' </summary>
Public Enum MainFormUserControlEnables
    cFolders_UserControl
End Enum
