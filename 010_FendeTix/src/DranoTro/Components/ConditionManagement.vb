' Date and identifier tests that decide whether a stored item passes a search filter, as shared
' Boolean functions. All but the two DateIsCriteria overloads catch every exception and answer
' False. Both overloads send a filter, given as free text or as a TheDateSearch choice, either to
' the rolling windows of IsPastWeek, IsPastMonth and IsPastYear or to IsDateCriteria.
' IsDateCriteria's day-count branch builds a date text and passes it back into the text overload.
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components
Public Class ConditionManagement
    Inherits DataManagement

    ''' <summary>
    ''' True only when both untyped arguments have non-empty text and OlderDate parses to a strictly
    ''' earlier moment. Since And evaluates both sides, a Nothing argument throws on ToString and
    ''' ends as False, as does unparseable text.
    ''' </summary>
    Public Shared Function DateIsOlder(ByVal OlderDate, ByVal [Date]) As Boolean
        Try
            If Not [Date].ToString = "" And Not OlderDate.ToString = "" Then
                If CDate(OlderDate) < CDate([Date]) Then
                    Return True
                Else
                    Return False
                End If
            End If

            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Matches only for numeric text equal to an existing parent's Identifier; every other path
    ''' falls off the end and returns the Boolean default, False.
    ''' </summary>
    Public Shared Function ItemIdIsMatch(ByVal Identifier As String, ByVal ObjectParent As ObjectParent) As Boolean
        Try

            If IsNumeric(Identifier) Then

                If Not ObjectParent Is Nothing Then
                    If ObjectParent.Identifier = Identifier Then
                        Return True
                    End If
                End If
            End If


        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function MainFieldIsMatch(ByVal SearchCriteria As String, ByVal ObjectParent As ObjectParent) As Boolean
        Try


        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' An empty filter accepts every date, and the three phrases must match exactly, case included.
    ''' Any other text goes to IsDateCriteria, including the date text built by its day-count
    ''' branch.
    ''' </summary>
    Public Shared Function DateIsCriteria(ByVal [DateTime] As String, ByVal ObjectDate As Date) As Boolean

        Select Case [DateTime]

            Case ""
                Return True
            Case "Within the past week"

                Return IsPastWeek(ObjectDate)

            Case "Within the past month"

                Return IsPastMonth(ObjectDate)

            Case "Within the past year"

                Return IsPastYear(ObjectDate)
            Case Else

                Return IsDateCriteria(DateTime, ObjectDate)

        End Select

    End Function

    ''' <summary>
    ''' [DateTime] is read only for Specify, and an enum value not listed falls through to the
    ''' default, False.
    ''' </summary>
    Public Shared Function DateIsCriteria(ByVal [DateTime] As String, ByVal DateSearch As TheDateSearch, ByVal ObjectDate As Date) As Boolean

        Select Case DateSearch

            Case TheDateSearch.DontRemember
                Return True
            Case TheDateSearch.PastMonth
                Return IsPastMonth(ObjectDate)
            Case TheDateSearch.PastWeek
                Return IsPastWeek(ObjectDate)
            Case TheDateSearch.PastYear
                Return IsPastYear(ObjectDate)
            Case TheDateSearch.Specify

                Return IsDateCriteria(DateTime, ObjectDate)

        End Select

    End Function

    ''' <summary>
    ''' The window runs from 365 days before Now up to Now, inclusive at both ends, so future dates
    ''' fail. A value that late binding cannot compare with a Date raises and ends as False.
    ''' </summary>
    Public Shared Function IsPastYear(ByVal [DateTime] As Object) As Boolean

        Try
            Dim ObjectDate As Date = Now.Subtract(New TimeSpan(365, 0, 0, 0, 0))


            If DateTime >= ObjectDate And DateTime <= Now Then
                Return True
            End If

            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function IsPastMonth(ByVal [DateTime] As Object) As Boolean

        Try
            ' A flat 31 days, not a calendar month, so the window has the same length whatever
            ' month Now is in.
            Dim ObjectDate As Date = Now.Subtract(New TimeSpan(31, 0, 0, 0, 0))


            If DateTime >= ObjectDate And DateTime <= Now Then
                Return True
            End If

            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function IsPastWeek(ByVal [DateTime] As Object) As Boolean

        Try
            ' Example: an item 7 days and 1 hour before Now is outside, one 6 days and 23 hours
            ' before is inside.
            Dim ObjectDate As Date = Now.Subtract(New TimeSpan(7, 0, 0, 0, 0))

            If DateTime >= ObjectDate And DateTime <= Now Then
                Return True
            End If

            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The branches are tried in order, and the first that fits decides. A parse error thrown in
    ''' any branch returns False.
    ''' </summary>
    Public Shared Function IsDateCriteria(ByVal DateTimeInformation As String, ByVal ObjectDate As Date) As Boolean

        Try

            ' In VB, a String compared equal to Nothing also covers "", so both mean no filter.
            If DateTimeInformation = Nothing Then

                Return True

            End If

            ' For "3 day(s)", if dtFunctions.GetNumbers yields 3, the moment 3 days before Now is
            ' turned into text and re-enters through DateIsCriteria. As a parseable date, that
            ' text ordinarily ends in the single-date test, so only that one calendar day matches.
            ' A non-numeric result returns nothing here and so gives False.
            If DateTimeInformation.IndexOf("day(s)") > -1 Then


                Dim Amount As Object = dtFunctions.GetNumbers(DateTimeInformation)

                If IsNumeric(Amount) = True Then


                    Dim Number As Double = CDbl(Amount)


                    Dim CriteriaDate As Date = Now.Subtract(New TimeSpan(CInt(Number), 0, 0, 0))

                    Return DateIsCriteria(CriteriaDate.ToString, ObjectDate)

                End If

            ElseIf DateTimeInformation.ToLower = "today" Then

                ' Compares day of year and year, so the time of day is ignored. The yesterday
                ' branch does the same against Now minus one day, which still works across a year
                ' boundary.
                If ObjectDate.DayOfYear = Now.DayOfYear And ObjectDate.Year = Now.Year Then Return True

                Return False

            ElseIf DateTimeInformation.ToLower = "yesterday" Then

                Dim Date2Compare As Date = Now.Subtract(New TimeSpan(1, 0, 0, 0))

                If ObjectDate.DayOfYear = Date2Compare.DayOfYear And ObjectDate.Year = Date2Compare.Year Then Return True

                Return False

            ElseIf DateTimeInformation.IndexOf(",") > -1 And Not IsDate(DateTimeInformation) Then

                ' Runs only when the whole text is not a date. Each piece is parsed separately and
                ' unparseable pieces are skipped; the item matches if any piece is on its calendar
                ' day.
                Dim strArray() As String = DateTimeInformation.Split(",")

                If Not strArray Is Nothing Then

                    For Each strDate As String In strArray


                        Try


                            Dim CriteriaDate As Date = CDate(strDate)

                            If CriteriaDate.DayOfYear = ObjectDate.DayOfYear And (CriteriaDate.Year = ObjectDate.Year) Then Return True

                        Catch ex As Exception

                        End Try


                    Next

                    Return False

                Else

                    Return False

                End If

            ElseIf DateTimeInformation.IndexOf("to") > -1 And Not IsDate(DateTimeInformation) Then


                ' Every "to" becomes a separator, and the first two pieces are used as an
                ' inclusive start and end. Fewer than two pieces, or an unparseable piece, throws
                ' and gives False. An end date given without a time parses as midnight, so items
                ' later that day fall outside the range.
                Dim stringArray As String = DateTimeInformation.Replace("to", ";").Trim

                Dim strArray() As String = stringArray.Split(";")

                If Not strArray Is Nothing Then

                    Dim CriteriaDate1 As Date = CDate(strArray(0).Trim)
                    Dim CriteriaDate2 As Date = CDate(strArray(1).Trim)

                    If ObjectDate >= CriteriaDate1 And ObjectDate <= CriteriaDate2 Then

                        Return True

                    Else

                        Return False

                    End If

                Else
                    Return False

                End If

            ElseIf DateTimeInformation.IndexOf("TO") > -1 And Not IsDate(DateTimeInformation) Then


                ' Lower-case "to" is checked first, so text containing both forms takes that
                ' branch.
                Dim stringArray As String = DateTimeInformation.Replace("TO", ";").Trim

                Dim strArray() As String = stringArray.Split(";")

                If Not strArray Is Nothing Then

                    Dim CriteriaDate1 As Date = CDate(strArray(0).Trim)
                    Dim CriteriaDate2 As Date = CDate(strArray(1).Trim)

                    If ObjectDate >= CriteriaDate1 And ObjectDate <= CriteriaDate2 Then

                        Return True

                    Else

                        Return False

                    End If

                Else
                    Return False

                End If
            ElseIf DateTimeInformation.IndexOf("To") > -1 Then


                Dim stringArray As String = DateTimeInformation.Replace("To", ";").Trim

                Dim strArray() As String = stringArray.Split(";")

                If Not strArray Is Nothing Then

                    Dim CriteriaDate1 As Date = CDate(strArray(0).Trim)
                    Dim CriteriaDate2 As Date = CDate(strArray(1).Trim)

                    If ObjectDate >= CriteriaDate1 And ObjectDate <= CriteriaDate2 Then

                        Return True

                    Else

                        Return False

                    End If

                Else
                    Return False

                End If
            Else


                ' Other text is converted implicitly to a Date. A failed conversion returns False;
                ' otherwise the item matches only on the same calendar day.
                Dim CriteriaDate As Date = DateTimeInformation


                If CriteriaDate.DayOfYear = ObjectDate.DayOfYear And (CriteriaDate.Year = ObjectDate.Year) Then Return True

                Return False

            End If

        Catch ex As Exception
            Return False
        End Try
    End Function


End Class

End Namespace
