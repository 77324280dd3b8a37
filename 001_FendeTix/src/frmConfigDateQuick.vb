' A popup for choosing a quick date filter: "don't remember", past week, month or year, a single
' date, or a date range. Checking a radio button calls CalculateChecks to restyle the panel and
' enable the matching pickers. Clicking a preset, or OK, calls CalculateReturnValue, which passes
' a text value to CurrentParentItem.DialogResultOK. CurrentParentItem must be set before any of
' those clicks, because it is used without a check. The form is never closed here; it is hidden by
' moving it to (-500, -500).
Imports FendeTix.Components
Imports System.Windows.Forms

Public Class frmConfigDateQuick
    Public Property CurrentParentItem() As MagnoSearchDate
    Public Property CurrentParentPopupItem() As MagnoPopupWindow


    ''' <summary>
    ''' Disables all three pickers first, so a handler that wants a picker enabled must do so after
    ''' calling this. Setting a radio button's Font to Nothing makes it fall back to the panel's
    ''' font, which leaves only the selected option bold.
    ''' </summary>
    Public Sub CalculateChecks(ByVal SelectedCheckMark As RadioButton)

        lstDate.Enabled = False
        lstDateFrom.Enabled = False
        lstDateTo.Enabled = False

        For Each p As Control In pnlMain.Controls
            If TypeOf (p) Is RadioButton Then p.Font = Nothing
        Next

        SelectedCheckMark.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)

        ' Keeps the shaded panels slightly shorter than the picker; for example, a 20 px picker
        ' gives 16 px panels.
        pnl1.Height = lstDate.Height - 4
        pnl2.Height = lstDate.Height - 4
        pnl3.Height = lstDate.Height - 4

        ' A panel shows the window colour only while its option is active, and the greyed control
        ' colour otherwise.
        If chkSpecificDate.Checked = True Then
            pnl1.BackColor = SystemColors.Window
        Else
            pnl1.BackColor = SystemColors.Control
        End If

        If chkRangeOfDates.Checked = True Then
            pnl2.BackColor = SystemColors.Window
            pnl3.BackColor = SystemColors.Window
        Else
            pnl2.BackColor = SystemColors.Control
            pnl3.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' The first checked option in this ElseIf chain wins. If none is checked, DialogResult is
    ''' still OK but the parent gets no value. "Don't remember" sends an empty string, and a range
    ''' is sent as "from to to" with no ordering check.
    ''' </summary>
    Public Sub CalculateReturnValue()
        Me.DialogResult = DialogResult.OK
        Me.Location = New Point(-500, -500)

        If chkDontRemember.Checked = True Then
            CurrentParentItem.DialogResultOK("")
        ElseIf chkPastWeek.Checked = True Then
            CurrentParentItem.DialogResultOK(chkPastWeek.Text)
        ElseIf chkPastMonth.Checked = True Then
            CurrentParentItem.DialogResultOK(chkPastMonth.Text)
        ElseIf chkPastYear.Checked = True Then
            CurrentParentItem.DialogResultOK(chkPastYear.Text)
        ElseIf chkSpecificDate.Checked = True Then
            CurrentParentItem.DialogResultOK(FormatDateTime(lstDate.Value, DateFormat.ShortDate))
        ElseIf chkRangeOfDates.Checked = True Then
            CurrentParentItem.DialogResultOK(FormatDateTime(lstDateFrom.Value, DateFormat.ShortDate) & " to " & FormatDateTime(lstDateTo.Value, DateFormat.ShortDate))
        End If
    End Sub

    ''' <summary>
    ''' Losing focus hides the popup the same way but leaves DialogResult untouched.
    ''' </summary>
    Private Sub frmConfigDate_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Location = New Point(-500, -500)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Location = New Point(-500, -500)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.CalculateReturnValue()
    End Sub

    Private Sub chkDontRemember_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDontRemember.CheckedChanged
        ' sender is converted to RadioButton when passed in; these handlers are only wired to
        ' radio buttons.
        Me.CalculateChecks(sender)
    End Sub

    Private Sub chkPastWeek_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastWeek.CheckedChanged
        Me.CalculateChecks(sender)
    End Sub
    Private Sub chkPastMonth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastMonth.CheckedChanged
        Me.CalculateChecks(sender)
    End Sub

    Private Sub chkPastYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastYear.CheckedChanged
        Me.CalculateChecks(sender)
    End Sub
    Private Sub chkSpecificDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpecificDate.CheckedChanged
        Me.CalculateChecks(sender)
        ' Must follow CalculateChecks, which has just disabled every picker.
        lstDate.Enabled = True
    End Sub
    Private Sub chkRangeOfDates_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRangeOfDates.CheckedChanged
        Me.CalculateChecks(sender)
        lstDateTo.Enabled = True
        lstDateFrom.Enabled = True
    End Sub

    ''' <summary>
    ''' Presets commit on click without needing OK. By the time Click fires the button is already
    ''' checked, so CalculateReturnValue sees it. Specific date and range have no click handler and
    ''' wait for OK.
    ''' </summary>
    Private Sub chkDontRemember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDontRemember.Click
        Me.CalculateReturnValue()
    End Sub

    Private Sub chkPastWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastWeek.Click
        Me.CalculateReturnValue()
    End Sub

    Private Sub chkPastMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastMonth.Click
        Me.CalculateReturnValue()
    End Sub

    Private Sub chkPastYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastYear.Click
        Me.CalculateReturnValue()
    End Sub

    ''' <summary>
    ''' Sets the starting look, with all panels greyed and sized as in CalculateChecks, before any
    ''' option has been checked.
    ''' </summary>
    Private Sub frmConfigDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pnl1.Height = lstDate.Height - 4
        pnl2.Height = lstDate.Height - 4
        pnl3.Height = lstDate.Height - 4
        pnl1.BackColor = SystemColors.Control
        pnl2.BackColor = SystemColors.Control
        pnl3.BackColor = SystemColors.Control
    End Sub

    Private Sub frmConfigDate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub
End Class
