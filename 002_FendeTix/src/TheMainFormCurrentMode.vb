''' <summary>
''' The page the main window shows. The task panel sets the View/Configure names and frmMain
''' switches on the short ones, so each pair is one value.
''' </summary>
Public Enum TheMainFormCurrentMode
    Folders
    Users
    Clients
    Log
    Bulletins
    cSpreadsheet
    ConfigureFolders = Folders
    ConfigureUsers = Users
    ViewAllConnectedClients = Clients
    ViewServerLog = Log
    ViewBulletins = Bulletins
End Enum
