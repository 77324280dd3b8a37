' A user control that edits a list of rule conditions as a vertical stack of ConditionControl rows
' in pnlControls. Assigning Conditions rebuilds the stack through SetConditions, while
' pnlComposing covers it during the rebuild. Reading Conditions collects the rows' conditions back
' through GetConditions. Each row raises add and remove events that this control handles by
' creating or disposing rows, and CheckTip shows pnlTip whenever the stack is empty.
#Region " Imports "

Imports FendeTix.DranoTro.Common
Imports FendeTix.DranoTro.Components

#End Region


Public Class ConditionControlCollection

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Public Properties "


    ''' <summary>
    ''' Each row copies this value only when it is created, so changing it later leaves existing
    ''' rows unchanged.
    ''' </summary>
    Private varConditionObjectType As TheObjectType = TheObjectType.WorkOrder
    Public Property ConditionObjectType() As TheObjectType
        Get
            Return varConditionObjectType
        End Get
        Set(ByVal Value As TheObjectType)
            varConditionObjectType = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last assigned list, but the getter ignores it and rebuilds the list from the rows
    ''' on every read.
    ''' </summary>
    Private varConditions As New ArrayList
    Public Property Conditions() As ArrayList
        Get
            Return GetConditions()
        End Get
        Set(ByVal Value As ArrayList)
            varConditions = Value

            If Not Me.DesignMode Then

                Try

                    If Not varConditions Is Nothing Then
                        ' BeginInvoke defers the rebuild until after the setter returns; it throws
                        ' if the control's handle does not exist yet, so the catch rebuilds
                        ' synchronously instead.
                        Me.BeginInvoke(New SetConditions_Delegate(AddressOf SetConditions), varConditions)
                    Else
                        ' Assigning Nothing adds one blank row and does not remove any existing
                        ' rows.
                        ConditionControl_OnConditionAdd()
                    End If

                Catch ex As Exception
                    SetConditions(varConditions)
                End Try

            End If

            ' When the rebuild is deferred, SetConditions shows this panel again while it works.
            pnlComposing.Visible = False

        End Set
    End Property

    Public Delegate Sub SetConditions_Delegate(ByVal Conditions As ArrayList)
    Public Sub SetConditions(ByVal Conditions As ArrayList)

        Cursor.Current = Cursors.WaitCursor
        Dim ConditionControl As ConditionControl
        pnlComposing.BringToFront()
        pnlComposing.Visible = True
        Application.DoEvents()
        Me.SuspendLayout()

        Try

            If Not Conditions Is Nothing Then

                ' The rows are copied to an array first because disposing them while enumerating
                ' the live collection would change it mid-loop; with zero rows the array is empty.
                Dim OldControls(pnlControls.Controls.Count - 1) As Control
                pnlControls.Controls.CopyTo(OldControls, 0)
                pnlControls.Controls.Clear()
                For Each OldControl As Control In OldControls
                    OldControl.Dispose()
                Next

                Dim RuleCondition As RuleCondition
                ' Each item is cast to RuleCondition; a failed cast is swallowed by the catch,
                ' leaving only the rows built so far.
                For Each RuleCondition In Conditions

                    ConditionControl = New ConditionControl
                    ConditionControl.ConditionObjectType = ConditionObjectType
                    ConditionControl.Condition = RuleCondition
                    ConditionControl.Dock = DockStyle.Top
                    ConditionControl.EnableRemove = True
                    pnlControls.Controls.Add(ConditionControl)
                    AddHandler ConditionControl.OnConditionAdd, AddressOf Me.ConditionControl_OnConditionAdd
                    AddHandler ConditionControl.OnConditionRemove, AddressOf Me.ConditionControl_OnConditionRemove

                Next

                For Each ConditionControl In pnlControls.Controls
                    ConditionControl.EnableRemove = True
                Next

                System.Windows.Forms.Application.DoEvents()

            End If

        Catch ex As Exception

        End Try
        ' Runs even after an exception, so layout always resumes and the overlay is hidden.
        Me.ResumeLayout()
        System.Windows.Forms.Application.DoEvents()
        pnlControls.AutoScroll = True
        pnlComposing.Visible = False

        CheckTip()
        Cursor.Current = Cursors.Default

    End Sub

    Public Function GetConditions() As ArrayList

        Dim Conditions As New ArrayList()

        Dim CC As ConditionControl
        For Each CC In pnlControls.Controls
            ' Rows with no field selected or an empty value are dropped; for example, three rows
            ' where one value is blank yield two conditions.
            If CC.lstFields.SelectedIndex > -1 AndAlso CC.Condition.ConditionValue <> "" Then
                Conditions.Add(CC.Condition)
            End If
        Next

        Return Conditions

    End Function

    Public Sub CheckTip()
        If pnlControls.Controls.Count > 0 Then
            pnlTip.Visible = False
        Else
            pnlTip.Visible = True
            pnlTip.BringToFront()
        End If
    End Sub


#End Region


    Private Sub ConditionControlCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub




#Region "ConditionControl Events"
    ''' <summary>
    ''' Called without arguments by a row's OnConditionAdd event and by the Conditions setter.
    ''' </summary>
    Public Sub ConditionControl_OnConditionAdd()

        Dim ConditionControl As New ConditionControl()
        ConditionControl.ConditionObjectType = ConditionObjectType
        ConditionControl.Dock = DockStyle.Top
        pnlControls.Controls.Add(ConditionControl)
        ' With top docking, bringing the row to the front makes it dock last, so it appears below
        ' the existing rows.
        ConditionControl.BringToFront()
        AddHandler ConditionControl.OnConditionAdd, AddressOf Me.ConditionControl_OnConditionAdd
        AddHandler ConditionControl.OnConditionRemove, AddressOf Me.ConditionControl_OnConditionRemove

        ' Preselecting the first field means the row is returned by GetConditions as soon as a
        ' value is entered.
        If ConditionControl.lstFields.Items.Count > 0 Then
            ConditionControl.lstFields.SelectedIndex = 0
        End If

        For Each CC As ConditionControl In pnlControls.Controls
            CC.EnableRemove = True
        Next

        CheckTip()

    End Sub
    Public Sub ConditionControl_OnConditionRemove(ByVal ConditionControl As ConditionControl)
        ' The row is removed before it is disposed so the panel never holds a disposed control.
        pnlControls.Controls.Remove(ConditionControl)
        ConditionControl.Dispose()

        For Each CC As ConditionControl In pnlControls.Controls
            CC.EnableRemove = True
        Next

        CheckTip()

    End Sub

#End Region

    Private Sub chkEnableDataAccessPolicy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
