Imports System.Windows.Forms
Imports System.Drawing

Public Class DatePickerDialog

    ''' <summary>
    ''' Holds the dialog's result for ReturnDate: it stays at the Date default until OK stores the
    ''' chosen value, and Cancel resets it to that default.
    ''' </summary>
    Dim xReturnDate As Date

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtTime.Value = [DateAndTime].Now

    End Sub


#Region " Windows Form Designer generated code "


#End Region
    Public ReadOnly Property ReturnDate() As Date
        Get
            Return xReturnDate
        End Get
    End Property

    Public Sub SetDate(ByVal DateTime As String)
        If dtFunctions.IsDate(DateTime) Then

            Dim zDate As Date = CDate(DateTime)

            monthCalendar.SelectionStart = zDate.Date
            monthCalendar.SelectionEnd = zDate.Date

            ' A time of exactly midnight counts as no time. For example, a value at 10:30 ticks
            ' the time box and loads 10:30, while a bare date leaves the time controls untouched.
            If zDate.TimeOfDay.ToString <> New TimeSpan(0).ToString Then
                chkTime.Checked = True
                txtTime.Value = zDate
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        xReturnDate = Nothing
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        xReturnDate = monthCalendar.SelectionStart
        If chkTime.Checked = True Then
            ' Joins the day's short date text with the picker's time of day, then parses the
            ' result with CDate, so both parts go through current-culture formatting.
            xReturnDate = CDate(xReturnDate.ToShortDateString & " " & txtTime.Value.TimeOfDay.ToString)
        Else
            ' Turning the value into text and back drops any time of day.
            xReturnDate = CDate(xReturnDate.ToShortDateString)
        End If

        Me.Close()
    End Sub

    Private Sub frmDatePicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub chkTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        ' Editing the time is only possible while the box is ticked.
        txtTime.Enabled = chkTime.Checked
    End Sub

End Class
