' Windows Forms wizard form that holds its designer-created controls: panels, labels, radio
' buttons for the database kind, and Back, Next and Cancel buttons. It also keeps the wizard's
' state: the current mode, the current step, the chosen database type and a thread reference. The
' constructor builds the controls first and then selects the first step. Dispose releases the
' component container before the base form cleans up.
Imports FendeTix.DranoTro.components.data
Imports System.Threading

Partial Public Class frmDatabaseWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, where managed objects must not be touched, and
        ' components stays Nothing when no non-visual components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container that non-visual components are added to so they are released together in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these fields through Handles clauses.
    ''' </summary>
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DraderelPanel7 As DraderelPanel
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents lblWelcome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlWelcome As DraderelPanel
    Friend WithEvents imgUpgradeDatabase As System.Windows.Forms.PictureBox
    Friend WithEvents lblUpgradeDatabase As MagnoWebLabel
    Friend WithEvents imgCreateDatabase As System.Windows.Forms.PictureBox
    Friend WithEvents lblCreateDatabase As MagnoWebLabel
    Friend WithEvents pnlCreateDatabaseSelection As DraderelPanel
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkCreateMySQL As System.Windows.Forms.RadioButton
    Friend WithEvents chkCreateSQL As System.Windows.Forms.RadioButton
    Friend WithEvents chkCreateAccess As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCreateAccessDatabasePath As DraderelPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator4 As ctrlTextSeparator
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlSqlDatabaseCreateServer As DraderelPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator5 As ctrlTextSeparator

#Region "Enums"
    Private varCurrentMode As TheCurrentMode

#End Region

#Region "Variables"
    Private varCurrentStep As TheCurrentStep
    ''' <summary>
    ''' The database type starts as Access until another choice replaces it.
    ''' </summary>
    Private varCurrentDatabaseType As DbType = DbType.Access

    Private varCurrentFindFileThread As Thread

#End Region


#Region "Non-Sub Routines"


#End Region


    ''' <summary>
    ''' InitializeComponent must come first so the controls exist before the first step is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Setting CurrentStep renders the step, so the wizard opens on the welcome page.
        CurrentStep = TheCurrentStep.First
    End Sub

End Class
