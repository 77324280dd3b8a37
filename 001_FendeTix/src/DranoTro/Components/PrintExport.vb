' Turns application data into standalone HTML pages and sends them either to a print preview or to
' a file the user names. Each generate_ method returns a whole page, or a fragment that another
' generator splices in, built by joining fixed markup with values from a work order, follow-up,
' user record or the rows of an on-screen list. The print_ methods write a generated page to the
' scratch file and then call GenerateMainPrintForm, which fills the shared strWorkOrder template,
' writes the preview HTA and launches it. That order matters because the HTA's frame reads the
' scratch file as it opens. The export_ methods send the same generators' output, or a serialized
' work order, through a SaveFileDialog to a path the user chooses.
Namespace DranoTro.Components
''' <summary>
''' Shared helpers that turn work orders, follow-ups, users, folder listings and statistics into
''' HTML, either for the print preview HTA or for files the user saves. Every print path writes the
''' same scratch file, Work Order.htm, in Application.StartupPath, so each print replaces the
''' previous one.
''' </summary>
Public Class PrintExport


#Region " Print Functions "

#Region " Object Generation "

    ''' <summary>
    ''' Template for the print preview HTA. The {[[[[[]]]]} marker is replaced with the encoded
    ''' window title. The iframe loads Work Order.htm by a relative path, so that file must sit in
    ''' the same folder as the HTA; both are written to Application.StartupPath. DoPrint focuses and
    ''' prints only the frame's document, not the buttons, then closes the window.
    ''' </summary>
    Public Shared strWorkOrder As String = "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.0 Transitional//EN'>" & _
                                            "<html>" & _
                                            "<head>" & _
                                            "<title>{[[[[[]]]]}</title>" & _
                                            "<meta http-equiv=""MSThemeCompatible"" content=""Yes"">" & _
                                            "<HTA:Application Applicationname='Printer Work Order' Icon='print.ico' Scrollflat='yes' Border='thick' Caption='yes'" & _
                                            "			Sysmenu='yes' Showintaskbar='yes' Selection='yes' Scroll='no' Contextmenu='no' Windowstate='normal'>" & _
                                            "						<script language=""javascript"">" & _
                                            "						function DoPrint(){" & _
                                            "	self.frames[""frmPrint""].focus();" & _
                                            "		self.frames[""frmPrint""].print(); " & _
                                            "	window.close();" & _
                                            "	}" & _
                                            "		</script>" & _
                                            "</head>" & _
                                            "<body ms_positioning=""GridLayout"" bgcolor=""buttonface"">" & _
                                            "<table id=""Table1"" cellspacing=""5"" cellpadding=""0"" width=""100%"" border=""0"" height=""100%"">" & _
                                            "	<tr height=""100%"">" & _
                                            "		<td colspan=2>" & _
                                            "		<iframe name=""frmPrint"" src=""Work%20Order.htm"" width=""100%"" height=""100%"" application=""yes"">" & _
                                            "		</iframe></td>" & _
                                            "	</tr>" & _
                                            "	<tr>" & _
                                            "	<td align=right>" & _
                                            "		<input id=""btnOK"" style=""FONT-WEIGHT: bold; FONT-SIZE: 8.25pt; WIDTH: 90px; FONT-FAMILY: Tahoma; HEIGHT: 23px"" onclick=""window.close()"" type=""button"" value=""Close"" name=""btnOK"" runat=""server"">&nbsp;" & _
                                            "		<input id=""btnPrint"" runat=""server"" value=""Print"" type=""button"" onclick=""DoPrint()"" style=""FONT-SIZE: 8pt; WIDTH: 90px; FONT-FAMILY: 'Microsoft Sans Serif'; HEIGHT: 23px""></input>" & _
                                            "</td>" & _
                                            "	</tr>" & _
                                            "</table>" & _
                                            "</body></html>"

    ''' <summary>
    ''' Writes the preview HTA and opens it. Callers must write and close Work Order.htm first,
    ''' because the HTA's frame reads that file when it loads. Each call overwrites Print Form.hta.
    ''' No value is returned, so the result is Nothing.
    ''' </summary>
    Public Shared Function GenerateMainPrintForm(ByVal Title As String)
        ' The wait cursor covers writing and launching the HTA. It is put back only if both steps
        ' finish, because an exception from the writer or from Process.Start leaves this method
        ' before the reset at the end.
        Cursor.Current = Cursors.WaitCursor
        ' The title lands inside <title>, so it is HTML-encoded. Example: "Report: A & B" becomes
        ' "Report: A &amp; B".
        Dim strCode As String = strWorkOrder.Replace("{[[[[[]]]]}", System.Web.HttpUtility.HtmlEncode(Title))
        ' A StreamWriter built from a path alone creates the file or truncates an existing one, so
        ' each preview replaces the previous Print Form.hta rather than adding to it.
        ' Process.Start below opens the same name, so the two path strings must stay identical.
        Dim MainPrintForm As System.IO.TextWriter = New System.IO.StreamWriter(Application.StartupPath & "\Print Form.hta")
        MainPrintForm.Write(strCode)
        ' Close flushes the buffered text to disk. It must run before Process.Start, or the
        ' launched program could read an empty or partial HTA.
        MainPrintForm.Close()
        ' Process.Start with a file path goes through the shell, so the .hta opens in whatever
        ' program Windows has registered for that extension.
        System.Diagnostics.Process.Start(Application.StartupPath & "\Print Form.hta")
        ' Process.Start returns as soon as the launch is requested and doesn't wait for the
        ' preview window, so the cursor is reset while the preview is still open.
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Work orders don't go through the HTA. The report wizard is opened modally with the work
    ''' order id and the current session user's name and password. The wait cursor is reset only
    ''' after the wizard closes.
    ''' </summary>
    Public Shared Function print_WorkOrder(ByVal WorkOrder As WorkOrder)
        Cursor.Current = Cursors.WaitCursor
        ' The With block holds the only reference to the new form, so every CurrentReportQuery
        ' field must be set inside it before ShowDialog. Nothing after ShowDialog reads the form
        ' back.
        With New FendeTix.frmReportWizardGenerator
            .CurrentReportQuery.ReportQuery_Type = FendeTix.TheCurrentReportType.WorkOrder
            ' The credentials are read from CurrentSession each time this runs, not cached, so the
            ' wizard gets whichever user CurrentUser points to at the moment of printing.
            .CurrentReportQuery.ReportQuery_Password = DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_Password
            .CurrentReportQuery.ReportQuery_Username = DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_Name
            ' Only the work order's id is passed on. No other field of the WorkOrder object is
            ' read here.
            .CurrentReportQuery.ReportQuery_Data = WorkOrder.WoId
            .ShowDialog()
        End With
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Prints one follow-up through the HTA preview. The page from generate_FollowUp goes into the
    ''' scratch file, then the preview opens with the follow-up number in its title. Example:
    ''' FollowUp_ID 12 gives the window title "Print Follow-up #12", which GenerateMainPrintForm
    ''' encodes on its way into the HTA.
    ''' </summary>
    Public Shared Function print_FollowUp(ByVal FollowUp As FollowUp)
        Cursor.Current = Cursors.WaitCursor
        ' The file is written and closed before GenerateMainPrintForm, so it is complete when the
        ' preview frame loads it.
        Dim WorkOrderFile As New System.IO.StreamWriter(Application.StartupPath & "\Work Order.htm")
        ' The writer already exists when generate_FollowUp runs. If building the page throws, Work
        ' Order.htm is left truncated and the exception reaches the caller without any preview
        ' opening.
        WorkOrderFile.Write(generate_FollowUp(FollowUp))
        WorkOrderFile.Close()
        GenerateMainPrintForm("Print Follow-up #" & FollowUp.FollowUp_ID)
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Prints the rows of a folder list view. Path only labels the page and the window title; the
    ''' rows and totals come from ListView alone, so the caller must pass the list that belongs to
    ''' that folder. Example: Path "C:\Jobs" gives the window title "Folder Listing for C:\Jobs".
    ''' </summary>
    Public Shared Function print_DirectoryListing(ByVal ListView As ListView, ByVal Path As String)
        ' generate_DirectoryListing resets the cursor to the default itself when it returns. The
        ' wait cursor set here therefore covers only the page building, and GenerateMainPrintForm
        ' sets it again for the HTA step.
        Cursor.Current = Cursors.WaitCursor
        ' Same order as print_FollowUp: the page file must be closed before the preview opens.
        Dim WorkOrderFile As New System.IO.StreamWriter(Application.StartupPath & "\Work Order.htm")
        WorkOrderFile.Write(generate_DirectoryListing(ListView, Path))
        WorkOrderFile.Close()
        ' The title is built from the raw Path. GenerateMainPrintForm encodes it, so characters
        ' such as & in a folder name reach the <title> as entities.
        GenerateMainPrintForm("Folder Listing for " & Path)
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Unlike the other print methods, this one doesn't set the wait cursor. DirectoryListView may
    ''' be a ListView or a MagnoListBox; generate_User picks the lower section by its runtime type.
    ''' </summary>
    Public Shared Function print_User(ByVal User As User, ByVal Filter As String, ByVal DirectoryListView As Object)
        Dim WorkOrderFile As New System.IO.StreamWriter(Application.StartupPath & "\Work Order.htm")
        WorkOrderFile.Write(generate_User(User, Filter, DirectoryListView))
        WorkOrderFile.Close()
        ' Example: user "jsmith" gives the window title "Print User: jsmith". As with the other
        ' print paths, the title is passed raw and encoded inside GenerateMainPrintForm.
        GenerateMainPrintForm("Print User: " & User.User_Name)
    End Function

    ''' <summary>
    ''' Prints a statistics list view. ReportTitle is used three times: in the page's &lt;title&gt;,
    ''' in its heading, and, prefixed with "Report: ", as the preview window's title. Example: "Jobs
    ''' by Month" titles the preview "Report: Jobs by Month".
    ''' </summary>
    Public Shared Function print_Statistic(ByVal ListView As ListView, ByVal ReportTitle As String)
        ' generate_Statistic puts the cursor back to the default itself. Between its return and
        ' the call to GenerateMainPrintForm the default cursor shows, and GenerateMainPrintForm
        ' then sets the wait cursor again.
        Cursor.Current = Cursors.WaitCursor
        ' Same order as the other print methods: close the page file, then open the preview.
        Dim StatisticFile As New System.IO.StreamWriter(Application.StartupPath & "\Work Order.htm")
        ' The local is called StatisticFile, but the path is the same Work Order.htm the other
        ' print methods write. The HTA's iframe only ever loads that name, so the file name must
        ' not change here alone.
        StatisticFile.Write(generate_Statistic(ListView, ReportTitle))
        StatisticFile.Close()
        GenerateMainPrintForm("Report: " & ReportTitle)
        Cursor.Current = Cursors.Default
    End Function

#End Region

#Region " HTML Generators "

    ''' <summary>
    ''' Builds the folder-listing page. It has a header with the folder path, date and company name,
    ''' one row per list item (ImageIndex 0 excluded), then Total Hours and Total Charge from
    ''' sub-items 9 and 10.
    ''' </summary>
    Private Shared Function generate_DirectoryListing(ByVal ListView As ListView, ByVal Path As String)
        ' The generator manages the cursor itself and resets it at the end, whether
        ' print_DirectoryListing or export_DirectoryListing called it. Callers therefore see the
        ' default cursor as soon as the HTML is returned.
        Cursor.Current = Cursors.WaitCursor
        ' The header is a single string expression, so Path and the company name are read once,
        ' here. Both are HTML-encoded. The date from FormatDateTime(Now) is not, and with no
        ' format argument it uses the general date form, so this page shows the time of day,
        ' unlike the long dates on the other pages.
        Dim HeaderText As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
                                               "<html xmlns:o xmlns:st1>" & _
                                               "	<head>" & _
                                               "		<title>Folder Listing: " & System.Web.HttpUtility.HtmlEncode(Path) & "</title>" & _
                                               "							<meta name='GENERATOR' content='Microsoft Visual Studio .NET 7.1'>" & _
                                               "		<meta name='vs_targetSchema' content='http://schemas.microsoft.com/intellisense/ie5'>" & _
                                               "		<meta content='Microsoft Visual Studio .NET 7.1' name='GENERATOR'>" & _
                                               "		<meta content='Visual Basic .NET 7.1' name='CODE_LANGUAGE'>" & _
                                               "		<meta content='JavaScript' name='vs_defaultClientScript'>" & _
                                               "		<meta content='http://schemas.microsoft.com/intellisense/ie5' name='vs_targetSchema'>" & _
                                               "		<META HTTP-EQUIV='MSThemeCompatible' CONTENT='Yes'>" & _
                                               "					</head>" & _
                                               "	<body style=""FONT-SIZE: 8pt; FONT-FAMILY: Tahoma"">" & _
                                               "			<TABLE id='Table1' height='100%' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
                                               "				<TR>" & _
                                               "					<TD vAlign='top'>" & _
                                               "						<TABLE id='Table2' cellSpacing='3' cellPadding='3' width='100%' border='0'>" & _
                                               "							<TR>" & _
                                               "								<TD width='50%' colSpan='4'>" & _
                                               "									<P><FONT face='Tahoma' size='4'><STRONG>" & _
                                               "										<TABLE id='Table3' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
                                               "											<TR>" & _
                                               "												<TD>" & _
                                               "													<P><FONT face='Tahoma' size='4'><STRONG>Folder Listing</STRONG></FONT></P>" & _
                                               "												</TD>" & _
                                               "												<TD align='right'>" & FormatDateTime(Now) & "</TD>" & _
                                               "											</TR>" & _
                                               "											<TR>" & _
                                               "												<TD>" & System.Web.HttpUtility.HtmlEncode(FendeTix.DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</TD>" & _
                                               "												<TD></TD>" & _
                                               "											</TR>" & _
                                               "										</TABLE>" & _
                                               "									</STRONG></FONT>" & _
                                               "									</P>" & _
                                               "								</TD>" & _
                                               "							</TR>" & _
                                               "							<TR>" & _
                                               "								<TD style='HEIGHT: 1px' colSpan='4'>" & _
                                               "									<HR style='BACKGROUND-COLOR: green' width='100%' noShade SIZE='3'>" & _
                                               "								</TD>" & _
                                               "							</TR>" & _
                                               "							<TR>" & _
                                               "								<TD style='HEIGHT: 1px' colSpan='4'>" & _
                                               "									<p><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><b>Folder:</b> " & System.Web.HttpUtility.HtmlEncode(Path) & "</FONT>" & _
                                               "								</TD>" & _
                                               "							</TR>         </TABLE>"

        ' The grid has border 1 and cellSpacing 0 with light grey border colours, which gives a
        ' ruled table. Its caption row comes from ListView.Columns and each data row from one
        ' item's SubItems, so cells line up with captions only when every item has one sub-item
        ' per column.
        Dim strHTML As String = "<TABLE id=""Table2"" style=""HEIGHT: 48px"" borderColor=""lightgrey"" cellSpacing=""0"" borderColorDark=""lightgrey""	cellPadding=""0"" width=""100%"" borderColorLight=""lightgrey"" border=""1"">"

        ' Tracks whether the next printed row gets the plain style (True) or the grey one (False).
        Dim intToggle As Boolean = False

        strHTML &= "<TR style=""HEIGHT: 20px"">"
        For Each Column As ColumnHeader In ListView.Columns
            ' Captions are HTML-encoded, so a header such as "Hours & Rate" prints literally.
            ' Columns is enumerated by column index, not by on-screen display order, which matches
            ' the order SubItems uses.
            strHTML &= "<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>" & System.Web.HttpUtility.HtmlEncode(Column.Text) & "</STRONG></FONT></TD>"
        Next
        strHTML &= "</TR>"

        ' Both totals start at 0, so a listing with no printed rows shows "0 Hr(s)".
        Dim TotalHours, TotalCharge As Double

        ' An item with no image has ImageIndex -1, which passes the test below and is printed.
        ' Only items showing the first image of the image list are left out.
        For Each item As ListViewItem In ListView.Items
            ' Items with ImageIndex 0 are left out of both the printed rows and the totals.
            If item.ImageIndex <> 0 Then

                ' intToggle starts False, so the first printed row gets the grey background and
                ' rows alternate from there. Skipped items don't flip it, so shading alternates
                ' over printed rows only.
                If intToggle = True Then
                    strHTML &= "<TR style=""HEIGHT: 20px"">"
                Else
                    ' #edeeef is the light grey used for shaded rows in all three grids this class
                    ' builds: folder listing, statistics and job history.
                    strHTML &= "<TR style=""HEIGHT: 20px"" bgColor=""#edeeef"">"
                End If

                intToggle = Not intToggle

                ' SubItems(0) is the item's own text, so the first column is emitted as well. An
                ' item with fewer sub-items than there are columns yields a short row, and one
                ' with more yields cells past the last caption.
                For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                    ' Blank or whitespace-only cells print as a centred "---", so every column
                    ' still gets a cell.
                    If subitem.Text.Trim.Length > 0 Then
                        ' Position 10 is the charge column, the same one summed into Total Charge
                        ' below. It is the only cell formatted as currency.
                        If item.SubItems.IndexOf(subitem) = 10 Then
                            ' IndexOf finds this sub-item's position by searching the item's
                            ' collection. The currency format is therefore chosen by position 10,
                            ' the eleventh column, whatever that column's caption says.
                            strHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Web.HttpUtility.HtmlEncode(Format(FendeTix.dtFunctions.FormatDataBaseText(subitem.Text, False), "currency")) & "</FONT></TD>"
                        Else
                            ' Non-blank cells go through FormatDataBaseText first and HtmlEncode
                            ' second, so whatever FormatDataBaseText returns is encoded before it
                            ' reaches the page.
                            strHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.dtFunctions.FormatDataBaseText(subitem.Text, False)) & "</FONT></TD>"
                        End If
                    Else
                        strHTML &= "<TD align=center><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">---</FONT></TD>"
                    End If

                Next

                ' This On Error Resume Next stays in force from here to the end of the function,
                ' for every later row and for the totals block too. An hours or charge cell whose
                ' text can't convert to Double (blank, words, or a row with fewer than 11
                ' sub-items) makes just that addition throw and be skipped, so the row adds
                ' nothing to that total. Example: hours "2", "" and "1.5" give Total Hours 3.5.
                On Error Resume Next
                ' The totals read fixed positions. Sub-item 9 must hold hours and sub-item 10 the
                ' charge. If the listing's columns are reordered, these lines sum the wrong
                ' columns without any error.
                TotalHours += item.SubItems(9).Text
                ' The implicit String-to-Double conversion follows the current culture's number
                ' format, the same culture in which TotalHours is later printed.
                TotalCharge += item.SubItems(10).Text
                ' The row is closed after the two additions, so even when On Error Resume Next
                ' skips a failed addition the </TR> is still written and the table stays well
                ' formed.
                strHTML &= "</TR>"

            End If


        Next

        ' When no item was printed, the grid closed here holds only the caption row.
        strHTML &= "</TABLE>"


        ' The totals sit in a two-column table whose right cell is 239 pixels wide, which pushes
        ' them to the right edge of the page. TotalHours is joined with & and so printed in its
        ' default string form with no rounding; for example 2 + 1.25 prints as "3.25 Hr(s)".
        strHTML &= "<table border=""0"" width=""100%"" id=""table12"">" & _
                    "					<tr>" & _
                    "						<td>&nbsp;</td>" & _
                    "						<td width=""239"">&nbsp;</td>" & _
                    "					</tr>" & _
                    "					<tr>" & _
                    "						<td>&nbsp;</td>" & _
                    "						<td width=""239"">" & _
                    "		<font face=""Tahoma"" size=""4"">" & _
                    "									<table border=""0"" width=""100%"" id=""table13"" cellpadding=""2"">" & _
                    "							<tr>" & _
                    "								<td><strong><span style=""font-size: 8.25pt"">" & _
                    "								Total Hours:</span></strong></td>" & _
                    "								<td>" & _
                    "								<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & TotalHours & " Hr(s)</font></td>" & _
                    "							</tr>" & _
                    "							<tr>" & _
                    "								<td><strong><span style=""font-size: 8.25pt"">" & _
                    "								Total Charge:</span></strong></td>" & _
                    "								<td>" & _
                    "								<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & System.Web.HttpUtility.HtmlEncode(Format(TotalCharge.ToString, "Currency")) & "</font></td>" & _
                    "							</tr>" & _
                    "						</table>" & _
                    "							</font>" & _
                    "						</td>" & _
                    "					</tr>" & _
                    "		</table>"

        Cursor.Current = Cursors.Default

        ' HeaderText already closes its own tables, so the grid and the totals table follow it as
        ' later siblings in the body.
        Return HeaderText & strHTML
    End Function

    ''' <summary>
    ''' Builds the full work-order page used by the HTML export. The itemized task list is appended
    ''' inside the outer table, after the field table.
    ''' </summary>
    Private Shared Function generate_WorkOrder(ByVal WorkOrder As WorkOrder, ByVal MagnoListBox As FendeTix.MagnoListBox)
        ' The whole page is one concatenation. Every WorkOrder property below is read here, in
        ' text order, and generate_ItemizedTaskList runs partway through. An exception from any of
        ' these reads propagates to export_WorkOrderHTML, whose Catch turns it into False. Short
        ' fields are HTML-encoded; description and resolution go through EncodeToHTML instead.
        Dim HeaderText As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
                                   "<html xmlns:o xmlns:st1>" & _
                                   "	<head>" & _
                                   "		<title>Work Order Print Out</title>" & _
                                   "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                                   "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                                   "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                                   "		<meta content=""Visual Basic .NET 7.1"" name=""CODE_LANGUAGE"">" & _
                                   "		<meta content=""JavaScript"" name=""vs_defaultClientScript"">" & _
                                   "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                                   "		<META http-equiv=""MSThemeCompatible"" content=""Yes"">" & _
                                   "	</head>" & _
                                   "	<body>" & _
                                   "		<TABLE id=""Table1"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                   "			<TR>" & _
                                   "				<TD vAlign=""top"">" & _
                                   "					<TABLE id=""Table2"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                                   "						<TR>" & _
                                   "							<TD width=""50%"">" & _
                                   "								<P><FONT size=""4""><STRONG>" & _
                                   "											<TABLE id=""Table3"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                   "												<TR>" & _
                                   "													<TD>" & _
                                   "														<P><FONT face=""Tahoma"" size=""4""><STRONG>Work Order " & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoId) & "</STRONG></FONT></P>" & _
                                   "													</TD>" & _
                                   "													<TD align=""right""><FONT face=""Tahoma"">" & FormatDateTime(Now, DateFormat.LongDate) & "</FONT></TD>" & _
                                   "												</TR>" & _
                                   "												<TR>" & _
                                   "													<TD><FONT face=""Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</FONT></TD>" & _
                                   "													<TD><FONT face=""Tahoma""></FONT></TD>" & _
                                   "												</TR>" & _
                                   "											</TABLE>" & _
                                   "										</STRONG></FONT>" & _
                                   "								</P>" & _
                                   "							</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""HEIGHT: 1px""><FONT face=""Tahoma"">" & _
                                   "									<HR style=""BACKGROUND-COLOR: green"" width=""100%"" noShade SIZE=""3"">" & _
                                   "								</FONT>" & _
                                   "							</TD>" & _
                                   "						</TR>" & _
                                   "					</TABLE>" & _
                                   "					<table id=""table14"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                   "						<tr>" & _
                                   "							<td vAlign=""top"">" & _
                                   "					<TABLE id=""table15"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Summary:</FONT></STRONG></TD>" & _
                                   "							<TD width=""50%"" colSpan=""3"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoSummary) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Folder:</FONT></STRONG></TD>" & _
                                   "							<TD width=""50%"" colSpan=""3"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoPath) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" width=""124"">&nbsp;</TD>" & _
                                   "							<TD width=""50%"">&nbsp;</TD>" & _
                                   "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Technician(s):</FONT></STRONG></TD>" & _
                                   "							<TD width=""50%"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.GenerateTechnicianString(True)) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Status:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoStatus.ToString) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px; HEIGHT: 21px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Requester:</FONT></STRONG></TD>" & _
                                   "							<TD style=""HEIGHT: 21px""><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoRequester) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px; HEIGHT: 21px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Priority:</FONT></STRONG></TD>" & _
                                   "							<TD style=""HEIGHT: 21px"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoPriority.ToString) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Department:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoDepartment) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Assigned:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoDateAssigned) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Location:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoLocation) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Completed:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoDateCompleted) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Hours:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoHours) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Due:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoDateDue) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Company:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoCompany) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Date Created:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoProperties.Wo_DateCreated) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Equipment:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.GenerateEquipmentString(True)) & "</FONT></TD>" & _
                                   "							<TD style=""WIDTH: 115px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Category:</FONT></STRONG></TD>" & _
                                   "							<TD><FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(WorkOrder.WoCategory) & "</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" valign=""top""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Description:</FONT></STRONG></TD>" & _
                                   "							<TD vAlign=""top"" colSpan=""3"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(WorkOrder.WoProblemDescription) & "</FONT>" & _
                                   "							</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"" valign=""top""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Resolution:</FONT></STRONG></TD>" & _
                                   "							<TD vAlign=""top"" colSpan=""3"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(WorkOrder.WoProblemResolution) & "</FONT>" & _
                                   "							</TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD colSpan=""4"">" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">&nbsp;</FONT></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Charge Total:</FONT></STRONG></TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                   "							<TD><EM><STRONG>" & _
                                   "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(Format(WorkOrder.WoCharge, "currency")) & "</FONT></STRONG></EM></TD>" & _
                                   "						</TR>" & _
                                   "						<TR>" & _
                                   "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                   "							<TD>&nbsp;</TD>" & _
                                   "						</TR>" & _
                                   "					</TABLE>" & _
                                   "							" & generate_ItemizedTaskList(WorkOrder) & _
                                   "						</td>" & _
                                   "						</tr>" & _
                                   "					</table>" & _
                                   "				</TD>" & _
                                   "			</TR>" & _
                                   "		</TABLE>" & _
                                   "	</body></html>"

        ' HeaderText holds the entire document here, body and task list included, not just a
        ' header.
        Return HeaderText
    End Function

    ''' <summary>
    ''' Page skeleton for a user. The two marker tags are replaced with the general-information
    ''' table and either the job history (ListView) or the notes (MagnoListBox).
    ''' </summary>
    Private Shared Function generate_User(ByVal User As User, ByVal Filter As String, ByVal DirectoryListView As Object)
        ' Only the user name, date and company reach this skeleton directly; every other field
        ' arrives through the two marker replacements below. User_Name is HTML-encoded, and since
        ' that turns < into &lt;, the encoded name can't contain either marker, so each Replace
        ' can only match the template's own tag.
        Dim strUserPage As String = "<html><head><meta http-equiv=""Content-Language"" content=""en-us"">" & _
        "<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1252"">" & _
        "<title>User: " & System.Web.HttpUtility.HtmlEncode(User.User_Name) & "</title></head>" & _
        "<body><table id=""table4"" height=""100%"" cellspacing=""1"" cellpadding=""1"" width=""100%"" border=""0"">" & _
        "	<tr>" & _
        "		<td valign=""top"">" & _
        "		<table id=""table5"" cellspacing=""3"" cellpadding=""3"" width=""100%"" border=""0"">" & _
        "			<tr>" & _
        "				<td width=""50%""><font face=""Tahoma"" size=""4"">" & _
        "				<table id=""table6"" cellspacing=""1"" cellpadding=""1"" width=""100%"" border=""0"">" & _
        "					<tr>" & _
        "						<td><b><font size=""4"">" & System.Web.HttpUtility.HtmlEncode(User.User_Name) & "</font></b></td>" & _
        "						<td align=""right"">" & FormatDateTime(Now, DateFormat.LongDate) & "</td>" & _
        "					</tr>" & _
        "					<tr>" & _
        "						<td colspan=""2"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</td>" & _
        "					</tr>" & _
        "					<tr>" & _
        "						<td style=""height: 1px"" colspan=""4"">" & _
        "						<hr style=""background-color: green"" width=""100%"" noshade size=""3"">" & _
        "						</td>" & _
        "					</tr>" & _
        "				</table>" & _
        "				</font></td>" & _
        "			</tr>" & _
        "		</table>" & _
        "		<GeneralInfoGoesHere>" & _
        "		<hr style=""background-color: green"" width=""98%"" noshade size=""3"">" & _
        "		<OtherInfoGoesHere></td>" & _
        "	</tr>" & _
        "</table></body></html>"

        ' The ListView test runs first. If DirectoryListView is neither a ListView nor a
        ' MagnoListBox, no Return runs and the function returns Nothing.
        If TypeOf DirectoryListView Is ListView Then Return strUserPage.Replace("<GeneralInfoGoesHere>", generate_UserGeneralInformationTable(User)).Replace("<OtherInfoGoesHere>", generate_UserJobHistoryTable(DirectoryListView, Filter))
        ' When DirectoryListView is a MagnoListBox, the lower section is the notes list and Filter
        ' is not used at all. Both branches build the same general-information table first.
        If TypeOf DirectoryListView Is FendeTix.MagnoListBox Then Return strUserPage.Replace("<GeneralInfoGoesHere>", generate_UserGeneralInformationTable(User)).Replace("<OtherInfoGoesHere>", generate_UserNotes(DirectoryListView))

    End Function

    ''' <summary>
    ''' Same layout as the folder listing, except that every item is printed, no cell is
    ''' currency-formatted and no totals are computed.
    ''' </summary>
    Private Shared Function generate_Statistic(ByVal ListView As ListView, ByVal ReportTitle As String)
        Cursor.Current = Cursors.WaitCursor

        ' The header matches the folder listing's, except that the cell that shows the folder path
        ' there holds an empty FONT element here. The date uses the long form, so unlike the
        ' folder listing no time of day appears.
        Dim HeaderText As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
                                              "<html xmlns:o xmlns:st1>" & _
                                              "	<head>" & _
                                              "		<title>Report: " & System.Web.HttpUtility.HtmlEncode(ReportTitle) & "</title>" & _
                                              "							<meta name='GENERATOR' content='Microsoft Visual Studio .NET 7.1'>" & _
                                              "		<meta name='vs_targetSchema' content='http://schemas.microsoft.com/intellisense/ie5'>" & _
                                              "		<meta content='Microsoft Visual Studio .NET 7.1' name='GENERATOR'>" & _
                                              "		<meta content='Visual Basic .NET 7.1' name='CODE_LANGUAGE'>" & _
                                              "		<meta content='JavaScript' name='vs_defaultClientScript'>" & _
                                              "		<meta content='http://schemas.microsoft.com/intellisense/ie5' name='vs_targetSchema'>" & _
                                              "		<META HTTP-EQUIV='MSThemeCompatible' CONTENT='Yes'>" & _
                                              "					</head>" & _
                                              "	<body style=""FONT-SIZE: 8pt; FONT-FAMILY: Tahoma"">" & _
                                              "			<TABLE id='Table1' height='100%' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
                                              "				<TR>" & _
                                              "					<TD vAlign='top'>" & _
                                              "						<TABLE id='Table2' cellSpacing='3' cellPadding='3' width='100%' border='0'>" & _
                                              "							<TR>" & _
                                              "								<TD width='50%' colSpan='4'>" & _
                                              "									<P><FONT face='Tahoma' size='4'><STRONG>" & _
                                              "												<TABLE id='Table3' cellSpacing='1' cellPadding='1' width='100%' border='0'>" & _
                                              "													<TR>" & _
                                              "														<TD>" & _
                                              "															<P><FONT face='Tahoma' size='4'><STRONG>" & System.Web.HttpUtility.HtmlEncode(ReportTitle) & "</STRONG></FONT></P>" & _
                                              "														</TD>" & _
                                              "														<TD align='right'>" & FormatDateTime(Now, DateFormat.LongDate) & "</TD>" & _
                                              "													</TR>" & _
                                              "													<TR>" & _
                                              "														<TD>" & System.Web.HttpUtility.HtmlEncode(FendeTix.DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</TD>" & _
                                              "														<TD></TD>" & _
                                              "													</TR>" & _
                                              "												</TABLE>" & _
                                              "											</STRONG></FONT>" & _
                                              "									</P>" & _
                                              "								</TD>" & _
                                              "							</TR>" & _
                                              "							<TR>" & _
                                              "								<TD style='HEIGHT: 1px' colSpan='4'>" & _
                                              "									<HR style='BACKGROUND-COLOR: green' width='100%' noShade SIZE='3'>" & _
                                              "								</TD>" & _
                                              "							</TR>" & _
                                              "							<TR>" & _
                                              "								<TD style='HEIGHT: 1px' colSpan='4'>" & _
                                              "									<p><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""></FONT>" & _
                                              "								</TD>" & _
                                              "							</TR>         </TABLE>"

        ' The same ruled grid as the folder listing: the caption row comes from Columns and each
        ' data row from one item's SubItems, in column index order.
        Dim strHTML As String = "<TABLE id=""Table2"" style=""HEIGHT: 48px"" borderColor=""lightgrey"" cellSpacing=""0"" borderColorDark=""lightgrey""	cellPadding=""0"" width=""100%"" borderColorLight=""lightgrey"" border=""1"">"

        strHTML &= "<TR style=""HEIGHT: 20px"">"
        For Each Column As ColumnHeader In ListView.Columns
            strHTML &= "<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>" & System.Web.HttpUtility.HtmlEncode(Column.Text) & "</STRONG></FONT></TD>"
        Next
        strHTML &= "</TR>"

        ' Starts False, so the first row is shaded grey and rows alternate.
        Dim intToggle As Boolean = False

        ' Every item prints, whatever its ImageIndex, so a statistics list can't hide rows the way
        ' the folder listing does.
        For Each item As ListViewItem In ListView.Items
            If intToggle = True Then
                strHTML &= "<TR style=""HEIGHT: 20px"">"
            Else
                strHTML &= "<TR style=""HEIGHT: 20px"" bgColor=""#edeeef"">"
            End If

            ' Flipped once per item. With three items the rows come out grey, plain, grey.
            intToggle = Not intToggle

            ' Blank cells print as "---", as in the folder listing.
            For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                ' Trim only decides whether the cell counts as blank. A non-blank value is passed
                ' on untrimmed, leading spaces included.
                If subitem.Text.Trim.Length > 0 Then
                    ' No column gets currency formatting here, so money values print exactly as
                    ' FormatDataBaseText returns them.
                    strHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.dtFunctions.FormatDataBaseText(subitem.Text, False)) & "</FONT></TD>"
                Else
                    strHTML &= "<TD align=center><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">---</FONT></TD>"
                End If

            Next

            ' No totals are read, so rows with any number of sub-items go through without touching
            ' a fixed position.
            strHTML &= "</TR>"

        Next

        strHTML &= "</TABLE>"

        ' This trailer is the folder listing's totals table cut down to its blank first row. It
        ' adds only space after the grid.
        strHTML &= "<table border=""0"" width=""100%"" id=""table12"">" & _
                    "					<tr>" & _
                    "						<td>&nbsp;</td>" & _
                    "						<td width=""239"">&nbsp;</td>" & _
                    "					</tr>" & _
                    "		</table>"

        Cursor.Current = Cursors.Default

        Return HeaderText & strHTML
    End Function

    ''' <summary>
    ''' Builds the follow-up page with the follow-up's own fields followed by details of its work
    ''' order.
    ''' </summary>
    Private Shared Function generate_FollowUp(ByVal FollowUp As FollowUp)
        ' Every value comes from the FollowUp object, including the work-order part (requester,
        ' summary, description, resolution), which is read from its FollowUp_WorkOrder properties;
        ' no WorkOrder object is loaded. Unlike the other pages, the header date is HTML-encoded
        ' too.
        Dim FollowUpText As String = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.0 Transitional//EN"">" & _
                                     "<html xmlns:o xmlns:st1>" & _
                                     "	<head>" & _
                                     "		<title>Work Order Print Out</title>" & _
                                     "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                                     "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                                     "		<meta content=""Microsoft Visual Studio .NET 7.1"" name=""GENERATOR"">" & _
                                     "		<meta content=""Visual Basic .NET 7.1"" name=""CODE_LANGUAGE"">" & _
                                     "		<meta content=""JavaScript"" name=""vs_defaultClientScript"">" & _
                                     "		<meta content=""http://schemas.microsoft.com/intellisense/ie5"" name=""vs_targetSchema"">" & _
                                     "		<META http-equiv=""MSThemeCompatible"" content=""Yes"">" & _
                                     "	</head>" & _
                                     "	<body>" & _
                                     "		<TABLE id=""Table1"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                     "			<TR>" & _
                                     "				<TD vAlign=""top"">" & _
                                     "					<TABLE id=""Table2"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                                     "						<TR>" & _
                                     "							<TD width=""50%"">" & _
                                     "								<P><FONT size=""4""><STRONG>" & _
                                     "											<TABLE id=""Table3"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                     "												<TR>" & _
                                     "													<TD>" & _
                                     "														<P>" & _
                                     "														<FONT face=""Tahoma"" size=""4"">" & _
                                     "														<STRONG>Follow-up #" & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_ID) & " " & _
                                     "														for Work Order " & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_WorkOrderID) & "</STRONG></FONT></P>" & _
                                     "													</TD>" & _
                                     "													<TD align=""right"">" & _
                                     "													<font face=""Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FormatDateTime(Now, DateFormat.LongDate)) & "</font></TD>" & _
                                     "												</TR>" & _
                                     "												<TR>" & _
                                     "													<TD><font face=""Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName) & "</font></TD>" & _
                                     "													<TD><FONT face=""Tahoma""></FONT></TD>" & _
                                     "												</TR>" & _
                                     "											</TABLE>" & _
                                     "										</STRONG></FONT>" & _
                                     "								</P>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""HEIGHT: 1px""><FONT face=""Tahoma"">" & _
                                     "									<HR style=""BACKGROUND-COLOR: green"" width=""100%"" noShade SIZE=""3"">" & _
                                     "								</FONT>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "					</TABLE>" & _
                                     "					<table id=""table14"" height=""100%"" cellSpacing=""1"" cellPadding=""1"" width=""100%"" border=""0"">" & _
                                     "						<tr>" & _
                                     "							<td vAlign=""top"">" & _
                                     "					<TABLE id=""table15"" cellSpacing=""3"" cellPadding=""3"" width=""100%"" border=""0"">" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"" width=""124""><strong>" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     "							Subject:</font></strong></TD>" & _
                                     "							<TD width=""50%"" colSpan=""3"">" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_Summary) & "</FONT></TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"" width=""124""><strong>" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     "							Message:</font></strong></TD>" & _
                                     "							<TD width=""50%"" colSpan=""3"">" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(FollowUp.FollowUp_Message) & " </FONT>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"" width=""124""><strong>" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     "							Dispatched:</font></strong></TD>" & _
                                     "							<TD width=""50%"">" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_DateDispatched) & _
                                     "</font></TD>" & _
                                     "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"" width=""124"">&nbsp;</TD>" & _
                                     "							<TD width=""50%"">&nbsp;</TD>" & _
                                     "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"" width=""124""><STRONG>" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Technician(s):</FONT></STRONG></TD>" & _
                                     "							<TD width=""50%"">" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_Technicians) & "</font></TD>" & _
                                     "							<TD style=""WIDTH: 115px""><strong>" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     "							Requester:</font></strong></TD>" & _
                                     "							<TD><font face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_WorkOrderRequester) & "</font></TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px""><strong>" & _
                                     "							<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                     "							Summary:</font></strong></TD>" & _
                                     "							<TD colspan=""3"">" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & System.Web.HttpUtility.HtmlEncode(FollowUp.FollowUp_WorkOrderSummary) & "</FONT>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Description:</FONT></STRONG></TD>" & _
                                     "							<TD vAlign=""top"" colSpan=""3"">" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & FendeTix.dtFunctions.EncodeToHTML(FollowUp.FollowUp_WorkOrderDescription) & "</FONT>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "							<TD style=""WIDTH: 115px"">&nbsp;</TD>" & _
                                     "							<TD>&nbsp;</TD>" & _
                                     "						</TR>" & _
                                     "						<TR>" & _
                                     "							<TD style=""WIDTH: 124px""><STRONG>" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">Job Resolution:</FONT></STRONG></TD>" & _
                                     "							<TD vAlign=""top"" colSpan=""3"">" & _
                                     "							<FONT face=""Tahoma"" style=""font-size: 8.25pt"">" & FendeTix.dtFunctions.EncodeToHTML(FollowUp.FollowUp_WorkOrderResolution) & "</FONT>" & _
                                     "							</TD>" & _
                                     "						</TR>" & _
                                     "						</TABLE>" & _
                                     "							&nbsp;</td>" & _
                                     "						</tr>" & _
                                     "					</table>" & _
                                     "				</TD>" & _
                                     "			</TR>" & _
                                     "		</TABLE>" & _
                                     "	</body></html>"

        ' The page's own <title> is the same text generate_WorkOrder uses. The follow-up number
        ' appears in the heading and in the preview title set by print_FollowUp.
        Return FollowUpText
    End Function

    ''' <summary>
    ''' Builds the user's general-information table. Every field is HTML-encoded except Comments,
    ''' which goes through EncodeToHTML, and the hourly rate is shown as currency.
    ''' </summary>
    Private Shared Function generate_UserGeneralInformationTable(ByVal User As User)
        ' A fragment, not a page: generate_User puts it where <GeneralInfoGoesHere> was. Rows pair
        ' two label and value columns, and the Comments cell spans three columns and ten rows so
        ' long comments take the full width. Example: a numeric rate of 45 shows as "$45.00" under
        ' an en-US culture.
        Dim GeneralInformationTable As String = "<table border=""0"" width=""100%"" id=""table9"" cellspacing=""3"" cellpadding=""3"">" & _
"			<tr>" & _
"				<td style=""width: 124px"" width=""124""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Username:</font></strong></td>" & _
"				<td width=""50%"" colSpan=""3"">" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_Name) & "</font></td>" & _
"			</tr>" & _
"			<tr>" & _
"				<td style=""width: 124px"" width=""124""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">First Name:</font></strong></td>" & _
"				<td width=""50%""><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_FirstName) & "</font></td>" & _
"				<td style=""width: 115px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Last Name:</font></strong></td>" & _
"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_LastName) & "</font></td>" & _
"			</tr>" & _
"			<tr>" & _
"				<td style=""width: 124px; height: 21px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Phone #:</font></strong></td>" & _
"				<td style=""height: 21px"">" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_PhoneNumber) & "</font></td>" & _
"				<td style=""width: 115px; height: 21px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Email:</font></strong></td>" & _
"				<td style=""height: 21px"">" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_Email) & "</font></td>" & _
"			</tr>" & _
"			<tr>" & _
"				<td style=""width: 124px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Department:</font></strong></td>" & _
"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_Department) & "</font></td>" & _
"				<td style=""width: 115px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Location:</font></strong></td>" & _
"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_Location) & "</font></td>" & _
"			</tr>" & _
"			<tr>" & _
"				<td style=""width: 124px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Company:</font></strong></td>" & _
"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(User.User_Company) & "</font></td>" & _
"				<td style=""width: 115px""><strong>" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">Hourly Rate:</font></strong></td>" & _
"				<td><font face=""Tahoma"" style=""font-size: 8pt"">" & System.Web.HttpUtility.HtmlEncode(Format(User.User_HourlyRate, "Currency")) & "</font></td>" & _
"			</tr>" & _
"			<tr>" & _
"				<td style=""width: 124px"" vAlign=""top"">" & _
"				<font face=""Tahoma"" style=""font-size: 8pt; font-weight:700"">" & _
"				Comments:</td>" & _
"				<td vAlign=""top"" colSpan=""3"" rowSpan=""10"">" & _
"				<font face=""Tahoma"" style=""font-size: 8pt"">" & FendeTix.dtFunctions.EncodeToHTML(User.User_Comments) & "</font></td>" & _
"			</tr>" & _
"					</table>"

        Return GeneralInformationTable
    End Function

    ''' <summary>
    ''' Same row rules as generate_DirectoryListing: ImageIndex 0 items are skipped, blank cells
    ''' print as "---" and totals come from sub-items 9 and 10. The filter text is shown as a
    ''' caption above the table. Only Total Charge is currency-formatted here, not the cells.
    ''' </summary>
    Private Shared Function generate_UserJobHistoryTable(ByVal DirectoryListView As ListView, ByVal Filter As String)
        ' This opens a table and a cell that the string in the Return statement closes, so the two
        ' must change together.
        Dim FanceyDescription As String = "<table border=""0"" width=""100%"" id=""table8"" cellspacing=""3"" cellpadding=""3"">" & _
                                        "<tr>" & _
                                        "    <td width=100%>" & _
                                        "<font style=""font-size: 8.25pt; FONT-FAMILY: Tahoma"">" & _
                                          System.Web.HttpUtility.HtmlEncode(Filter) & "</font></td></tr><tr><td>"


        ' The same ruled grid as the folder listing, placed inside the cell that FanceyDescription
        ' leaves open below the filter caption.
        Dim strHTML As String = "<TABLE id=""Table2"" style=""HEIGHT: 48px"" borderColor=""lightgrey"" cellSpacing=""0"" borderColorDark=""lightgrey""	cellPadding=""0"" width=""100%"" borderColorLight=""lightgrey"" border=""1"">"

        Dim intToggle As Boolean = False

        strHTML &= "<TR style=""HEIGHT: 20px"">"
        ' Captions come from the list view the caller passed, so the printed columns are those of
        ' that list, in column index order.
        For Each Column As ColumnHeader In DirectoryListView.Columns
            strHTML &= "<TD height=""22""><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma""><STRONG>" & System.Web.HttpUtility.HtmlEncode(Column.Text) & "</STRONG></FONT></TD>"
        Next
        strHTML &= "</TR>"

        ' Both totals start at 0 and are printed even when every item is skipped.
        Dim TotalHours, TotalCharge As Double

        For Each item As ListViewItem In DirectoryListView.Items
            If item.ImageIndex <> 0 Then

                If intToggle = True Then
                    strHTML &= "<TR style=""HEIGHT: 20px"">"
                Else
                    strHTML &= "<TR style=""HEIGHT: 20px"" bgColor=""#edeeef"">"
                End If

                ' Toggled only for printed items, so skipped items never break the grey and plain
                ' alternation. With items A (ImageIndex 0), B and C, the printout shows B grey and
                ' C plain.
                intToggle = Not intToggle

                For Each subitem As ListViewItem.ListViewSubItem In item.SubItems
                    If subitem.Text.Trim.Length > 0 Then
                        strHTML &= "<TD><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">" & System.Web.HttpUtility.HtmlEncode(FendeTix.dtFunctions.FormatDataBaseText(subitem.Text, False)) & "</FONT></TD>"
                    Else
                        strHTML &= "<TD align=center><FONT style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"">---</FONT></TD>"
                    End If

                Next

                ' As in generate_DirectoryListing, this On Error Resume Next covers the rest of
                ' the function. Hours or charge text that won't convert to Double adds nothing to
                ' the totals, and sub-items 9 and 10 must stay the hours and charge columns.
                On Error Resume Next
                ' SubItems(9) and SubItems(10) are the tenth and eleventh columns, counting the
                ' item's own text as SubItems(0). A row with ten or fewer sub-items throws here
                ' and adds nothing to either total.
                TotalHours += item.SubItems(9).Text
                TotalCharge += item.SubItems(10).Text
                strHTML &= "</TR>"

            End If


        Next

        strHTML &= "</TABLE>"


        ' Total Charge is formatted from the Double itself, so 150.5 prints as "$150.50" under an
        ' en-US culture. TotalHours is joined unformatted, for example "7.25 Hr(s)".
        strHTML &= "<table border=""0"" width=""100%"" id=""table12"">" & _
                            "					<tr>" & _
                            "						<td>&nbsp;</td>" & _
                            "						<td width=""239"">&nbsp;</td>" & _
                            "					</tr>" & _
                            "					<tr>" & _
                            "						<td>&nbsp;</td>" & _
                            "						<td width=""239"">" & _
                                    "<font face=""Tahoma"" size=""4"">" & _
                            "									<table border=""0"" width=""100%"" id=""table13"" cellpadding=""2"">" & _
                            "							<tr>" & _
                            "								<td><strong><span style=""font-size: 8.25pt"">" & _
                            "								Total Hours:</span></strong></td>" & _
                            "								<td>" & _
                            "								<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & TotalHours & " Hr(s)</font></td>" & _
                            "							</tr>" & _
                            "							<tr>" & _
                            "								<td><strong><span style=""font-size: 8.25pt"">" & _
                            "								Total Charge:</span></strong></td>" & _
                            "								<td>" & _
                            "								<font style=""FONT-SIZE: 8.25pt; FONT-FAMILY: Tahoma"" face=""Tahoma"" size=""4"">" & System.Web.HttpUtility.HtmlEncode(Format(TotalCharge, "currency")) & "</font></td>" & _
                            "							</tr>" & _
                            "						</table>" & _
                                            "						</font>" & _
                            "						</td>" & _
                            "					</tr>" & _
                 "		</table>"

        ' The closing tags match the table opened in FanceyDescription.
        Return FanceyDescription & strHTML & "</td></tr></table>"

    End Function

    ''' <summary>
    ''' Builds the notes section of the user page, one bordered block per list entry. An empty list
    ''' yields just the wrapper table.
    ''' </summary>
    Private Shared Function generate_UserNotes(ByVal DirectoryListView As FendeTix.MagnoListBox)
        ' Opens a one-cell wrapper. Each note block is added inside that cell, and the Return
        ' closes it.
        Dim GeneralInformationTable As String = "<Table width=100%><tr><td>"


        ' Notes print in the order the list box holds them.
        For Each strNote As String In DirectoryListView.Items
            ' The Try wraps the whole parse-and-build step for one note, so an exception from any
            ' part of it skips only that note and the loop moves on to the next.
            Try
                ' Each entry is expected as author|date|text. An entry with fewer than three parts
                ' throws on the array index, and the Catch below skips that note. Text after a
                ' third '|' is dropped: "a|b|c|d" prints "c" as the note.
                Dim ValArray() As String = strNote.Split("|"c)
                Dim strAuthor As String = ValArray(0)
                ' Split keeps empty parts. Example: "Tech||Fixed it" gives author "Tech", an empty
                ' date shown as "()" after the author, and the note "Fixed it".
                Dim strDateEdited As String = ValArray(1)
                Dim strNoteText As String = ValArray(2)

                ' Author and date are HTML-encoded, while the note text goes through EncodeToHTML.
                ' Each block ends with a grey rule, so consecutive notes are visibly separated.
                Dim UserNoteTable As String = "<table border=""0"" width=""100%"" id=""table13"" bordercolor=""#D3D3D3"" bordercolorlight=""#C0C0C0"" bordercolordark=""#C0C0C0"">" & _
    "			<tr>" & _
    "				<td height=""20""><font face=""Tahoma"">" & _
    "				<span style=""font-size: 8.25pt; font-weight: 700"">" & _
    System.Web.HttpUtility.HtmlEncode(strAuthor) & _
    "				</span><span style=""font-size: 8.25pt"">(" & System.Web.HttpUtility.HtmlEncode(strDateEdited) & ")</span></font></td>" & _
    "			</tr>" & _
    "			<tr>" & _
    "				<td><font face=""Tahoma"" style=""font-size: 8.25pt"">" & dtFunctions.EncodeToHTML(strNoteText) & "</font></td>" & _
    "			</tr>" & _
    "		</table>" & _
    "		<hr style=""background-color: green"" width=""98%"" noshade color=""#D3D3D3"">"

                ' Added only after all three parts were read and the block was built, so a
                ' malformed entry adds nothing rather than a half-built block.
                GeneralInformationTable &= UserNoteTable
            Catch ex As Exception
                'this shouldn't happen, but who knows
            End Try
        Next
        Return GeneralInformationTable & "</td></tr></table>"
    End Function

    ''' <summary>
    ''' Returns one small table per task item. An item that throws, for example when Item_Date won't
    ''' format, is skipped on its own. A failure while enumerating WoItems returns "". With no items
    ''' TaskTable is never assigned and Nothing is returned; the &amp; in generate_WorkOrder turns
    ''' that into an empty string.
    ''' </summary>
    Private Shared Function generate_ItemizedTaskList(ByVal WorkOrder As WorkOrder)

        Try
            Dim TaskTable As String
            Dim strTableinHTML As String
            ' Tasks print in the order WoItems enumerates them, one small table each.
            For Each item As WorkOrderItem In WorkOrder.WoItems
                Try
                    ' These locals are declared inside the loop, but VB keeps their storage for
                    ' the whole procedure. Each one is assigned on every pass before it is used,
                    ' so no value carries over from the previous item.
                    Dim strTimeStart, strTimeFinish, strDate, strTech, strTask As String

                    ' In VB, comparing to "" is also True for a Nothing string, so unset times and
                    ' an unset technician print as "None".
                    If item.Item_Time1 = "" Then strTimeStart = "None" Else strTimeStart = item.Item_Time1
                    If item.Item_Time2 = "" Then strTimeFinish = "None" Else strTimeFinish = item.Item_Time2
                    ' A blank technician prints as "None", so every task shows some Performed By
                    ' value.
                    If item.Item_Technician = "" Then strTech = "None" Else strTech = item.Item_Technician
                    ' Details get the " - " prefix only when present, so an item without details
                    ' reads "Performed By: <tech>" with no trailing dash.
                    If item.Item_Details = "" Then strTask = "" Else strTask = " - " & item.Item_Details

                    ' Example: Time1 "9:00" with Time2 empty gives "Start Time: (9:00)  Finish:
                    ' (None) for " followed by Item_Date as a long date.
                    strDate = "Start Time: (" & strTimeStart & ")  Finish: (" & strTimeFinish & ") for " & FormatDateTime(item.Item_Date, DateFormat.LongDate)

                    ' The heading encodes Item_Task and the whole strDate string, so a time typed
                    ' as "<9:00>" prints literally. Example: task "Install", Time1 "9:00" and
                    ' Time2 "10:30" read as "Install - Start Time: (9:00) Finish: (10:30) for"
                    ' followed by the long date.
                    strTableinHTML = "<table id=""table16"" borderColor=""#d3d3d3"" borderColorDark=""#C0C0C0"" width=""100%"" borderColorLight=""#C0C0C0"" border=""0"">" & _
                                            "								<tr>" & _
                                            "									<td height=""20"">" & _
                                            "									<hr style=""BACKGROUND-COLOR: green"" width=""98%"" color=""#d3d3d3"" noShade>" & _
                                            "									</td>" & _
                                            "								</tr>" & _
                                            "								<tr>" & _
                                            "									<td height=""20"">" & _
                                            "									<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                            "									<span style=""font-weight: 700"">" & System.Web.HttpUtility.HtmlEncode(item.Item_Task) & " - </span>" & System.Web.HttpUtility.HtmlEncode(strDate) & "</font></td>" & _
                                            "								</tr>" & _
                                            "								<tr>" & _
                                            "									<td>" & _
                                            "									<font face=""Tahoma"" style=""font-size: 8.25pt"">" & _
                                            "									Performed By: " & System.Web.HttpUtility.HtmlEncode(strTech) & FendeTix.dtFunctions.EncodeToHTML(strTask) & "</font></td>" & _
                                            "								</tr>" & _
                                            "							</table>"

                    ' String concatenation treats the initial Nothing as an empty string, so the
                    ' first item's table simply becomes the whole of TaskTable.
                    TaskTable &= strTableinHTML
                Catch

                End Try
            Next
            Return TaskTable
        Catch
            ' Reached when enumeration itself fails, for example when WoItems is Nothing. Any
            ' tables built so far are discarded and the page gets no task list.
            Return ""
        End Try

    End Function

#End Region

#Region " Other Exports "

    ''' <summary>
    ''' Writes the same HTML as the folder-listing print to a file the user picks. Cancel writes
    ''' nothing and shows no message.
    ''' </summary>
    Public Shared Function export_DirectoryListing(ByVal ListView As ListView, ByVal Path As String)
        Cursor.Current = Cursors.WaitCursor
        Dim SaveFileDialog As New SaveFileDialog
        ' Only .html files are listed. OverwritePrompt keeps its default of True, so choosing an
        ' existing file asks for confirmation before StreamWriter truncates it.
        SaveFileDialog.Filter = "HTML Files|*.html"
        SaveFileDialog.Title = "Export Folder Listing"
        ' ShowDialog blocks until the user picks a file or cancels, and nothing is generated
        ' before that.
        Dim intResult As DialogResult = SaveFileDialog.ShowDialog
        If intResult = Windows.Forms.DialogResult.OK Then
            ' There is no Try here. An exception from opening the chosen path, such as a read-only
            ' or locked file, propagates to the caller, skipping both the success message and the
            ' cursor reset.
            Dim FolderListingFile As System.IO.TextWriter = New System.IO.StreamWriter(SaveFileDialog.FileName)
            ' generate_DirectoryListing resets the cursor to the default when it returns, so the
            ' default cursor already shows while the file is written and the message is displayed.
            FolderListingFile.Write(generate_DirectoryListing(ListView, Path))
            FolderListingFile.Close()
            ' Shown only after Close returns, so by the time the message appears the writer has
            ' flushed everything to the file.
            MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Runs on Cancel as well, so the cursor returns to the default whichever button was
        ' pressed.
        Cursor.Current = Cursors.Default

    End Function

    ''' <summary>
    ''' Returns True only after the file is written. It returns False both on Cancel and on any
    ''' exception, so the caller can't tell them apart, and no message is shown here.
    ''' </summary>
    Public Shared Function export_WorkOrderHTML(ByVal WorkOrder As WorkOrder, ByVal MagnoListBox As FendeTix.MagnoListBox) As Boolean
        ' Declared outside the Try so the Catch can see it. It stays Nothing unless the user
        ' confirmed and the file was opened, which is exactly what the Catch checks before
        ' closing.
        Dim WorkOrderFile As System.IO.TextWriter
        Try
            Dim SaveFileDialog As New SaveFileDialog
            SaveFileDialog.Filter = "HTML Files|*.html"
            SaveFileDialog.Title = "Export Work Order #" & WorkOrder.WoId
            ' Pre-fills the name box. With id 42 the dialog suggests "Work Order #42", and the
            ' same id appears in the dialog title.
            SaveFileDialog.FileName = "Work Order #" & WorkOrder.WoId
            Dim intResult As DialogResult = SaveFileDialog.ShowDialog
            If intResult = Windows.Forms.DialogResult.OK Then
                ' Creating the writer creates or truncates the file before generate_WorkOrder
                ' runs. An exception while building the HTML therefore leaves an empty file at the
                ' chosen path, and the method returns False.
                WorkOrderFile = New System.IO.StreamWriter(SaveFileDialog.FileName)
                WorkOrderFile.Write(generate_WorkOrder(WorkOrder, MagnoListBox))
                WorkOrderFile.Close()
                ' Returned only after Close, so True also means the writer has released the file.
                Return True
            Else
                ' Cancel returns False without creating or touching any file.
                Return False
            End If
        Catch ex As Exception
            ' Closes a writer left open by a failure in generate_WorkOrder or Write, so this
            ' process doesn't keep the chosen file open.
            If Not WorkOrderFile Is Nothing Then WorkOrderFile.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the same HTML as the statistics print to a file the user picks. Cancel writes nothing
    ''' and shows no message.
    ''' </summary>
    Public Shared Function export_Statistic(ByVal ListView As ListView, ByVal ReportTitle As String)
        Cursor.Current = Cursors.WaitCursor
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.Filter = "HTML Files|*.html"
        SaveFileDialog.Title = "Export Statistics"
        Dim intResult As DialogResult = SaveFileDialog.ShowDialog
        If intResult = Windows.Forms.DialogResult.OK Then
            ' Same shape as export_DirectoryListing: there is no Try, so a file that can't be
            ' opened or a failure in generate_Statistic propagates to the caller.
            Dim StatisticFile As System.IO.TextWriter = New System.IO.StreamWriter(SaveFileDialog.FileName)
            ' generate_Statistic sets the cursor back to the default before returning, so the wait
            ' cursor is already gone while the file is written and the message shows.
            StatisticFile.Write(generate_Statistic(ListView, ReportTitle))
            StatisticFile.Close()
            MessageBox.Show("Export occurred successfully!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Saves the work order as XML. Returns True only after the file is written. Cancel and any
    ''' exception both return False.
    ''' </summary>
    Public Shared Function export_WorkOrderXML(ByVal WorkOrder As WorkOrder) As Boolean
        Dim WorkOrderFile As System.IO.TextWriter
        Try
            Dim SaveFileDialog As New SaveFileDialog
            SaveFileDialog.Filter = "XML Files|*.xml"
            SaveFileDialog.Title = "Export Work Order #" & WorkOrder.WoId
            ' The same suggested name as the HTML export; only the filter and the file type listed
            ' differ.
            SaveFileDialog.FileName = "Work Order #" & WorkOrder.WoId
            Dim intResult As DialogResult = SaveFileDialog.ShowDialog
            If intResult = Windows.Forms.DialogResult.OK Then
                ' As in the HTML export, the file is created before serialization runs. A
                ' serialization exception leaves it empty, the Catch closes the writer, and False
                ' is returned.
                WorkOrderFile = New System.IO.StreamWriter(SaveFileDialog.FileName)
                ' A serializer writing to a string declares utf-16, but StreamWriter writes UTF-8
                ' by default, so the declaration is rewritten to match the bytes on disk. The
                ' Replace only matches this exact declaration text; any other form is left as is.
                WorkOrderFile.Write(dtFunctions.GetSerializedClass(WorkOrder, WorkOrder.GetType).Replace("<?xml version=""1.0"" encoding=""utf-16""?>", "<?xml version=""1.0"" encoding=""utf-8""?>"))
                WorkOrderFile.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If Not WorkOrderFile Is Nothing Then WorkOrderFile.Close()
            Return False
        End Try
    End Function

#End Region

    Public Shared Function export_OfflineExtension(ByVal WorkOrder As WorkOrder) As Boolean
        Try
            Dim Path As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\My Offline Work Orders.dt"

        Catch ex As Exception
            Return False
        End Try
    End Function


#End Region

End Class
End Namespace
