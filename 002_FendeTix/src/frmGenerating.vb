' Shows a small progress window while one background job runs on its own thread: an HTML export of
' the main form's log list, a data backup or an automated backup, chosen by GenerationType when
' the form loads. Callers must set GenerationType and GeneratePath before showing the form,
' because Load reads them. The worker thread never touches controls directly; it reads the log
' list, hides the form and closes it through Invoke on the UI thread. The cancel button, the
' Closing handler and the worker share xGenerationThread, which decides whether a close is
' allowed.
Imports System.Threading
Imports FendeTix.ColorScheme.modColorScheme
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Session
Imports FendeTix.DranoTro.Organization

Public Class frmGenerating
  Inherits System.Windows.Forms.Form

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

  Private Delegate Sub del_RenderMessage(ByVal Message As String)
  Private Delegate Sub del_InitializationProcedure()
  Private xGeneratePath As String
  Private xGenerationType As TheGenerationType = Nothing
  ''' <summary>
  ''' Set in Load, cleared only by the cancel button; the Closing handler checks whether it is still
  ''' set.
  ''' </summary>
  Private xGenerationThread As Thread

  Public Property GenerationType() As TheGenerationType
    Get
      Return xGenerationType
    End Get
    Set(ByVal Value As TheGenerationType)
      xGenerationType = Value
    End Set
  End Property

  Public Property GeneratePath() As String
    Get
      Return xGeneratePath
    End Get
    Set(ByVal Value As String)
      xGeneratePath = Value
    End Set
  End Property

  Private Sub frmGenerating_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.BackColor = Color_MiddlePanel
    lblStat.ForeColor = Color_LabelText
    SetFormLocation(Me)
    ' If GenerationType matches none of these cases, no thread starts and the form stays open
    ' until the user closes it.
    Select Case Me.GenerationType
      Case TheGenerationType.TableHTML
        ' Only the HTML export keeps the designer's title and label text, and only its thread is
        ' added to Server.CurrentLoadedThreads.
        xGenerationThread = New Thread(AddressOf GenerateReport)
        Server.CurrentLoadedThreads.Add(xGenerationThread)
        xGenerationThread.Start()
      Case TheGenerationType.ExceptionIndex
        Me.Text = "Upload Exception(s)"
        lblStat.Text = "Uploading Exception(s)..."
        xGenerationThread = New Thread(AddressOf Me.GenerateExceptionUpload)
        xGenerationThread.Start()
      Case TheGenerationType.DataBackup
        Me.Text = "Generating Backup"
        lblStat.Text = "Generating backup.  Please wait..."
        xGenerationThread = New Thread(AddressOf Me.GenerateBackup)
        xGenerationThread.Start()
      Case TheGenerationType.DataRestore
        Me.Text = "Restoring Backup"
        lblStat.Text = "Restoring backup.  Please wait..."
        xGenerationThread = New Thread(AddressOf Me.GenerateRestore)
        xGenerationThread.Start()
      Case TheGenerationType.AutoBackup
        Me.Text = "Generating Automated Backup"
        lblStat.Text = "Generating automated backup.  Please wait..."
        xGenerationThread = New Thread(AddressOf Me.GenerateAutoBackup)
        xGenerationThread.Start()
    End Select
  End Sub

  Public Sub GenerateReport()
    ' Waits one second on the worker thread before reading the log, while the form is already
    ' showing.
    System.Threading.Thread.Sleep(1000)
    Dim xContent As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
      "<html>" & _
      "	<head>" & _
      "		<title>BrareLio DranoTro Server Export File</title>" & _
      "	</head>" & _
      "	<body>" & _
      "		<TABLE id=""Table1"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"" style=""HEIGHT: 64px"">" & _
      "			<TR>" & _
      "				<TD width=""167"" height=""23""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>Fenranor " & _
      "							DranoTro 2003</STRONG></FONT></TD>" & _
      "				<TD height=""23"">" & _
      "					<P align=""right""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & FormatDateTime(Now, DateFormat.LongDate) & "</FONT></P>" & _
      "				</TD>" & _
      "			</TR>" & _
      "			<TR>" & _
      "				<TD width=""167"" height=""1""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">Server " & _
      "						Log Export</FONT></TD>" & _
      "				<TD height=""1""></TD>" & _
      "			</TR>" & _
      "			<TR>" & _
      "				<TD width=""167"" height=""23""></TD>" & _
      "				<TD height=""23""></TD>" & _
      "			</TR>" & _
      "			<TR>" & _
      "				<TD colSpan=""3"">" & _
      "				</TD>" & _
      "			</TR>" & _
      "		</TABLE>" & _
      "		<TABLE id=""Table2"" borderColor=""lightgrey"" cellSpacing=""0"" cellPadding=""0"" width=""100%""" & _
      "			border=""1"" borderColorLight=""lightgrey"" style=""HEIGHT: 48px"" borderColorDark=""lightgrey"">" & _
      "			<TR>" & _
      "				<TD width=""57"" height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>ID</STRONG></FONT></TD>" & _
      "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>Operation</STRONG></FONT></TD>" & _
      "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>User</STRONG></FONT></TD>" & _
      "				<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>Date &amp; " & _
      "							Time</STRONG></FONT></TD>" & _
      "			</TR>"
    Dim xShade As Boolean = False
    ' GetLogItems runs on the UI thread through Invoke and returns a copied array, so later
    ' changes to the ListView do not affect this loop. Each item's text must convert to an
    ' integer, or CInt throws and the thread ends without writing the file.
    For Each xListItem As ListViewItem In CType(Me.Invoke(New Func(Of ListViewItem())(AddressOf GetLogItems)), ListViewItem())
      ' Assumes every log item carries a LogEntry in its Tag.
      Dim xEntry As LogEntry = xListItem.Tag

      ' Render this table row.
      xContent = xContent & GenerateTableRow(CInt(xListItem.Text), xEntry.Operation, xEntry.User, CStr(xEntry.DateTime), xShade)

      ' Toggle the shade.
      xShade = (xShade = False)
    Next

    ' Close out the content.
    xContent = xContent & "		</TABLE>" & _
      "	</body></html>"

    ' Write it out.
    Dim xStream As New System.IO.StreamWriter(xGeneratePath, False)
    xStream.Write(xContent)
    xStream.Close()
    ' Hide the form.
    Me.Invoke(New MethodInvoker(AddressOf Me.Hide))
    ' Open it out.
    System.Diagnostics.Process.Start(xGeneratePath)
    ' The close goes through, because the cancel button is still enabled and Closing only refuses
    ' a close while it is disabled.
    Me.Invoke(New MethodInvoker(AddressOf Me.Close))
  End Sub

  Public Sub GenerateExceptionUpload()
  End Sub

  Private Function GetLogItems() As ListViewItem()
    ' Sizes the array to the item count; an empty list gives a zero-length array, so the export
    ' holds only the header rows.
    Dim xItems(frmMain.lstLog.Items.Count - 1) As ListViewItem
    frmMain.lstLog.Items.CopyTo(xItems, 0)
    Return xItems
  End Function

  Public Sub GenerateBackup()
    DataCreateBackup(Me.GeneratePath, True)
    Me.Invoke(New MethodInvoker(AddressOf Me.Close))
  End Sub

  Public Sub GenerateAutoBackup()
    Server.CurrentManagement.GenerateBackup()
    Me.Invoke(New MethodInvoker(AddressOf Me.Close))
  End Sub

  Public Sub RenderMessage(ByVal Message As String)
    MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
  End Sub

  ''' <summary>
  ''' Both branches build the same four cells and differ only by the light grey bgcolor on shaded
  ''' rows. The text fields are HTML-encoded, while the integer ID goes in as-is after a
  ''' non-breaking space.
  ''' </summary>
  Public Function GenerateTableRow(ByVal ID As Integer, ByVal Operation As String, ByVal User As String, ByVal DateTime As String, ByVal Shaded As Boolean)
    If Shaded = False Then
      Dim xContent As String = "			<TR style=""HEIGHT: 20px"">" & _
      "				<TD width=""57""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">&nbsp;" & ID & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(Operation) & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(User) & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(DateTime) & "</FONT></TD>" & _
      "			</TR>" & vbNewLine
      Return xContent
    ElseIf Shaded = True Then
      Dim xContent As String = "			<TR bgcolor=""#edeeef"" style=""HEIGHT: 20px"">" & _
      "				<TD width=""57""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">&nbsp;" & ID & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(Operation) & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(User) & "</FONT></TD>" & _
      "				<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Net.WebUtility.HtmlEncode(DateTime) & "</FONT></TD>" & _
      "			</TR>" & vbNewLine
      Return xContent
    End If
  End Function

  Private Sub frmGenerating_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    ' Reapplies the colour scheme on every paint, so the form follows any change to
    ' Color_MiddlePanel or Color_LabelText after it loaded.
    Me.BackColor = Color_MiddlePanel
    lblStat.ForeColor = Color_LabelText
  End Sub

  Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    ' Only the first click acts. The button is disabled at once, so further clicks are ignored.
    If btnCancel.Enabled = True Then
      btnCancel.Enabled = False
      ' DoEvents lets the disabled button repaint before the abort. It can also dispatch a pending
      ' close request, which the Closing handler refuses while the thread reference is still set.
      Application.DoEvents()
      If xGenerationThread Is Nothing = False Then
        xGenerationThread.Abort()
        ' Clearing the reference is what lets the Close below pass the check in
        ' frmGenerating_Closing.
        xGenerationThread = Nothing
      End If
      Me.Hide()
      Me.Close()
    End If
  End Sub

  ''' <summary>
  ''' A close requested by the finished worker through Invoke always passes, because the cancel
  ''' button is still enabled then.
  ''' </summary>
  Private Sub frmGenerating_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' While the cancel button is disabled and the worker thread is not yet aborted, every close request is refused.
    If btnCancel.Enabled = False AndAlso xGenerationThread Is Nothing = False Then
      e.Cancel = True
    End If
  End Sub
End Class
