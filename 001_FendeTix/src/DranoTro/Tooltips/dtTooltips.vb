' Holds fixed tooltip strings for the tab page as public constants.
Namespace DranoTro.Tooltips
Module dtTooltips

    ' *** GENERAL ***
    Public Const Tooltip_TabpageTitle As String = "Switch Between Tabs"
    Public Const Tooltip_TabpageText As String = "To switch back to the folder listing, click this tab."

End Module
End Namespace
