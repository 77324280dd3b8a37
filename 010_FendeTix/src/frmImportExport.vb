' Holds the designer-managed part of an import wizard form together with its state. The
' constructor builds the controls through InitializeComponent, while the field initializers set
' the starting state: the wizard at its first step, staff as the default user type, an empty error
' list and one service object per form.
Imports FendeTix.DranoTro.Components
Imports System.io
Imports System.Threading
Imports System.Security.Principal
Imports FendeTix.DranoTro.Components.Services.Server

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the designer container, and the Nothing check covers a
        ' form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the form's own resources are released even when the
        ' container was Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses; these fields stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel6 As FendeTix.DraderelPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents DraderelPanel4 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel5 As FendeTix.DraderelPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator4 As ctrlTextSeparator
    Friend WithEvents DraderelPanel13 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel14 As FendeTix.DraderelPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents DraderelPanel11 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel12 As FendeTix.DraderelPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBrowse As FendeTix.DraderelButton

#Region "Constructor"
    ''' <summary>
    ''' Field initializers run before this body, so the state fields already hold their defaults
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Variables"

    'Wizard Variables
    Private varCurrentStep As TheCurrentStep = TheCurrentStep.First

    'Import Variables
    ''' <summary>
    ''' This starts at zero until a different username import option is chosen.
    ''' </summary>
    Private varCurrentDefaultUsernameImportType As Integer = 0
    Private varCurrentDefaultUserType As TheUserType = TheUserType.Staff
    Private varCurrentDefaultPassword As String = ""
    ''' <summary>
    ''' Created when the form is constructed, so each form instance gets its own service object.
    ''' </summary>
    Private varCurrentWebService As New ServerComponentService
    Private varCurrentItemsToBeImported As Object

    Private varCurrentUsername As String = "Administrator"
    Private varCurrentPassword As String = ""

    ''' <summary>
    ''' Starts empty and is an untyped ArrayList, so it accepts any kind of object.
    ''' </summary>
    Private varCurrentErrors As New ArrayList
    ''' <summary>
    ''' Starts False, so a newly built form is not yet importing.
    ''' </summary>
    Private varCurrentIsImporting As Boolean = False

#End Region
End Class
