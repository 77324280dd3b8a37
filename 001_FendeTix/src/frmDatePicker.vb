' Dialog for picking a calendar date, optionally with a time of day, whose result is read from
' ReturnDate after the form closes. A caller may preload the selection with SetDate before showing
' it. OK stores the calendar date, with the time appended when the checkbox is ticked, and Cancel
' resets the result to the default Date value.
Partial Public Class frmDatePicker

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        txtTime.Value = Now()
    End Sub

#Region " Public Member Declarations "
    Private xReturnDate As Date
    Public ReadOnly Property ReturnDate() As Date
        Get
            Return xReturnDate
        End Get
    End Property

    Public Sub SetDate(ByVal DateTime As String)

        ' Text that does not parse as a date is ignored, so the calendar and time box keep their
        ' current values.
        If IsDate(DateTime) = True Then
            Dim obj As Date

            obj = CType(DateTime, Date)

            monthCalendar.SelectionStart = obj.Date
            monthCalendar.SelectionEnd = obj.Date

            ' A time of exactly midnight counts as no time given, so the time checkbox is left
            ' unchanged.
            If obj.TimeOfDay.ToString <> (New TimeSpan()).ToString() Then
                chkTime.Checked = True
                txtTime.Value = obj
            End If
        End If

    End Sub
#End Region

#Region " Private Member Declarations "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.xReturnDate = Nothing
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.xReturnDate = Me.monthCalendar.SelectionStart

        If chkTime.Checked Then
            ' The date and time are joined as text and parsed back, so this relies on the current
            ' culture's date format reading its own output.
            Me.xReturnDate = CType(CType(xReturnDate, String) + " " + txtTime.Value.TimeOfDay.ToString(), Date)
        End If

        Me.Close()
    End Sub

    Private Sub frmDatePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub chkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        txtTime.Enabled = chkTime.Checked
    End Sub

#End Region

End Class
