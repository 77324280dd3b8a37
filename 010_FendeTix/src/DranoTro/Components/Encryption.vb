' Reversible text encoding keyed by a password string. KeyValue turns the key into an offset and a
' multiplier joined by "/". Encrypt writes each character code as (code + offset) × multiplier
' after a random capital letter, and Decrypt splits on capital letters and reverses the
' arithmetic. Both sides must use the same key.
Namespace DranoTro.Components
Public Class Encryption
    Public Shared Function Encrypt(ByVal Text As String, ByVal EncryptionKey As String) As String

        ' In VB an empty string equals Nothing, so both empty and Nothing input return Nothing.
        If Text = Nothing Then Exit Function

        Dim strTempChar As String
        Dim lngAsciiChar As Integer
        Dim i As Integer
        Dim strEncryptionKey() As String
        Dim strReturnedString As String

        strEncryptionKey = Split(KeyValue(EncryptionKey), "/")

        ' The loop runs one step past the end of the text; Mid then yields an empty string and
        ' that pass is skipped.
        For i = 0 To Len(Text)

            strTempChar = Mid(Text, i + 1)
            strTempChar = Left(strTempChar, 1)

            If strTempChar <> "" Then

                strTempChar = Asc(strTempChar)

                ' Example with key value "197/3": "A" (65) becomes (65 + 197) × 3 = 786.
                strTempChar = Int(Int(strTempChar) + Int(strEncryptionKey(0)))
                strTempChar = Int(Int(strTempChar) * Int(strEncryptionKey(1)))

                Randomize()
                ' Picks a code from 65 to 90, so the separator is always a capital letter that
                ' Decrypt can tell apart from the digits.
                lngAsciiChar = Int((Asc("Z") - Asc("A") + 1) * Rnd() + Asc("A"))

                strReturnedString = strReturnedString & Chr(lngAsciiChar) & strTempChar

            End If

        Next

        Return strReturnedString

    End Function

    Public Shared Function Decrypt(ByVal Text As String, ByVal DecryptionKey As String) As String

        Dim strTempChar As String
        Dim i As Integer
        Dim strEncryptionKey() As String
        Dim strReturnedString As String
        Dim strTempNumber As String

        Try
            ' Both empty and Nothing input return an empty string.
            If Text <> "" Then

                strEncryptionKey = Split(KeyValue(DecryptionKey), "/") 'This holds the encryption key
                strReturnedString = ""
                strTempNumber = ""

                For i = 1 To Len(Text)
                    If Left(Mid(Text, i), 1) <> "" Then
                        ' Codes 65 to 90 are the capital-letter separators, and every other
                        ' character is added as a digit of the current number. For key value
                        ' "197/3", "Q786" gives 786, and 786 / 3 − 197 = 65, which is "A".
                        If Asc(Left(Mid(Text, i), 1)) > 64 And Asc(Left(Mid(Text, i), 1)) < 91 Then
                            If strTempNumber <> "" Then

                                strTempNumber = Int(strTempNumber / Int(strEncryptionKey(1)))
                                strTempNumber = Int(strTempNumber - Int(strEncryptionKey(0)))

                                strReturnedString = strReturnedString & Chr(strTempNumber)
                                strTempNumber = ""

                            End If
                        Else
                            strTempNumber = strTempNumber & Left(Mid(Text, i), 1)
                        End If
                    End If
                Next

                ' The last number has no separator after it, so it is converted here after the
                ' loop.
                strTempNumber = Int(strTempNumber / Int(strEncryptionKey(1)))
                strTempNumber = Int(strTempNumber - Int(strEncryptionKey(0)))

                strReturnedString = strReturnedString & Chr(strTempNumber)
                Return strReturnedString

            Else
                Return ""
            End If
        Catch ex As Exception
            Throw
        End Try

    End Function

    Private Shared Function KeyValue(ByVal EncryptionKey As String) As String

        Dim strTempChar As String
        Dim i As Integer
        Dim lngKeyValue As Integer
        Dim lngKeyMultiplier As Integer

        For i = 1 To Len(EncryptionKey)
            ' Mid starts at i + 1, so the sum covers the characters from the second one onward.
            ' Example: for the key "abc", 98 and 99 are added to give "197/3".
            strTempChar = Mid(EncryptionKey, i + 1)
            strTempChar = Left(strTempChar, 1)
            If strTempChar <> "" Then
                strTempChar = Asc(strTempChar)
                lngKeyValue = Int(lngKeyValue + CDbl(strTempChar))
                ' The multiplier is the key length, set only when at least one character was
                ' summed.
                lngKeyMultiplier = Len(EncryptionKey)
            End If
        Next

        Return lngKeyValue & "/" & lngKeyMultiplier

    End Function
End Class
End Namespace
