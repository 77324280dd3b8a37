' Holds the fields and lifetime code of an export form. It declares the form's controls as
' event-bound fields and keeps the export's state in private fields. The constructor builds the
' controls through InitializeComponent, and disposal releases the component container. The state
' fields start at the ExportOption step, with an empty error list and a not-exporting flag, and
' hold the current thread, folder type, remote service and user once they are assigned.
Imports System.data.SqlClient
Imports FendeTix.DranoTro.Constants
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Imports
Imports FendeTix.DranoTro.Components.Services.Server
Imports System.Threading

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents, so any method with a Handles clause naming one of these
    ''' fields is hooked to it, and assigning a new control to the field moves those handlers to the
    ''' new instance.
    ''' </summary>
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel6 As FendeTix.MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlImportExport As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel4 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lstExport As FendeTix.MagnoListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents btnBrowse As FendeTix.DraderelButton
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents MagnoPanel13 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel14 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlExportPath As FendeTix.MagnoPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkExportToServer As System.Windows.Forms.RadioButton
    Friend WithEvents chkExportToFile As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents MagnoPanel8 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel9 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel10 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel11 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel16 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel17 As FendeTix.DraderelPanel
    Friend WithEvents DraderelProgressCool1 As FendeTix.DraderelProgressCool
    Friend WithEvents DraderelPanel18 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel19 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel22 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel23 As FendeTix.DraderelPanel
    Friend WithEvents DraderelLabel1 As FendeTix.DraderelLabel
    Friend WithEvents DraderelPanel20 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel21 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel12 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel15 As FendeTix.DraderelPanel
    Friend WithEvents DraderelLabel3 As FendeTix.DraderelLabel
    Friend WithEvents DraderelPanel24 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel25 As FendeTix.DraderelPanel

    ''' <summary>
    ''' The step starts at ExportOption each time a form is created, because field initializers run
    ''' at construction.
    ''' </summary>
    Dim varCurrentStep As TheCurrentStep = TheCurrentStep.ExportOption
    Dim varCurrentThread As Threading.Thread
    Dim varCurrentFolderType As TheFolderType
    ''' <summary>
    ''' An untyped ArrayList created empty with the form, so it is never Nothing, even before any
    ''' error is added.
    ''' </summary>
    Dim varCurrentErrors As New ArrayList

    Dim varCurrentRemoteServerWebService As ServerComponentService
    ''' <summary>
    ''' False until set, so the form begins in the not-exporting state.
    ''' </summary>
    Dim varCurrentIsExporting As Boolean = False
    Dim varCurrentUser As User

    ''' <summary>
    ''' InitializeComponent must run here before any control field is used; until it does, those
    ''' WithEvents fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, meaning Dispose was called in code
        ' rather than from the finalizer; the Nothing check covers a form whose container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the Form's own cleanup happens whether or not the
        ' container existed.
        MyBase.Dispose(disposing)
    End Sub
End Class
