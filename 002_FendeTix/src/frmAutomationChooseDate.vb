''' <summary>
''' A dialog that lets the user choose either a specific date or a number of days, then writes that
''' choice as text into the parent condition form's txtValue box. Both radio-button handlers call
''' CalculateChecks to bold the chosen option and shade the date area, and OK calls
''' CalculateReturnValue. CurrentParentForm must be set before OK is pressed. On OK, Cancel or loss
''' of focus, the form is moved off-screen to (-500, -500).
''' </summary>
Public Class frmAutomationChooseDate

    Public Property CurrentParentForm() As frmAutomationAddCondition
        Get
            Return xCurrentParentForm
        End Get
        Set(ByVal Value As frmAutomationAddCondition)
            xCurrentParentForm = Value
        End Set
    End Property

    Private xCurrentParentForm As frmAutomationAddCondition


    Public Sub CalculateChecks(ByVal SelectedCheckMark As RadioButton)
        ' The picker starts disabled here; only the specific-date handler re-enables it, after
        ' this call returns.
        Me.lstDate.Enabled = False

        For Each Kontrol As Control In Me.pnlMain.Controls
            ' Setting Font to Nothing makes each radio button fall back to the panel's font, so
            ' only the selected one stays bold.
            If TypeOf Kontrol Is RadioButton Then Kontrol.Font = Nothing
        Next
        SelectedCheckMark.Font = New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)

        Me.pnl1.Height = Me.lstDate.Height - 4

        If chkSpecificDate.Checked = True Then
            pnl1.BackColor = SystemColors.Window
        Else
            pnl1.BackColor = SystemColors.Control
        End If

    End Sub

    Public Sub CalculateReturnValue()
        ' When the form is shown modally, setting DialogResult ends ShowDialog with OK.
        Me.DialogResult = DialogResult.OK
        Me.Location = New Point(-500, -500)

        ' For example, txtDays "7" yields "7 day(s)"; otherwise the picker's date is written in
        ' short-date form.
        If Me.chkTimeFrame.Checked = True Then
            CurrentParentForm.txtValue.Text = Me.txtDays.Text & " day(s)"
        Else
            CurrentParentForm.txtValue.Text = FormatDateTime(Me.lstDate.Value, DateFormat.ShortDate)
        End If

    End Sub

    Private Sub frmAutomationChooseDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmAutomationChooseDate_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Location = New Point(-500, -500)
    End Sub

    Private Sub chkSpecificDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpecificDate.CheckedChanged
        CalculateChecks(sender)
        Me.lstDate.Enabled = chkSpecificDate.Checked
    End Sub

    Private Sub chkTimeFrame_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTimeFrame.CheckedChanged
        CalculateChecks(sender)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CalculateReturnValue()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Location = New Point(-500, -500)
    End Sub
End Class
