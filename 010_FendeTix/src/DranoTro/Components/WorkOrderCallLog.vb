' Holds call log entries for work orders as plain public fields, with a collection class that
' keeps them in an untyped ArrayList. XmlInclude lets XmlSerializer handle WorkOrderCallLog items
' inside that list.
Imports System.Data.SqlClient
Imports FendeTix.DranoTro.Components

Namespace DranoTro.Components
<Serializable(), System.Xml.Serialization.XmlInclude(GetType(WorkOrderCallLog))> Public Class WorkOrderCallLogCollection

  Public CallLogCollection As ArrayList = New ArrayList

End Class

<Serializable()> Public Class WorkOrderCallLog

  Public CallRequester As String
  Public CallRepresentative As String
  Public CallDateTime As String
  Public CallTime As Integer
  Public CallUnit As TimeUnit = TimeUnit.Minute
  Public CallNotes As String = ""

  Public Function ConvertToContentListItem() As Object()
    ' An upper bound of 5 gives six slots. The unit comes before the amount, unlike the field
    ' order, and is stored as its Integer value.
    Dim RetArray(5) As Object
    RetArray(0) = Me.CallRequester
    RetArray(1) = Me.CallRepresentative
    RetArray(2) = Me.CallDateTime
    RetArray(3) = CInt(Me.CallUnit)
    RetArray(4) = Me.CallTime
    RetArray(5) = Me.CallNotes
    Return RetArray
  End Function

  ''' <summary>
  ''' For example, 3 with Hour gives "3 hour(s)". A unit outside the three cases leaves only the
  ''' number, "3".
  ''' </summary>
  Public Shared Function CallTimeSummary(ByVal TimeAmount As Integer, ByVal TimeUnit As TimeUnit) As Object
    Dim UnitString As String = ""

    Select Case TimeUnit
      Case FendeTix.TimeUnit.Minute
        UnitString = " minute(s)"
      Case FendeTix.TimeUnit.Hour
        UnitString = " hour(s)"
      Case FendeTix.TimeUnit.Day
        UnitString = " day(s)"
    End Select

    Return TimeAmount.ToString & UnitString
  End Function

End Class


Public Class TimeAmount
  Public CallUnit As TimeUnit
  Public CallLength As Integer

  Sub New(ByVal Unit As TimeUnit, ByVal Length As Integer)
    CallUnit = Unit
    CallLength = Length
  End Sub

End Class

End Namespace
