Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro

Public Class frmWorkOrderItemAddEdit

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set the form location
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' OK starts disabled and only returns a result while enabled, so an incomplete entry never
        ' closes the dialog as OK.
        If btnOK.Enabled = True Then

            'Return OK
            Me.DialogResult = DialogResult.OK

        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        'Cancel everything

        Me.DialogResult = DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' The note control reports whether the entry is complete; OK follows each report.
    ''' </summary>
    Private Sub WorkOrderNoteControl_OnCheckFeatures(ByVal EnableOK As Boolean) Handles WorkOrderNoteControl.OnCheckFeatures

        'Check whether we have enough info to enable OK

        btnOK.Enabled = EnableOK

    End Sub
End Class
