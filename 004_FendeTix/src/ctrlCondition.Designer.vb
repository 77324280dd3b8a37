Partial Public Class ctrlCondition
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lstFields As System.Windows.Forms.ComboBox
    Friend WithEvents lstOperand As System.Windows.Forms.ComboBox
    Friend WithEvents txtCriteria As System.Windows.Forms.TextBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnRemove = New System.Windows.Forms.Button
        Me.lstFields = New System.Windows.Forms.ComboBox
        Me.lstOperand = New System.Windows.Forms.ComboBox
        Me.txtCriteria = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'btnRemove
        '
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(4, 3)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(53, 20)
        Me.btnRemove.TabIndex = 0
        Me.btnRemove.Text = "Remove"
        '
        'lstFields
        '
        Me.lstFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFields.Items.AddRange(New Object() {"Subject", "Sender email", "Body"})
        Me.lstFields.Location = New System.Drawing.Point(63, 3)
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(88, 21)
        Me.lstFields.TabIndex = 1
        '
        'lstOperand
        '
        Me.lstOperand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOperand.Items.AddRange(New Object() {"Is", "Isn't", "Contains", "Doesn't Contain"})
        Me.lstOperand.Location = New System.Drawing.Point(153, 3)
        Me.lstOperand.Name = "lstOperand"
        Me.lstOperand.Size = New System.Drawing.Size(76, 21)
        Me.lstOperand.TabIndex = 2
        '
        'txtCriteria
        '
        Me.txtCriteria.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCriteria.Location = New System.Drawing.Point(232, 3)
        Me.txtCriteria.Name = "txtCriteria"
        Me.txtCriteria.Size = New System.Drawing.Size(208, 20)
        Me.txtCriteria.TabIndex = 3
        Me.txtCriteria.Text = ""
        '
        'ctrlCondition
        '
        Me.Controls.Add(Me.txtCriteria)
        Me.Controls.Add(Me.lstOperand)
        Me.Controls.Add(Me.lstFields)
        Me.Controls.Add(Me.btnRemove)
        Me.Name = "ctrlCondition"
        Me.Size = New System.Drawing.Size(444, 26)
        Me.ResumeLayout(False)

    End Sub

End Class
