' Lets the user pick a calendar date with an optional time of day and hands the result back
' through ReturnDate. A caller may prefill it with SetDate before showing it. OK combines the
' calendar selection with the time picker when the time box is ticked, and Cancel resets
' ReturnDate. PaintForm recolours the panels and calendar title on load and on every repaint.
Imports FendeTix.SystemFunctions.dtFunctions
Imports FendeTix.ColorScheme

Public Class frmDatePicker
    Inherits System.Windows.Forms.Form

    Private xReturnDate As Date

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        txtTime.Value = Now
    End Sub

    Public ReadOnly Property ReturnDate() As Date
        Get
            Return xReturnDate
        End Get
    End Property

    Public Sub SetDate(ByVal DateTime As String)
        If IsDate(DateTime) Then
            Dim pDate As Date = CDate(DateTime)

            monthCalendar.SelectionStart = pDate.Date
            monthCalendar.SelectionEnd = pDate.Date

            ' A value at exactly midnight counts as date-only and leaves the time box as it was;
            ' an unparsable string changes nothing.
            If pDate.TimeOfDay.ToString <> New TimeSpan(0).ToString Then
                chkTime.Checked = True
                txtTime.Value = pDate
            End If
        End If
    End Sub

    Public Sub PaintForm()
        pnlSide.BackColor = Color_SubColor
        pnlSep.BackColor = Color_SubColor
        monthCalendar.TitleBackColor = Color_MainColor
    End Sub

#Region " Windows Form Designer generated code "


#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing gives the Date default, which is what callers read after Cancel.
        xReturnDate = Nothing
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        xReturnDate = monthCalendar.SelectionStart

        If chkTime.Checked Then
            ' The date becomes text, is joined with a time such as "14:30:00", and is converted
            ' back to Date, so this round trip depends on the current culture's date format.
            xReturnDate = xReturnDate & " " & txtTime.Value.TimeOfDay.ToString
        End If

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmDatePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub frmDatePicker_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub chkTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        txtTime.Enabled = chkTime.Checked
    End Sub
End Class
