' User control holding an amount and a time unit, mirrored into a text box and a list. It raises
' OnTimeValueChanged when either changes, with AcceptEnter True only when Return or Enter is
' released in the text box. The unit is stored as the list's selected index, so TimeUnit values
' must match the list's item order. TimeSummary formats the pair through
' WorkOrderCallLog.CallTimeSummary.
Imports FendeTix.DranoTro.Components

Public Class TimePicker


    Private varTimeUnit As TimeUnit = TimeUnit.Minute
    Private varTimeAmount As Integer = 0

    Event OnTimeValueChanged(ByVal Sender As Object, ByVal TimeAmount As Integer, _
                             ByVal TimeUnit As TimeUnit, ByVal AcceptEnter As Boolean)

    Public ReadOnly Property TimeSummary() As String
        Get
            TimeSummary = WorkOrderCallLog.CallTimeSummary(varTimeAmount, varTimeUnit)
        End Get
    End Property

    Public Property TimeUnit() As TimeUnit
        Get
            Return varTimeUnit
        End Get
        Set(ByVal value As TimeUnit)
            varTimeUnit = value
            ' Setting SelectedIndex fires the list's change handlers, which read the index back
            ' into varTimeUnit and can raise OnTimeValueChanged.
            lstHourDay.SelectedIndex = value
        End Set
    End Property

    Public Property TimeAmount() As Integer
        Get
            Return varTimeAmount
        End Get
        Set(ByVal value As Integer)
            varTimeAmount = value
            ' Writing the text fires txtAmount_TextChanged, so setting the property from code also
            ' raises OnTimeValueChanged with AcceptEnter False.
            txtAmount.Text = value
        End Set
    End Property

    Private Sub txtBg_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBg.MouseDown
        txtAmount.Focus()
    End Sub

    Private Sub TimePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pushes the stored unit (Minute by default) into the list once the control loads.
        lstHourDay.SelectedIndex = TimeUnit()
    End Sub

    Private Sub txtAmount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyDown

    End Sub

    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmount.KeyPress

    End Sub

    Private Sub txtAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAmount.KeyUp
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Enter Then
            ' accepted enter
            RaiseEvent OnTimeValueChanged(Me, TimeAmount, TimeUnit, True)
        End If
    End Sub

    Private Sub txtAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.TextChanged
        If IsNumeric(txtAmount.Text) Then
            Try
                ' The string is converted to Integer, so "2.5" becomes 2 by banker's rounding. A
                ' value too large for Integer, e.g. "99999999999", throws OverflowException; the
                ' handler then returns without raising the event and keeps the previous amount.
                TimeAmount = txtAmount.Text
            Catch ex As OverflowException
                Return
            End Try
            RaiseEvent OnTimeValueChanged(Me, TimeAmount, TimeUnit, False)
        ElseIf txtAmount.Text = "" Then
            TimeAmount = 0
            RaiseEvent OnTimeValueChanged(Me, TimeAmount, TimeUnit, False)
        End If
    End Sub

    Private Sub lstHourDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstHourDay.SelectedIndexChanged
        ' With no selection SelectedIndex is -1, and that value is stored as the unit.
        varTimeUnit = lstHourDay.SelectedIndex
    End Sub

    Private Sub lstHourDay_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstHourDay.SelectedValueChanged
        varTimeUnit = lstHourDay.SelectedIndex
        RaiseEvent OnTimeValueChanged(Me, TimeAmount, TimeUnit, False)
    End Sub
End Class
