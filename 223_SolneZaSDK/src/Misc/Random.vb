Imports System.Text
Imports System.Security.Cryptography

Namespace Misc
''' <summary>
''' Generates and returns a random string
''' </summary>
Public Class Random

    ' Secure random number generator
    Private Shared ReadOnly Rand As RandomNumberGenerator = RandomNumberGenerator.Create()

    ''' <summary>
    ''' Returns a random integer from minValue up to, but not including, maxValue.
    ''' </summary>
    Private Shared Function NextInt(minValue As Integer, maxValue As Integer) As Integer
        If maxValue <= minValue Then
            Return minValue
        End If
        Dim range As UInteger = CUInt(CLng(maxValue) - minValue)
        Dim limit As UInteger = (UInteger.MaxValue \ range) * range
        Dim bytes(3) As Byte
        Dim value As UInteger
        Do
            SyncLock Rand
                Rand.GetBytes(bytes)
            End SyncLock
            value = BitConverter.ToUInt32(bytes, 0)
        Loop While value >= limit
        Return CInt(minValue + CLng(value Mod range))
    End Function

    ''' <summary>
    ''' Randomizes a string.
    ''' </summary>
    ''' <param name="original">The original string</param>
    ''' <returns>Randomized string</returns>
    Public Shared Function RandomizeString(original As String) As String
        ' Shuffle the characters by ordering them on random keys
        Return New String(original.ToCharArray().OrderBy(Function(s) NextInt(0, Integer.MaxValue)).ToArray())
    End Function

    ''' <summary>
    ''' Generates a random integer
    ''' </summary>
    ''' <param name="length">Length of number</param>
    ''' <returns>String with random integer</returns>
    Public Shared Function RandomNumber(length As Integer) As String
        Dim newInt As String = String.Empty
        ' Loops round the amount of times needed
        For i As Integer = 1 To length
            ' Sets string newInt to the string newInt plus a new random number between 0-9
            newInt = newInt & NextInt(0, 10).ToString()
        Next
        Return newInt
    End Function

    ''' <summary>
    ''' Random non alpha numeric characters
    ''' </summary>
    Public Shared Function RandomNonAlphaNumericCharacters(length As Integer) As String
        Dim newString As String = String.Empty
        ' Get random non alpha numeric characters. between 33- 47.
        For i As Integer = 1 To length
            newString += Chr(NextInt(33, 48))
        Next
        Return newString
    End Function

    ''' <summary>
    ''' Generates a random alphanumeric string
    ''' </summary>
    ''' <param name="length">Length of the string</param>
    ''' <returns>Alphanumeric string</returns>
    Public Shared Function RandomString(length As Integer) As String
        Return RandomString(length, True, True)
    End Function

    ''' <summary>
    ''' random password 
    ''' </summary>
    Public Shared Function RandomPassword(length As Integer, upperCaseCharacters As Integer, numericCharacters As Integer, nonAlphaNumericCharacters As Integer, customNonAlphaNumericCharacters As String) As String
        Dim len As Integer = length
        Dim newPassword As String = String.Empty

        'set minimum len.
        If len < upperCaseCharacters + numericCharacters + nonAlphaNumericCharacters Then
            len = upperCaseCharacters + numericCharacters + nonAlphaNumericCharacters
        End If

        'uppercase letters.
        If upperCaseCharacters > 0 Then
            newPassword += RandomString(upperCaseCharacters, False, False).ToUpper()
        End If

        'numbers
        If numericCharacters > 0 Then
            newPassword += RandomNumber(numericCharacters)
        End If

        'non alpha numeric
        If nonAlphaNumericCharacters > 0 Then
            For i As Integer = 1 To nonAlphaNumericCharacters
                newPassword += customNonAlphaNumericCharacters(NextInt(0, customNonAlphaNumericCharacters.Count()))
            Next
        End If

        'fill the rest.
        If newPassword.Length < len Then
            newPassword += RandomString(len - newPassword.Length)
        End If

        'randomize.
        Return RandomizeString(newPassword)
    End Function

    ''' <summary>
    ''' random password 
    ''' </summary>
    Public Shared Function RandomPassword(length As Integer, upperCaseCharacters As Integer, numericCharacters As Integer, nonAlphaNumericCharacters As Integer) As String
        Dim len As Integer = length
        Dim newPassword As String = String.Empty

        'set minimum len.
        If len < upperCaseCharacters + numericCharacters + nonAlphaNumericCharacters Then
            len = upperCaseCharacters + numericCharacters + nonAlphaNumericCharacters
        End If

        'uppercase letters.
        If upperCaseCharacters > 0 Then
            newPassword += RandomString(upperCaseCharacters, False, False).ToUpper()
        End If

        'numbers
        If numericCharacters > 0 Then
            newPassword += RandomNumber(numericCharacters)
        End If

        'non alpha numeric
        If nonAlphaNumericCharacters > 0 Then
            newPassword += RandomNonAlphaNumericCharacters(nonAlphaNumericCharacters)
        End If

        'fill the rest.
        If newPassword.Length < len Then
            newPassword += RandomString(len - newPassword.Length)
        End If

        'randomize.
        Return RandomizeString(newPassword)
    End Function

    ''' <summary>
    ''' random password according to security settings. 
    ''' </summary>
    Public Shared Function RandomPasswordAccordingToSecurity() As String
        Dim config = New SDK.Security.SecurityConfig()
        Dim len As Integer = config.MinPasswordLength
        Dim newPassword As String = String.Empty

        'hard limit. min 5 characters.
        If len <= 5 Then
            len = 5
        End If

        'set minimum len.
        If len < config.UpperCaseCharacters + config.NumericCharacters + config.NonAlphaNumericCharacters Then
            len = config.UpperCaseCharacters + config.NumericCharacters + config.NonAlphaNumericCharacters + 4
        End If

        'uppercase letters.
        If config.UpperCaseCharacters > 0 Then
            newPassword += RandomString(config.UpperCaseCharacters, False, False).ToUpper()
        End If

        'numbers
        If config.NumericCharacters > 0 Then
            newPassword += RandomNumber(config.NumericCharacters)
        End If

        'non alpha numeric
        If config.NonAlphaNumericCharacters > 0 Then
            newPassword += RandomNonAlphaNumericCharacters(config.NonAlphaNumericCharacters)
        End If

        'fill the rest.
        If newPassword.Length < len Then
            newPassword += RandomString(len - newPassword.Length)
        End If

        'randomize.
        Return RandomizeString(newPassword)
    End Function

    ''' <summary>
    ''' Generates a random alphanumeric string
    ''' </summary>
    ''' <param name="length">Length of the string</param>
    ''' <param name="canHaveUpperCase">Can have uppercase letters?</param>
    ''' <param name="canHaveNumbers">Can have numbers?</param>
    ''' <returns>Alphanumeric string</returns>
    Public Shared Function RandomString(length As Integer, canHaveUpperCase As Boolean, canHaveNumbers As Boolean) As String

        ' Locks up access to the random number generator
        SyncLock Rand
            ' Set the string to empty
            Dim tmpString As String = String.Empty
            ' Loop round the amount of times needed to generate the random string
            ' 1 = Lower case letter
            ' 2 = UpperCase letter
            ' 3 = Number
            Dim lastDigit As Integer
            For i As Integer = 1 To length
                ' Get a random number between 1 and 3
                lastDigit = NextInt(1, 4)
                ' If uppercase letters are not allowed, draw again until the number is not two
                If lastDigit = 2 And Not canHaveUpperCase Then
                    Do
                        lastDigit = NextInt(1, 4)
                    Loop While lastDigit = 2
                End If

                If lastDigit >= 3 And Not canHaveNumbers Then
                    Do
                        lastDigit = NextInt(1, 4)
                    Loop While lastDigit >= 3 Or (lastDigit = 2 And Not canHaveUpperCase)
                End If

                Select Case lastDigit
                    Case 1
                        tmpString = tmpString & Chr(NextInt(97, 123))
                    Case 2
                        tmpString = tmpString & Chr(NextInt(65, 91))
                    Case Else
                        tmpString = tmpString & NextInt(0, 10).ToString()
                End Select
            Next
            ' Return the random string back the the requesting method
            Return tmpString
        End SyncLock

    End Function

End Class
End Namespace
