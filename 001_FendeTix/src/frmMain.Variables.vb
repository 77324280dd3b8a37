Option Strict Off

Imports System.IO
Imports System.Resources
Imports System.Threading
Imports System.Windows.Forms
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports System.Drawing
Imports FendeTix.Generic
Imports FendeTix.DranoTro.Generic.Language
Imports System.ComponentModel
Imports System.Xml.XPath
Imports FendeTix.Generic.Components
Imports System.Security.Cryptography
Imports FendeTix.Generic.Components.Encryption
Imports HTMLConverter
Imports FendeTix.Generic.Components.Dates
Imports FendeTix.Generic.Components.Controls.Forms
Imports FendeTix.Generic.Components.Win32

#Region "frmMain"
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Designer Variables"
    Private components As System.ComponentModel.IContainer
    Friend WithEvents MagnoPanel4 As MagnoPanel
#End Region

#Region "Variables"
#Region "Directory browsing variables"
#End Region
#Region "Documents"
#End Region
#Region "Directory browsing variables"

    '========================================================
    'Collections used in the directory browsing process.
    '========================================================
    Private xCurrentCollection_WorkOrders() As Object
    Private xCurrentCollection_Users() As Object
    '========================================================
    'This currentmanagementmode variable is specifically designed
    'for the management of launching application modes.  Any time
    'a dialog box is open for changing management mode, for instance
    'in the process of changing a client's department information,
    'the current management mode is changed to that appropriate value
    'as defined by the TheCurrentManagementMode enumeration.
    '
    'This allows for the closeme button in the upper right hand corner
    'and the downloadsinglefile/downloadcollectionfiles functions to
    'identify which file is to be downloaded or closed.  If this is
    'not done, only one function can be called at one time accurately,
    'which is something we must (at least loosely) avoid if possible.
    '========================================================

#End Region
#Region "Rendition variables"
    Public GetWorkOrderInformationThread As Thread
    Public GetRenderDetailsThread As Thread
    ''' <summary>
    ''' Invoking a delegate field that is still Nothing throws a NullReferenceException, so these
    ''' must be assigned before they are called.
    ''' </summary>
    Public RenderDeletion_Variable As RenderDeletion_Delegate
    Public RenderTransfer_Variable As RenderTransfer_Delegate
#End Region

    Private thread_Dashboard As Thread

#End Region
End Class
#End Region
