Public Class DraderelProgressCool

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Properties "

    ''' <summary>The ten steps of the animation cycle that CurrentStep holds.</summary>
    Public Enum TheSteps
        Step1 = 1
        Step2
        Step3
        Step4
        Step5
        Step6
        Step7
        Step8
        Step9
        Step10
    End Enum

    ''' <summary>
    ''' Starting at 1 makes the first tick light the first item.
    ''' </summary>
    Dim CurrentStep_Variable As Integer = 1
    Public Property CurrentStep() As Integer
        Get
            Return CurrentStep_Variable
        End Get
        Set(ByVal Value As Integer)
            CurrentStep_Variable = Value
        End Set
    End Property

    ''' <summary>
    ''' The designer neither enables imgTimer nor sets its interval, so the animation runs at the
    ''' default 100 ms only once this is set True.
    ''' </summary>
    Public Property CurrentlyEnabled() As Boolean
        Get
            Return imgTimer.Enabled
        End Get
        Set(ByVal Value As Boolean)
            imgTimer.Enabled = Value
        End Set
    End Property

#Region " Methods "

    ' The step is drawn when the window paints next: a tick that handed on pending messages itself
    ' kept the program busy while a window waited for input, and took the keys of its dialogs.
    Private Sub imgTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgTimer.Tick
        DoLoop()
    End Sub

    ''' <summary>
    ''' A ten-step cycle. Each of the five items in turn gets step 2 and then step 1, while all the
    ''' others are reset to 0. Step 10 wraps back to 1. A value outside 1 to 10 matches no case, so
    ''' every item stays at 0 and the step never advances.
    ''' </summary>
    Public Sub DoLoop()
        ' Resetting first leaves exactly one item off step 0 after each call.
        DeSelectAll()
        Select Case CurrentStep
            Case 1
                Me.DraderelProgressCoolItem1.CurrentStep = 2
                CurrentStep = CurrentStep + 1
            Case 2
                Me.DraderelProgressCoolItem1.CurrentStep = 1
                CurrentStep = CurrentStep + 1
            Case 3
                Me.DraderelProgressCoolItem2.CurrentStep = 2
                CurrentStep = CurrentStep + 1
            Case 4
                Me.DraderelProgressCoolItem2.CurrentStep = 1
                CurrentStep = CurrentStep + 1
            Case 5
                Me.DraderelProgressCoolItem3.CurrentStep = 2
                CurrentStep = CurrentStep + 1
            Case 6
                Me.DraderelProgressCoolItem3.CurrentStep = 1
                CurrentStep = CurrentStep + 1
            Case 7
                Me.DraderelProgressCoolItem4.CurrentStep = 2
                CurrentStep = CurrentStep + 1
            Case 8
                Me.DraderelProgressCoolItem4.CurrentStep = 1
                CurrentStep = CurrentStep + 1
            Case 9
                Me.DraderelProgressCoolItem5.CurrentStep = 2
                CurrentStep = CurrentStep + 1
            Case 10
                Me.DraderelProgressCoolItem5.CurrentStep = 1
                CurrentStep = 1
        End Select
    End Sub

    Public Sub DeSelectAll()
        Me.DraderelProgressCoolItem1.CurrentStep = 0
        Me.DraderelProgressCoolItem2.CurrentStep = 0
        Me.DraderelProgressCoolItem3.CurrentStep = 0
        Me.DraderelProgressCoolItem4.CurrentStep = 0
        Me.DraderelProgressCoolItem5.CurrentStep = 0
    End Sub
#End Region


#End Region
End Class
