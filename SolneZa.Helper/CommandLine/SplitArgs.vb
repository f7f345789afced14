Imports System.Globalization

Namespace CommandLine

    ''' <summary>
    ''' Splits a command line into named values. Forms:
    ''' <c>-name=value</c> or <c>--name=value</c>, <c>name=value</c>, a bare switch <c>-name</c>
    ''' (defined, empty value), and bare values. The two last bare values, when the last one is a
    ''' whole number, are the child-process form <c>&lt;moduleId&gt; &lt;componentId&gt;</c> and
    ''' are read as ModuleId and ComponentId (a named value of the same name wins). An argument
    ''' without a name (<c>-=x</c>, <c>=x</c>, <c>-</c>) is skipped. Names ignore case and leading
    ''' dashes; the last value given for a name wins.
    ''' </summary>
    Public Class SplitArgs

        Private ReadOnly _values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Parses a raw command line; double quotes group text and are removed.</summary>
        Public Sub New(commandLine As String)
            Me.New(Tokenize(commandLine))
        End Sub

        ''' <summary>Parses arguments that are already split.</summary>
        Public Sub New(args As String())
            Dim bareValues As New List(Of String)

            If args IsNot Nothing Then
                For Each arg As String In args
                    If arg Is Nothing OrElse arg.Trim().Length = 0 Then Continue For
                    Dim text As String = arg.Trim()
                    Dim isSwitch As Boolean = text.StartsWith("-")
                    Dim equalsAt As Integer = text.IndexOf("="c)

                    If isSwitch OrElse equalsAt >= 0 Then
                        Dim name As String = If(equalsAt >= 0, text.Substring(0, equalsAt), text)
                        Dim value As String = If(equalsAt >= 0, text.Substring(equalsAt + 1), String.Empty)
                        name = NormalizeName(name)
                        If name.Length = 0 Then Continue For
                        _values(name) = value
                    Else
                        bareValues.Add(text)
                    End If
                Next
            End If

            Dim componentId As Integer
            If bareValues.Count >= 2 AndAlso Integer.TryParse(bareValues(bareValues.Count - 1), NumberStyles.Integer, CultureInfo.InvariantCulture, componentId) Then
                If Not _values.ContainsKey("ModuleId") Then _values("ModuleId") = bareValues(bareValues.Count - 2)
                If Not _values.ContainsKey("ComponentId") Then _values("ComponentId") = bareValues(bareValues.Count - 1)
            End If
        End Sub

        ''' <summary>Whether the name was given (with or without a value).</summary>
        Public Function IsDefined(name As String) As Boolean
            Return name IsNot Nothing AndAlso _values.ContainsKey(NormalizeName(name))
        End Function

        ''' <summary>The value given for the name, empty for a bare switch, Nothing when not given.</summary>
        Public Function GetValueAsString(name As String) As String
            Dim value As String = Nothing
            If name IsNot Nothing AndAlso _values.TryGetValue(NormalizeName(name), value) Then Return value
            Return Nothing
        End Function

        ''' <summary>The value as a whole number; 0 when not given, FormatException when not a number.</summary>
        Public Function GetValueAsInt(name As String) As Integer
            Dim value As String = GetValueAsString(name)
            If value Is Nothing Then Return 0
            Return Integer.Parse(value.Trim(), NumberStyles.Integer, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function NormalizeName(name As String) As String
            Return name.Trim().TrimStart("-"c, "/"c).Trim()
        End Function

        Private Shared Function Tokenize(commandLine As String) As String()
            Dim tokens As New List(Of String)
            If commandLine Is Nothing Then Return tokens.ToArray()

            Dim current As New StringBuilder
            Dim inQuotes As Boolean = False
            Dim hasToken As Boolean = False

            For Each c As Char In commandLine
                If c = """"c Then
                    inQuotes = Not inQuotes
                    hasToken = True
                ElseIf Char.IsWhiteSpace(c) AndAlso Not inQuotes Then
                    If hasToken Then tokens.Add(current.ToString())
                    current.Clear()
                    hasToken = False
                Else
                    current.Append(c)
                    hasToken = True
                End If
            Next
            If hasToken Then tokens.Add(current.ToString())

            Return tokens.ToArray()
        End Function

    End Class

End Namespace
