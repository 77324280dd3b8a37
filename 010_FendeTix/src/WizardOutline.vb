' Shows a wizard's progress as a column of up to eight step labels, one of which is drawn bold to
' mark where the user is. Callers fill in the labels through Step1 to Step8 and move the highlight
' by assigning CurrentStep. Assigning CurrentStep stores the step, then SetCurrentStep resets
' every child label to the regular font with SetUnBold before bolding the one that matches the
' stored step. After each assignment, only the matching label is bold. The two font fields are
' shared by all labels rather than built for each change.
Option Explicit On
Public Class WizardOutline

    ''' <summary>
    ''' Starts at First, but nothing is bolded until CurrentStep is assigned or SetCurrentStep is
    ''' called, since the Load handler does no work.
    ''' </summary>
    Dim varCurrentStep As TheCurrentStep = TheCurrentStep.First

    Private ReadOnly RegularStepFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point)
    Private ReadOnly BoldStepFont As New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

    
    Public Property CurrentStep() As TheCurrentStep
        Get
            CurrentStep = varCurrentStep
        End Get
        Set(ByVal vNewValue As TheCurrentStep)
            varCurrentStep = vNewValue

            'Sets the current step
            SetCurrentStep()

        End Set
    End Property
    ''' <summary>
    ''' Setting the text to the marker "[outline]" hides the label instead of showing it, and any
    ''' other text makes it visible again. Step2 to Step8 follow the same rule for their own labels.
    ''' </summary>
    Public Property Step1() As String
        Get
            Step1 = lbl1.Text
        End Get
        Set(ByVal value As String)
            lbl1.Text = value
            ' The match ignores case, so "[Outline]" also hides the label, and the marker text is
            ' still stored in the label and returned by the getter.
            Select Case value.ToLower
                Case "[outline]"
                    lbl1.Visible = False
                Case Else
                    lbl1.Visible = True
            End Select
        End Set
    End Property

    Public Property Step2() As String
        Get
            Step2 = lbl2.Text
        End Get
        Set(ByVal value As String)
            lbl2.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl2.Visible = False
                Case Else
                    lbl2.Visible = True
            End Select
        End Set
    End Property

    Public Property Step3() As String
        Get
            Step3 = lbl3.Text
        End Get
        Set(ByVal value As String)
            lbl3.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl3.Visible = False
                Case Else
                    lbl3.Visible = True
            End Select
        End Set
    End Property

    Public Property Step4() As String
        Get
            Step4 = lbl4.Text
        End Get
        Set(ByVal value As String)
            lbl4.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl4.Visible = False
                Case Else
                    lbl4.Visible = True
            End Select
        End Set
    End Property

    Public Property Step5() As String
        Get
            Step5 = lbl5.Text
        End Get
        Set(ByVal value As String)
            lbl5.Text = value

            Select Case value.ToLower
                Case "[outline]"
                    lbl5.Visible = False
                Case Else
                    lbl5.Visible = True
            End Select
        End Set
    End Property

    Public Property Step6() As String
        Get
            Step6 = lbl6.Text
        End Get
        Set(ByVal value As String)
            lbl6.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl6.Visible = False
                Case Else
                    lbl6.Visible = True
            End Select
        End Set
    End Property

    Public Property Step7() As String
        Get
            Step7 = lbl7.Text
        End Get
        Set(ByVal value As String)
            lbl7.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl7.Visible = False
                Case Else
                    lbl7.Visible = True
            End Select
        End Set
    End Property

    Public Property Step8() As String
        Get
            Step8 = lbl8.Text
        End Get
        Set(ByVal value As String)
            lbl8.Text = value
            Select Case value.ToLower
                Case "[outline]"
                    lbl8.Visible = False
                Case Else
                    lbl8.Visible = True
            End Select
        End Set
    End Property



    ''' <summary>
    ''' A step value outside First to Eighth leaves every label in the regular font, because no case
    ''' matches after the reset.
    ''' </summary>
    Public Sub SetCurrentStep()
        SetUnBold()

        Select Case CurrentStep

            Case TheCurrentStep.First
                SetBold(lbl1)
            Case TheCurrentStep.Second
                SetBold(lbl2)
            Case TheCurrentStep.Third
                SetBold(lbl3)
            Case TheCurrentStep.Fourth
                SetBold(lbl4)
            Case TheCurrentStep.Fifth
                SetBold(lbl5)
            Case TheCurrentStep.Sixth
                SetBold(lbl6)
            Case TheCurrentStep.Seventh
                SetBold(lbl7)
            Case TheCurrentStep.Eighth
                SetBold(lbl8)

        End Select
    End Sub
    ''' <summary>
    ''' Walks all child controls as MagnoLabel and gives each the shared regular font, which clears
    ''' whichever step was bold before.
    ''' </summary>
    Public Sub SetUnBold()
        Dim T As MagnoLabel
        For Each T In Controls
            T.Font = RegularStepFont
        Next
    End Sub
    ''' <summary>
    ''' Changes only the font of the given label and does not clear the others, which is why
    ''' SetCurrentStep calls SetUnBold first.
    ''' </summary>
    Public Sub SetBold(ByVal MagnoLabel As MagnoLabel)
        MagnoLabel.Font = BoldStepFont
    End Sub
    Private Sub WizardOutline_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
