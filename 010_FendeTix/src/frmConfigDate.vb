''' <summary>
''' Lets the user pick a date criterion with radio buttons and passes the chosen criterion, as text,
''' to a parent object set by the caller. Each CheckedChanged handler first calls CalculateChecks,
''' which disables every date and day input and restyles the buttons and shading panels, then
''' re-enables only its own option's input. A click on a fixed option, or OK, runs
''' CalculateReturnValue, which formats the selection and hands it to the parent. On OK, cancel or
''' deactivation the form is moved to (-500, -500) rather than closed.
''' </summary>
Public Class frmConfigDate
    Inherits System.Windows.Forms.Form

#Region " Public Declarations "
    ''' <summary>
    ''' Typed As Object, so the DialogResultOK call on it is bound at run time; whatever is assigned
    ''' must expose a DialogResultOK method that takes one string.
    ''' </summary>
    Private xCurrentParentForm As Object
    Private xCurrentParentPopupItem As FendeTix.Components.DraderelPopupWindow

    Public Property CurrentParentItem() As Object
        Get
            Return xCurrentParentForm
        End Get
        Set(ByVal Value As Object)
            xCurrentParentForm = Value
        End Set
    End Property
    Public Property CurrentParentPopupItem() As FendeTix.Components.DraderelPopupWindow
        Get
            Return xCurrentParentPopupItem
        End Get
        Set(ByVal Value As FendeTix.Components.DraderelPopupWindow)
            xCurrentParentPopupItem = Value
        End Set
    End Property


    ''' <summary>
    ''' One bold font shared by whichever radio button is selected; it is released in the Disposed
    ''' handler.
    ''' </summary>
    Private xSelectedFont As New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

    ''' <summary>
    ''' Must run before a handler enables its own input, because it first disables all four inputs.
    ''' </summary>
    Sub CalculateChecks(ByVal SelectedCheckMark As RadioButton)

        lstDate.Enabled = False
        lstDateFrom.Enabled = False
        lstDateTo.Enabled = False
        txtDays.Enabled = False

        For Each xRadio As Control In pnlMain.Controls
            If TypeOf xRadio Is RadioButton Then
                ' A Nothing font makes each radio button fall back to its parent's font, so only
                ' the button passed in stays bold.
                xRadio.Font = Nothing
            End If
        Next

        SelectedCheckMark.Font = xSelectedFont


        ' The shading panels follow the picker's height, e.g. a 21-pixel picker gives 17-pixel
        ' panels.
        pnl1.Height = lstDate.Height - 4
        pnl2.Height = lstDate.Height - 4
        pnl3.Height = lstDate.Height - 4

        ' Window colour shades the panels of the active date option; Control colour shades the
        ' inactive ones.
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
    ''' Setting DialogResult comes before the parent is notified.
    ''' </summary>
    Sub CalculateReturnValue()
        DialogResult = DialogResult.OK
        Location = New Point(-500, -500)

        ' Options are tested in a fixed order and the first checked one wins; if none is checked,
        ' the parent is not called.
        If chkDontRemember.Checked = True Then
            ' An empty string stands for no remembered date.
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
            ' Both ends use the short date format of the current culture, joined by " to ".
            CurrentParentItem.DialogResultOK(FormatDateTime(lstDateFrom.Value, DateFormat.ShortDate) & _
            " to " & FormatDateTime(lstDateTo.Value, DateFormat.ShortDate))
        ElseIf chkNumberOfDays.Checked = True Then
            ' The text box value is passed through as typed, e.g. "7" becomes "7 day(s)".
            CurrentParentItem.DialogResultOK(txtDays.Text & " day(s)")
        End If

    End Sub

#End Region


    Private Sub frmConfigDate_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Losing focus moves the form off screen, so a click elsewhere hides it.
        Location = New Point(-500, -500)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Location = New Point(-500, -500)

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CalculateReturnValue()

    End Sub


    Private Sub chkDontRemember_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontRemember.CheckedChanged
        CalculateChecks(sender)

    End Sub

    Private Sub chkPastWeek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastWeek.CheckedChanged
        CalculateChecks(sender)

    End Sub

    Private Sub chkPastMonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastMonth.CheckedChanged
        CalculateChecks(sender)

    End Sub

    Private Sub chkPastYear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastYear.CheckedChanged
        CalculateChecks(sender)

    End Sub

    Private Sub chkSpecificDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecificDate.CheckedChanged
        CalculateChecks(sender)
        ' Set after CalculateChecks, which would otherwise leave the picker disabled again.
        lstDate.Enabled = True

    End Sub

    Private Sub chkRangeOfDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRangeOfDates.CheckedChanged
        CalculateChecks(sender)
        lstDateTo.Enabled = True
        lstDateFrom.Enabled = True

    End Sub

    ''' <summary>
    ''' The fixed options need no further input, so a click commits them at once, without OK.
    ''' </summary>
    Private Sub chkDontRemember_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDontRemember.Click
        CalculateReturnValue()
    End Sub

    Private Sub chkPastWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastWeek.Click
        CalculateReturnValue()

    End Sub

    Private Sub chkPastMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastMonth.Click
        CalculateReturnValue()

    End Sub

    Private Sub chkPastYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPastYear.Click
        CalculateReturnValue()

    End Sub

    ''' <summary>
    ''' All panels start in the inactive colour, sized the same way as in CalculateChecks.
    ''' </summary>
    Private Sub frmConfigDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pnl1.Height = lstDate.Height - 4
        pnl2.Height = lstDate.Height - 4
        pnl3.Height = lstDate.Height - 4

        pnl1.BackColor = SystemColors.Control
        pnl2.BackColor = SystemColors.Control
        pnl3.BackColor = SystemColors.Control


    End Sub

    Private Sub frmConfigDate_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the number-of-days option and enables the days text box.
    ''' </summary>
    Private Sub txtOperator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNumberOfDays.CheckedChanged
        CalculateChecks(sender)
        txtDays.Enabled = True
    End Sub
    Private Sub frmConfigDate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Releases the bold font created with the form.
        xSelectedFont.Dispose()
    End Sub
End Class
