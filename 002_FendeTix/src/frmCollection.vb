' Picker form: the caller sets CurrentCollectionRetrievalMode, which loads the matching names,
' appends "Everyone" and draws the list. Each change to the filter text redraws the list, keeping
' only matching entries. Picking an entry with the Select button or a double-click stores its text
' in CurrentSelectedItem and sets DialogResult to OK, so the caller reads that property once the
' form returns.
#If TARGET_DB <> "INFORMIX" Then
Option Explicit On 
Option Strict On
#End If
Imports System.Collections


Public Class frmCollection
  Inherits System.Windows.Forms.Form


#Region " Private Vars "

  ''' <summary>
  ''' The initializer writes the field directly, so no list is loaded and CurrentCollection stays
  ''' empty until the property setter runs.
  ''' </summary>
  Private xCurrentCollectionRetrievalMode As TheObjectType = TheObjectType.Everyone
  Private xCurrentCollection As New ArrayList
  Private xCurrentSelectedItem As String

#End Region

#Region " Properties "

  Public Property CurrentCollectionRetrievalMode() As TheObjectType
    Get
      Return xCurrentCollectionRetrievalMode
    End Get
    Set(ByVal Value As TheObjectType)
      xCurrentCollectionRetrievalMode = Value
      ' The whole list is replaced; "Everyone" is appended afterwards, so it is always last and
      ' present even when the fetched list is empty.
      CurrentCollection = DranoTro.Components.ListManagement.List_GetCollectionList(Value)
      CurrentCollection.Add("Everyone")
      RenderItems()
    End Set
  End Property

  Public Property CurrentCollection() As ArrayList
    Get
      Return xCurrentCollection
    End Get
    Set(ByVal Value As ArrayList)
      ' Assigning here does not redraw; RenderItems must be called to show the new list.
      xCurrentCollection = Value
    End Set
  End Property

  Public Property CurrentSelectedItem() As String
    Get
      Return xCurrentSelectedItem
    End Get
    Set(ByVal Value As String)
      xCurrentSelectedItem = Value
    End Set
  End Property

#End Region

#Region " Methods "

  Public Sub RenderItems()
    lstItems.Items.Clear()
    Dim xItem As String
    For Each xItem In CurrentCollection
      ' A whitespace-only filter counts as empty and shows every entry; otherwise the untrimmed
      ' text goes to the match check.
      If txtFilter.Text.Trim.Length = 0 Then
        lstItems.Items.Add(xItem)
      Else
        If dtFunctions.IsCriteriaInString(txtFilter.Text, xItem, False) = True Then
          lstItems.Items.Add(xItem)
        End If
      End If
    Next
    ' Preselecting the first visible entry lets Select work without a click; when nothing matches,
    ' nothing is selected and Select shows the warning.
    If lstItems.Items.Count > 0 Then lstItems.SelectedIndex = 0
  End Sub


#End Region


#Region " Windows Form Designer generated code "

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

  End Sub

#End Region

  Private Sub frmCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    txtFilter.Select()
  End Sub

  Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
    RenderItems()
  End Sub

  Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
    If lstItems.SelectedItems.Count = 1 Then
      CurrentSelectedItem = lstItems.SelectedItem.ToString
      ' Setting DialogResult closes the form when it was shown as a dialog.
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Else
      MessageBox.Show("Please select an item from the list.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End If
  End Sub

  Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged

  End Sub

  Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
    ' Unlike Select, a double-click with nothing selected does nothing and shows no message.
    If lstItems.SelectedItems.Count = 1 Then
      CurrentSelectedItem = lstItems.SelectedItem.ToString
      Me.DialogResult = Windows.Forms.DialogResult.OK
    End If
  End Sub
End Class
