' Enumerations of the shared controls and wizards, with the members their callers use.

''' <summary>Colour of a DraderelPanel or DraderelLabel; resolved by name in DraderelPanel.ColorFromMode.</summary>
Public Enum TheDraderelPanelColor
    None
    [Default]
    Accent
    AntiqueWhite
    BackColor
    BackgroundColor
    Black
    Black2
    Control
    Dark
    DarkBorder
    DarkBorder2
    DarkLamb
    DocumentBackground
    DraderelAmbientColor
    Form
    FormBackColor
    GlassBlack
    GradientMode
    Gray
    Gray10
    Green
    Light
    MainColor
    MDIChildBackground
    MoneyGreen
    NavigationColor
    OfficeXP10
    Panel1
    Panel2
    RightThinVDark
    SectionColor
    Silver
    SoftBlue
    Standard
    StickyNoteYellow
    SubColor
    TabBackColor
    TheOfficeStyleColor
    TitleBar
    TopPanel
    Transparent
    TreeViewBackground
    VistaSilver
    White
    WhiteBox
    WhiteColor
End Enum

''' <summary>Colour of a MagnoPanel or MagnoLabel; resolved by name like TheDraderelPanelColor.</summary>
Public Enum TheMagnoPanelColor
    None
    _Dockbar
    _DockbarText
    _HeaderTop
    _ItemPane
    _Tasklist
    BackColor
    Background
    Beige
    Black
    Blue
    Blue_Blue
    BlueBorder
    BlueColored
    Border
    ClassicToolBar_ALT1
    Client
    ClientColor
    cmGreyLight
    cmRed
    cmWhite
    cmWhiteLightBlue
    Content
    Custom
    Dark
    DarkBorder
    DarkBorder2
    Darkest
    DarkGray
    DarkModern
    [Default]
    Default1Black
    DefaultOnOff
    DefaultSilver
    DefaultWhite
    Form
    FormBackColor
    FrameBlack
    FromBackgroundColorTable
    FromColorTable
    FromThemeBorder
    FullWhite
    Gradient
    Gradient2Very_Dark_Red
    GradientBlue
    GradientColor
    Grain
    Gray
    Gray25
    Header
    HeaderSeparator
    HighContrast
    IceWhite
    IMAP
    info
    infoLine
    LabelText
    LavendarBlueGradient
    Light
    LightBlueMode
    LightFill
    LightGray
    LightGrey
    MagnoBlue
    MagnoGreen
    MagnoTan
    MainColor
    Medium
    MediumGray
    Mode_ExtremeBrown
    Mode_WhiteBeigeBorder
    mpElement
    mpForm
    Normal
    Office2003Face3
    Office2003Fill
    Olive
    OutlookNavItems
    Panel_Band
    PANEL_BODY
    Plain
    Right
    SideBar
    SIDEBAR_FLOATING
    SIDEBAR_HEADER
    SidePanel
    Silver
    SkyBlue
    SoftYellow
    SolidColor
    SolidWhite
    Spring
    Status
    StatusColor
    Style2000
    TextBox
    TopPanel
    VeryWhite
    White
    White_
    WhiteContainer
    Yellow
End Enum

''' <summary>How a MagnoListBox draws its items.</summary>
Public Enum MagnoListBoxType
    Standard
    GroupBy
    UnderlineLink
    None
    CheckedListBox
    [Default]
    LinkLabelStyle
    Normal
    Notes
    WorkOrderItems
End Enum

''' <summary>The older name of MagnoListBoxType; shared members keep its values.</summary>
Public Enum DraderelListBoxType
    Standard = MagnoListBoxType.Standard
    GroupBy = MagnoListBoxType.GroupBy
    None = MagnoListBoxType.None
    DynamicListBox = 100
    EmailList = 101
    HourGlass = 102
End Enum

''' <summary>Kind of value a selection item edits.</summary>
Public Enum SelectionItemType
    None
    ComboBox
    Currency
    DateTime
    DropDown
    Length
    LengthOfTime
    Note
    Standard
    [Text]
    TextBox
End Enum

''' <summary>
''' Wizard steps. First is 0 and the steps follow one another, so Back and Next take or add 1;
''' None (-1) means no step was given, and Finish is 9, the finish page of the export wizard. The
''' other wizards' names stand for the same positions, so WizardOutline shows them alike.
''' </summary>
Public Enum TheCurrentStep
    None = -1
    First = 0
    Second
    Third
    Fourth
    Fifth
    Sixth
    Seventh
    Eighth
    Finish = 9
    Step1 = First
    Step2
    Step3
    Step4
    Step_One = First
    Step_Two
    Step_Three
    Step_Four
    Step_Five
    Step_Six
    SelectReportOptions = First
    SearchOptions
    DefineReport
    ExportOption = Second
    File = Fourth
    Welcome = First
    InstructionsOfCurrentNotification
    Configuration = 10
    Customize
    AutomationSchedule
End Enum

''' <summary>State shown by the task bar progress.</summary>
Public Enum TaskBarState
    None
    Intermediate
    [Error]
End Enum

''' <summary>
''' How a DranoTroPanel may be folded or sized: None, psNormal and Default keep it as laid out;
''' PanelResize lets its bottom edge be dragged; Minimized folds it to its header and Expanded,
''' Restore and ControlCurrentHeight open it to its height.
''' </summary>
Public Enum TheMinimizationMode
    None
    psNormal
    [Default]
    PanelResize
    ControlCurrentHeight
    Restore
    Minimized
    Expanded
End Enum
