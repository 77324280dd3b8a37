<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkOrderCallLog
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkOrderCallLog))
        Me.lstImage = New System.Windows.Forms.ImageList(Me.components)
        Me.lstCallLog = New FendeTix.MagnoListView
        Me.colRequester = New System.Windows.Forms.ColumnHeader
        Me.colRepresentative = New System.Windows.Forms.ColumnHeader
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.colLength = New System.Windows.Forms.ColumnHeader
        Me.colNotes = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem1 = New SelectionItem
        Me.SelectionItem2 = New SelectionItem
        Me.SelectionItem3 = New SelectionItem
        Me.SelectionItem4 = New SelectionItem
        Me.SelectionItem5 = New SelectionItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lstImage
        '
        Me.lstImage.ImageStream = CType(resources.GetObject("lstImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.lstImage.TransparentColor = System.Drawing.Color.Transparent
        Me.lstImage.Images.SetKeyName(0, "mobilephone2.png")
        '
        'lstCallLog
        '
        Me.lstCallLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCallLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colRequester, Me.colRepresentative, Me.colDateTime, Me.colLength, Me.colNotes})
        Me.lstCallLog.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstCallLog.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstCallLog.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstCallLog.CurrentControlItems.Add(Me.SelectionItem4)
        Me.lstCallLog.CurrentControlItems.Add(Me.SelectionItem5)
        Me.lstCallLog.CurrentIsDoubleClick = False
        Me.lstCallLog.CurrentMultiEntryMode = True
        Me.lstCallLog.FullRowSelect = True
        Me.lstCallLog.GridLines = True
        Me.lstCallLog.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstCallLog.Location = New System.Drawing.Point(8, 8)
        Me.lstCallLog.Name = "lstCallLog"
        Me.lstCallLog.Size = New System.Drawing.Size(731, 157)
        Me.lstCallLog.SmallImageList = Me.lstImage
        Me.lstCallLog.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.lstCallLog, "To remove an entry, click it's icon then press the delete key.")
        Me.lstCallLog.UseCompatibleStateImageBehavior = False
        Me.lstCallLog.View = System.Windows.Forms.View.Details
        '
        'colRequester
        '
        Me.colRequester.Text = "Reqester"
        Me.colRequester.Width = 180
        '
        'colRepresentative
        '
        Me.colRepresentative.Text = "Representative"
        Me.colRepresentative.Width = 180
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date/Time"
        Me.colDateTime.Width = 160
        '
        'colLength
        '
        Me.colLength.Text = "Call Length"
        Me.colLength.Width = 110
        '
        'colNotes
        '
        Me.colNotes.Text = "Notes"
        Me.colNotes.Width = 200
        '
        'SelectionItem1
        '
        Me.SelectionItem1.ItemItems = CType(resources.GetObject("SelectionItem1.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem1.ItemType = SelectionItemType.DropDown
        '
        'SelectionItem2
        '
        Me.SelectionItem2.ItemItems = CType(resources.GetObject("SelectionItem2.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem2.ItemType = SelectionItemType.DropDown
        '
        'SelectionItem3
        '
        Me.SelectionItem3.ItemItems = CType(resources.GetObject("SelectionItem3.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem3.ItemType = SelectionItemType.DateTime
        '
        'SelectionItem4
        '
        Me.SelectionItem4.ItemItems = CType(resources.GetObject("SelectionItem4.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem4.ItemType = SelectionItemType.Length
        '
        'SelectionItem5
        '
        Me.SelectionItem5.ItemItems = CType(resources.GetObject("SelectionItem5.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem5.ItemType = SelectionItemType.TextBox
        '
        'WorkOrderCallLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstCallLog)
        Me.Name = "WorkOrderCallLog"
        Me.Size = New System.Drawing.Size(753, 180)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstCallLog As MagnoListView
    Friend WithEvents colRequester As System.Windows.Forms.ColumnHeader
    Friend WithEvents colRepresentative As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLength As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNotes As System.Windows.Forms.ColumnHeader
    Friend WithEvents SelectionItem1 As SelectionItem
    Friend WithEvents SelectionItem2 As SelectionItem
    Friend WithEvents SelectionItem3 As SelectionItem
    Friend WithEvents SelectionItem4 As SelectionItem
    Friend WithEvents SelectionItem5 As SelectionItem
    Friend WithEvents lstImage As ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
