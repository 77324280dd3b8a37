' Declares, as Friend WithEvents fields, the child controls of a settings user control. These
' include startup check boxes, contact and address text boxes, port text boxes with a TCP default
' button, and a user field list with add, edit and remove buttons. There are also buttons that
' open configuration for statuses, product types, locations, departments and categories, and an
' automation list with add, edit, delete and move-down buttons. The class is partial, so these
' declarations join the rest of ctrlSettings in one type.
Partial Public Class ctrlSettings
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every control below is declared WithEvents, so any Handles clause that names a field stays
    ''' bound to whatever instance the field holds. Assigning a new control to the field moves those
    ''' handlers to it. Assigning Nothing detaches them without disposing the old control. Because
    ''' the fields are Friend, code anywhere in the assembly can reassign them and so rewire the
    ''' handlers.
    ''' </summary>
    Friend WithEvents btnTCPDefault As System.Windows.Forms.Button
    ''' <summary>
    ''' Check boxes report their state through the Boolean Checked property, so each startup option
    ''' read from them is simply on or off, with no third state unless ThreeState is set on the
    ''' control.
    ''' </summary>
    Friend WithEvents chkLockServer As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkStartupSecurity As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents chkTipOfTheDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinimizeToTray As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The address and contact fields are plain text boxes, so whatever the user types, including
    ''' an empty entry, reaches readers of Text unchanged; any format rule for postal code or phone
    ''' has to be applied by the code that reads them.
    ''' </summary>
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtStreet2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtStreet1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator5 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator6 As ctrlTextSeparator
    Friend WithEvents txtWebClient As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Port numbers are held as text, so a value must be parsed and range-checked before use; for
    ''' example, an entry of 70000 parses as an integer but falls outside the 0 to 65535 range a TCP
    ''' port allows.
    ''' </summary>
    Friend WithEvents txtDefaultPort As System.Windows.Forms.TextBox
    Friend WithEvents txtAuxPort As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator15 As ctrlTextSeparator
    ''' <summary>
    ''' These headers belong to a list view only once added to its Columns collection; their
    ''' position there, not the order declared here, decides which subitem each column shows.
    ''' </summary>
    Friend WithEvents colUserFieldName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colUserFieldDataType As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstUserFields As FendeTix.ListViewDoubleBuffered
    Friend WithEvents btnUserFieldRemove As System.Windows.Forms.Button
    Friend WithEvents btnUserFieldEdit As System.Windows.Forms.Button
    Friend WithEvents btnUserFieldAdd As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator14 As ctrlTextSeparator
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnConfigureStatuses As System.Windows.Forms.Button
    Friend WithEvents MagnoTextSeparator1 As MagnoTextSeparator
    Friend WithEvents MagnoTextSeparator2 As MagnoTextSeparator
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents MagnoTextSeparator3 As MagnoTextSeparator
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents MagnoTextSeparator4 As MagnoTextSeparator
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents MagnoTextSeparator5 As MagnoTextSeparator
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents btnConfigureProductTypes As System.Windows.Forms.Button
    Friend WithEvents btnConfigureLocations As System.Windows.Forms.Button
    Friend WithEvents btnConfigureDepartments As System.Windows.Forms.Button
    Friend WithEvents btnConfigureCategories As System.Windows.Forms.Button
    ''' <summary>
    ''' The automation list and its buttons use custom types; btnAutomationDown is declared as a
    ''' DraderelButton, unlike its sibling buttons, so any Handles clause naming it must use an
    ''' event that type raises.
    ''' </summary>
    Friend WithEvents lstAutomations As MagnoListBox
    Friend WithEvents btnAutomationDelete As System.Windows.Forms.Button
    Friend WithEvents btnAutomationEdit As System.Windows.Forms.Button
    Friend WithEvents btnAutomationAdd As System.Windows.Forms.Button
    Friend WithEvents btnAdvanced As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAutomationDown As FendeTix.DraderelButton
    ''' <summary>
    ''' The four renderer fields are held as fields of the control rather than as locals, so each
    ''' stays referenced for as long as the settings control does.
    ''' </summary>
    Friend WithEvents MagnoRenderer9 As FendeTix.MagnoRenderer
    Friend WithEvents MagnoRenderer10 As FendeTix.MagnoRenderer
    Friend WithEvents MagnoRenderer11 As FendeTix.MagnoRenderer
    Friend WithEvents MagnoRenderer12 As FendeTix.MagnoRenderer

End Class
