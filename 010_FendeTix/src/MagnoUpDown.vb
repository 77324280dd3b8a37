''' <summary>
''' Numeric text box that a MagnoUp arrow control steps in quarter units. Value reads and writes the
''' text box directly, with no checks. Input is checked only when an arrow is pressed: a blank box
''' counts as zero, any other non-numeric text raises an error balloon, and results are written with
''' two decimals.
''' </summary>
Public Class MagnoUpDown

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Application.EnableVisualStyles()
    End Sub
    Property Value As String
        Set(ByVal value As String)
            txtData.Text = value
        End Set
        Get
            Return txtData.Text
        End Get
    End Property

    Private Sub MagnoUpDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Height = 22
    End Sub

    Private Sub MagnoUpDown_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub MagnoUp1_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles MagnoUp1.OnValueChanged
        Try
            Select Case UpDown
                Case FendeTix.MagnoUp.UpDown.Up
                    If IsNumeric(txtData.Text) Then
                        ' The text is converted for the addition; for example, "1.3" becomes 1.55
                        ' and is written back as "1.55", while a blank box starts at "0.25".
                        txtData.Text = Format(txtData.Text + 0.25, "0.00")
                    Else
                        If txtData.Text.Trim.Length = 0 Then
                            txtData.Text = Format(0.25, "0.00")
                        Else
                            MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtData, BalloonTooltipIcon.Error)
                        End If
                    End If
                Case FendeTix.MagnoUp.UpDown.Down
                    If IsNumeric(txtData.Text) Then
                        ' Down never goes below zero: "0.1" and "-3" both become "0.00", while "1"
                        ' becomes "0.75".
                        If txtData.Text >= 0.25 Then
                            txtData.Text = Format(txtData.Text - 0.25, "0.00")
                        Else
                            txtData.Text = Format(0, "0.00")
                        End If
                    Else
                        If txtData.Text.Trim.Length = 0 Then
                            txtData.Text = Format(0, "0.00")
                        Else
                            MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtData, BalloonTooltipIcon.Error)
                        End If
                    End If
            End Select
        Catch ex As Exception
            MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtData, BalloonTooltipIcon.Error)
        End Try
        ' Returns focus to the text box after an arrow click, including after an error balloon.
        txtData.Select()
    End Sub
End Class
