' Shows one follow-up record in a dialog with two tabs. Setting CurrentFollowUpId disables both
' tabs and loads the record through FollowUpManagement. The tabs are re-enabled only when
' retrieval succeeds, so a failed lookup leaves them disabled. On load the form is positioned and
' its tab colours are painted, and the colours are painted again on every Paint event.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Constants
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Forms.dtFunctions
Imports FendeTix.ColorScheme.modColorScheme

Public Class frmFollowUp

    Private xCurrentFollowUpID As Integer
    Public Property CurrentFollowUpId() As Integer
        Get
            Return xCurrentFollowUpID
        End Get
        Set(ByVal value As Integer)
            xCurrentFollowUpID = value
            ' Tabs are turned off before retrieval so they stay off if the record cannot be
            ' loaded.
            tbFollowUp.Enabled = False
            tbWo.Enabled = False
            RetrieveFollowUp()
        End Set
    End Property

    Private xCurrentFollowUp As FollowUp
    Public Property CurrentFollowUp() As FollowUp
        Get
            Return xCurrentFollowUp
        End Get
        Set(ByVal value As FollowUp)
            xCurrentFollowUp = value
        End Set
    End Property

    Public Sub RetrieveFollowUp()
        Dim resp As Response
        resp = FollowUpManagement.FollowUp_Retrieve(CurrentFollowUpId)
        ' On any other response the text fields keep whatever values they held before.
        If resp.Response = TheRequestResponse.[True] Then
            'We have the record
            CurrentFollowUp = resp.ReturnObject
            'Populate the fields.
            txtFollowUpID.Text = CurrentFollowUp.Identifier
            ' The message is decoded for display, while the other fields are shown as stored.
            txtFollowUpMessage.Text = dtFunctions.DecodeString(CurrentFollowUp.FollowUp_Message)
            txtFollowUpSubject.Text = CurrentFollowUp.FollowUp_Summary
            txtFollowUpDispatched.Text = CurrentFollowUp.FollowUp_DateDispatched
            'Get the parent (the case)
            txtWoID.Text = CurrentFollowUp.FollowUp_ObjectParent_Identifier
            tbFollowUp.Enabled = True
            tbWo.Enabled = True
        End If
    End Sub

    Public Sub PaintForm()
        Me.tbFollowUp.BackColor = Color_TabBackColor
        Me.tbWo.BackColor = Color_TabBackColor
    End Sub

    Private Sub frmFollowUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Call PaintForm()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' When the form was opened with ShowDialog, setting DialogResult closes it and returns
        ' Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmFollowUp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintForm()
    End Sub
End Class
