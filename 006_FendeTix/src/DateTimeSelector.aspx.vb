''' <summary>
''' Shows a popup page where the user picks a date and, optionally, a time, then returns that value
''' to the window that opened it. On the first request it selects today, or the date in the "Value"
''' query string if that parses. It fills the minute list with 00–59 and the hour list with 01–12,
''' with 12 preselected. The checkbox switches the three time lists on or off. OK builds the date
''' text and writes it to the work-order field chosen by "DateType". It also stores it as the lookup
''' result for "FieldName", then reloads the opener and closes the popup.
''' </summary>
Public Class DateTimeSelector
    Inherits System.Web.UI.Page

    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lstCalendar As System.Web.UI.WebControls.Calendar
    Protected WithEvents chkSpecifyTime As System.Web.UI.WebControls.CheckBox
    Protected WithEvents lstHours As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lstMinutes As System.Web.UI.WebControls.DropDownList
    Protected WithEvents lstAmPm As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnOK As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists and defaults are built only on the first request; on postbacks, view state keeps
        ' the items and the user's selections.
        If IsPostBack = False Then
            'Set the current date as the default
            lstCalendar.SelectedDate = Now

            'Insert the minutes
            Dim intIndex As Integer
            ' The "00" format pads to two digits, so minute 5 is listed as "05".
            For intIndex = 0 To 59
                lstMinutes.Items.Add(Format(intIndex, "00"))
            Next intIndex

            'Insert the hours
            For intIndex = 1 To 12
                lstHours.Items.Add(Format(intIndex, "00"))
            Next intIndex

            ' Count - 1 is 11 here, which selects "12" as the default hour.
            lstHours.SelectedIndex = lstHours.Items.Count - 1

            'If a date is specified in the querystring then use that
            Try
                ' If "Value" is missing or does not parse, the calendar keeps today's date; any
                ' exception is swallowed so the page still renders.
                If dtFunctions.IsDate(Request.QueryString("Value")) Then
                    Dim dtCurrentDate As Date = CDate(Request.QueryString("Value"))
                    lstCalendar.SelectedDate = dtCurrentDate
                End If
            Catch ex As Exception
            End Try
        End If

        ' Cancel closes the popup in the browser; no server handler is attached to it.
        btnCancel.Attributes.Add("onclick", "self.close();")
    End Sub

    Private Sub lstCalendar_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCalendar.SelectionChanged

    End Sub

    ''' <summary>
    ''' The time lists can be used only while the box is checked, and btnOK reads them only in that
    ''' case.
    ''' </summary>
    Private Sub chkSpecifyTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyTime.CheckedChanged
        lstHours.Enabled = chkSpecifyTime.Checked
        lstMinutes.Enabled = chkSpecifyTime.Checked
        lstAmPm.Enabled = chkSpecifyTime.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' .Date drops the time of day, and CStr formats the date using the current culture.
        Dim strDate As String = CStr(lstCalendar.SelectedDate.Date)

        If chkSpecifyTime.Checked = True Then
            ' Hour "03" and minute "07" give the date text followed by " 03:07 " and the selected
            ' AM/PM item's text.
            strDate = strDate + " " + lstHours.SelectedItem.Text + ":" + lstMinutes.SelectedItem.Text + " " + lstAmPm.SelectedItem.Text
        End If

        'Make the modifications with the correct update function
        Select Case CInt(Request.QueryString("DateType"))
            ' Any other DateType number changes no work-order field, but the lookup result below
            ' is still set.
            Case 2
                dtMain.CurrentModifyWorkOrder.WoDateAssigned = strDate

            Case 3
                dtMain.CurrentModifyWorkOrder.WoDateCompleted = strDate

            Case 4
                dtMain.CurrentModifyWorkOrder.WoDateDue = strDate

        End Select
        dtMain.CurrentLookupFieldName = Request.QueryString("FieldName")
        ' The lookup result is a single row with two values: the date text and an empty string.
        dtMain.CurrentLookupObjects = New Object() {New Object() {strDate, ""}}

        ' The startup script runs once the page loads in the browser: it posts back the opener's
        ' first form so that page can pick up the values stored above, then closes this popup.
        Page.RegisterStartupScript("Changer", "<script language='javascript'>opener.document.forms[0].submit();self.close();</script>")
    End Sub
End Class
