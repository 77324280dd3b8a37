' A popup date filter in which radio buttons pick a date criterion, and the chosen one is turned
' into a text value passed to the owning MagnoSearchDate through DialogResultOK. Every selection
' change goes through CalculateChecks, which resets the date pickers and bolds the chosen button,
' and then the specific-date and range handlers re-enable their own pickers. Clicking one of the
' four fixed options, or pressing OK, runs CalculateReturnValue. Instead of being hidden, the form
' is moved off-screen to (-500, -500), and CurrentParentItem must be set before any result path
' runs.
Imports FendeTix.Components

Public Class frmConfigDate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Receives the result string; CalculateReturnValue dereferences it with no null check.
    ''' </summary>
    Private xCurrentParentForm As MagnoSearchDate
    Public Property CurrentParentItem() As MagnoSearchDate
        Get
            Return xCurrentParentForm
        End Get
        Set(ByVal Value As MagnoSearchDate)
            xCurrentParentForm = Value
        End Set
    End Property

    Private xCurrentParentPopupItem As MagnoPopupWindow
    Public Property CurrentParentPopupItem() As MagnoPopupWindow
        Get
            Return xCurrentParentPopupItem
        End Get
        Set(ByVal Value As MagnoPopupWindow)
            xCurrentParentPopupItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Bold font marking the selected option; the form owns it and disposes it in the Disposed
    ''' handler.
    ''' </summary>
    Private xSelectedFont As New Font("Tahoma", 8.25!, FontStyle.Bold, GraphicsUnit.Point)

    ''' <summary>
    ''' Disables all three pickers first, so a caller that wants a picker active must enable it
    ''' after this call returns.
    ''' </summary>
    Public Sub CalculateChecks(ByVal SelectedCheckMark As System.Windows.Forms.RadioButton)
        lstDate.Enabled = False
        lstDateFrom.Enabled = False
        lstDateTo.Enabled = False

        For Each objItem As Control In pnlMain.Controls
            If TypeOf objItem Is RadioButton Then
                ' Nothing makes the button fall back to its parent's font, which clears the bold
                ' from any earlier selection.
                objItem.Font = Nothing
            End If
        Next

        SelectedCheckMark.Font = xSelectedFont

        ' The panels sit 4 pixels shorter than the picker, so a 20-pixel picker gives 16-pixel
        ' panels.
        pnl1.Height = lstDate.Height - 4
        pnl2.Height = lstDate.Height - 4
        pnl3.Height = lstDate.Height - 4

        ' Active options get the Window background and inactive ones get Control, so the panels
        ' look enabled or disabled along with their pickers.
        If chkSpecificDate.Checked Then
            pnl1.BackColor = SystemColors.Window
        Else
            pnl1.BackColor = SystemColors.Control
        End If

        If chkRangeOfDates.Checked Then
            pnl2.BackColor = SystemColors.Window
            pnl3.BackColor = SystemColors.Window
        Else
            pnl2.BackColor = SystemColors.Control
            pnl3.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' The first checked button in this order wins; if none is checked, DialogResult is still OK
    ''' but the parent gets no call.
    ''' </summary>
    Public Sub CalculateReturnValue()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Location = New Point(-500, -500)

        If chkDontRemember.Checked Then
            ' An empty string tells the parent that no date criterion applies.
            CurrentParentItem.DialogResultOK("")
        ElseIf chkPastWeek.Checked Then
            CurrentParentItem.DialogResultOK(chkPastWeek.Text)
        ElseIf chkPastMonth.Checked Then
            CurrentParentItem.DialogResultOK(chkPastMonth.Text)
        ElseIf chkPastYear.Checked Then
            CurrentParentItem.DialogResultOK(chkPastYear.Text)
        ElseIf chkSpecificDate.Checked Then
            CurrentParentItem.DialogResultOK(FormatDateTime(Me.lstDate.Value, DateFormat.ShortDate))
        ElseIf chkRangeOfDates.Checked Then
            ' Produces "from to to" with both dates in short date format.
            CurrentParentItem.DialogResultOK(FormatDateTime(Me.lstDateFrom.Value, DateFormat.ShortDate) & " to " & FormatDateTime(Me.lstDateTo.Value, DateFormat.ShortDate))
        End If
    End Sub

    ''' <summary>
    ''' Losing focus moves the form away without sending any result to the parent.
    ''' </summary>
    Private Sub frmConfigDate_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Location = New Point(-500, -500)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Location = New Point(-500, -500)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CalculateReturnValue()
    End Sub

#Region " Radio Button Selection "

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
        ' This must come after CalculateChecks, which would otherwise disable the picker again.
        lstDate.Enabled = True
    End Sub

    Private Sub chkRangeOfDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRangeOfDates.CheckedChanged
        ' Both range pickers are enabled only after CalculateChecks has disabled every picker.
        CalculateChecks(sender)
        lstDateTo.Enabled = True
        lstDateFrom.Enabled = True
    End Sub

#End Region

#Region " Radio Button Click "

    ''' <summary>
    ''' The fixed options commit as soon as they are clicked, while the specific-date and range
    ''' options have no click handler and need OK.
    ''' </summary>
    Private Sub chkDontRemember_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontRemember.Click
        CalculateReturnValue()
    End Sub

    Private Sub chkPastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastWeek.Click
        CalculateReturnValue()
    End Sub

    Private Sub chkPastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastMonth.Click
        CalculateReturnValue()
    End Sub

    Private Sub chkPastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPastYear.Click
        CalculateReturnValue()
    End Sub

#End Region

    ''' <summary>
    ''' The panels start with the inactive colour until a selection runs CalculateChecks.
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

    Private Sub frmConfigDate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        xSelectedFont.Dispose()
    End Sub
End Class
