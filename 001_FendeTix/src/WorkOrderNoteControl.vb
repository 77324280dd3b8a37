' Edits one work-order note in a user control. The WorkOrderNote setter fills the date, task,
' details, technician, hours and optional start and finish times from a note. The getter writes
' the current field values back into the same held note and returns it. Field edits call
' CheckFeatures, which raises OnCheckFeatures to tell the host whether the entry is acceptable.
' Changing a start or finish time recalculates hours, except while the setter is loading, which
' varIsLoading guards.
Option Strict Off
Option Explicit On
Public Class WorkOrderNoteControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised by CheckFeatures with True only when the task is not blank and the hours are blank or
    ''' numeric.
    ''' </summary>
    Public Event OnCheckFeatures(ByVal EnableOK As Boolean)
    ''' <summary>
    ''' Holds the note last given to the setter; the getter creates one on first read if none was
    ''' set, then overwrites its fields on every read.
    ''' </summary>
    Private varWorkOrderItem As DranoTro.Components.WorkOrderNote

    ''' <summary>
    ''' True while the setter copies a note into the fields, so the time handlers do not recompute
    ''' hours over the stored value.
    ''' </summary>
    Private varIsLoading As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property WorkOrderNote() As DranoTro.Components.WorkOrderNote
        Get
            ' The getter changes the held object itself, so a caller still holding the note passed
            ' to the setter sees these values too.
            If varWorkOrderItem Is Nothing Then varWorkOrderItem = New DranoTro.Components.WorkOrderNote
            varWorkOrderItem.Item_Date = CType(txtItemDate.Value, String)

            ' Details are stored encoded, and the setter decodes them with DecodeString, so a get
            ' after a set gives back the same text.
            varWorkOrderItem.Item_Details = dtFunctions.EncodeString(txtItemDetails.Text)

            varWorkOrderItem.Item_Task = txtItemTask.Text
            varWorkOrderItem.Item_Technician = lstTechnician.Text
            varWorkOrderItem.Item_Hours = txtHours.Text

            ' An unticked box stores an empty string, which the setter reads back as unticked.
            If chkStart.Checked = True Then
                varWorkOrderItem.Item_Time1 = FormatDateTime(txtTime1.Value, DateFormat.LongTime)
            Else
                varWorkOrderItem.Item_Time1 = ""
            End If

            If chkEnd.Checked = True Then
                varWorkOrderItem.Item_Time2 = FormatDateTime(txtTime2.Value, DateFormat.LongTime)
            Else
                varWorkOrderItem.Item_Time2 = ""
            End If

            Return varWorkOrderItem
        End Get
        Set(ByVal Value As DranoTro.Components.WorkOrderNote)
            varWorkOrderItem = Value
            If Not Value Is Nothing Then
                ' Ticking the boxes below fires CheckedChanged, which sets the time to now and
                ' triggers CalculateHoursField; this flag stops that from replacing the hours
                ' loaded just before.
                varIsLoading = True
                Try
                    ' A stored date that cannot be assigned to the picker falls back to the
                    ' current date and time.
                    txtItemDate.Value = Value.Item_Date
                Catch ex As Exception
                    txtItemDate.Value = Now()
                End Try
                txtItemDetails.Text = dtFunctions.DecodeString(Value.Item_Details)
                txtItemTask.Text = Value.Item_Task
                ' An empty technician name adds nothing to the list.
                If Value.Item_Technician <> Nothing Then
                    lstTechnician.Items.Add(New DraderelBoxSubItem(Value.Item_Technician))
                End If
                lstTechnician.CalculateLayout()
                txtHours.Text = Value.Item_Hours

                ' When a time is stored, ticking the box first sets the picker to now; the stored
                ' text assigned next then replaces that value.
                If Value.Item_Time1 = "" Then
                    chkStart.Checked = False
                Else
                    chkStart.Checked = True
                    txtTime1.Text = Value.Item_Time1
                End If

                If Value.Item_Time2 = "" Then
                    chkEnd.Checked = False
                Else
                    chkEnd.Checked = True
                    txtTime2.Text = Value.Item_Time2
                End If

                varIsLoading = False
            End If
        End Set
    End Property

    Public Sub LookupTechnician()
        Cursor.Current = Cursors.WaitCursor
        Try
            ' The browser lists users and allows several selections, but only the first selected
            ' user is kept, and it replaces any earlier technician.
            Dim varObjBrowser As New frmObjectBrowser
            varObjBrowser.CurrentBrowseMode = TheObjectType.User
            varObjBrowser.CurrentSideBarMode = TheCurrentSideBarMode.None
            varObjBrowser.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti

            Dim varResult As DialogResult = varObjBrowser.ShowDialog

            If varResult = DialogResult.OK AndAlso Not varObjBrowser.CurrentSelectedItems Is Nothing Then
                Dim varUser As DranoTro.Components.User
                varUser = varObjBrowser.CurrentSelectedItems(0)
                lstTechnician.Items.Clear()
                lstTechnician.Items.Add(New DraderelBoxSubItem(varUser.User_Name))
                lstTechnician.CalculateLayout()
            End If
        Catch ex As Exception
        End Try
        ' The cursor is restored even if the dialog throws, because the exception is caught above.
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub CheckFeatures()
        ' Hours may be left blank. A non-blank, non-numeric value such as "abc" disables OK, and
        ' so does a blank task. Details never affect the result.
        If Not IsNumeric(txtHours.Text) And txtHours.Text.Trim.Length <> 0 Then
            RaiseEvent OnCheckFeatures(False)
            Return
        ElseIf txtItemTask.Text.Trim.Length = 0 Then
            RaiseEvent OnCheckFeatures(False)
            Return
        End If
        RaiseEvent OnCheckFeatures(True)
    End Sub

    Public Sub CalculateHoursField()
        Try
            If varIsLoading Then Exit Sub
            If chkStart.Checked = True And chkEnd.Checked = True Then
                ' Rounded to two places. For example, 09:00 to 10:20 gives 1.333… hours, shown as
                ' 1.33. A finish earlier than the start gives a negative value.
                txtHours.Text = Math.Round(txtTime2.Value.Subtract(txtTime1.Value).TotalHours, 2)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtItemTask_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemTask.TextChanged
        CheckFeatures()
    End Sub

    Private Sub txtItemDetails_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemDetails.TextChanged
        CheckFeatures()
    End Sub

    Private Sub txtTechnician_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckFeatures()
    End Sub

    ''' <summary>
    ''' Steps hours by a quarter hour in "0.00" format. For example, "1.5" stepped up becomes
    ''' "1.75", and blank text stepped up becomes "0.25". Stepping down never goes below zero, so
    ''' "0.1" becomes "0.00".
    ''' </summary>
    Private Sub MagnoUpDown_OnValueChanged(ByVal UpDown As FendeTix.MagnoUp.UpDown) Handles MagnoUpDown.OnValueChanged
        Try
            Select Case UpDown
                Case FendeTix.MagnoUp.UpDown.Up
                    If IsNumeric(txtHours.Text) Then
                        txtHours.Text = Format(CDbl(txtHours.Text) + 0.25, "0.00")
                    ElseIf txtHours.Text.Trim.Length = 0 Then
                        txtHours.Text = Format(CDbl(0.25), "0.00")
                    Else
                        MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
                    End If
                Case FendeTix.MagnoUp.UpDown.Down
                    If IsNumeric(txtHours.Text) Then
                        If CDbl(txtHours.Text) >= 0.25 Then
                            txtHours.Text = Format(CDbl(txtHours.Text) - 0.25, "0.00")
                        Else
                            txtHours.Text = Format(CDbl(0), "0.00")
                        End If
                    ElseIf txtHours.Text.Trim.Length = 0 Then
                        txtHours.Text = Format(CDbl(0), "0.00")
                    Else
                        MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
                    End If
            End Select
        Catch ex As Exception
            ' Any conversion failure shows the same warning as non-numeric text.
            MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
        End Try
        ' Focus returns to the hours box after each step so the user can keep editing.
        txtHours.Select()
    End Sub

    Private Sub txtHours_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHours.TextChanged
        CheckFeatures()
    End Sub

    Private Sub btnGetUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGetUsers.Click
        LookupTechnician()
    End Sub

    ''' <summary>
    ''' Whenever the technician list raises OnItemAdded, the user lookup dialog opens.
    ''' </summary>
    Private Sub lstTechnician_OnItemAdded() Handles lstTechnician.OnItemAdded
        LookupTechnician()
    End Sub

    Private Sub chkStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStart.CheckedChanged
        ' The picker and label follow the box. Ticking it sets the time to now, and through
        ' ValueChanged that recalculates hours when both boxes are ticked.
        txtTime1.Enabled = chkStart.Checked
        lblStart.Enabled = chkStart.Checked
        If chkStart.Checked = True Then
            txtTime1.Value = Now()
        End If
    End Sub

    Private Sub chkEnd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnd.CheckedChanged
        lblFinish.Enabled = chkEnd.Checked
        txtTime2.Enabled = chkEnd.Checked
        If chkEnd.Checked = True Then
            txtTime2.Value = Now()
        End If
    End Sub

    Private Sub txtTime1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime1.ValueChanged
        CalculateHoursField()
    End Sub

    Private Sub txtTime2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime2.ValueChanged
        CalculateHoursField()
    End Sub

    Private Sub WorkOrderNoteControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Focus starts in the task field, the only field CheckFeatures requires to be filled.
        txtItemTask.Select()
    End Sub
End Class
