Imports System.Text

''' <summary>
''' A class to read the commandline arguments
''' </summary>
Public NotInheritable Class CommandLineArgs

#Region "Properties"

  ''' <summary>
  ''' The dictionary with all parameters
  ''' </summary>
  Private _Parameters As Hashtable

  ''' <summary>
  ''' The original string
  ''' </summary>
  Private _cmdLineParameters As String()

#End Region ' Properties

#Region "Constructors"

  ''' <summary>
  ''' Creates a new object and parse the specified command lines.
  ''' </summary>
  ''' <param name="list"></param>
  Public Sub New(ByVal list As String())
    ' A copy is kept, so later changes to the caller's array do not alter GetValues.
    _cmdLineParameters = DirectCast(list.Clone(), String())

    Parse(list)
  End Sub

  ''' <summary>
  ''' Creates a new object and parse the command lines.
  ''' </summary>
  ''' <param name="CMDLine"></param>
  Public Sub New(ByVal CMDLine As String)
    Dim arrList = New ArrayList()

    Dim sb As New StringBuilder()

    Dim i As Integer = 0
    Dim IsInsideQuote As Boolean = False
    While i < CMDLine.Length
      ' The quote is toggled before the space test, and the ElseIf below keeps quote characters
      ' out of the token. An unbalanced quote makes the rest of the line one token.
      If CMDLine(i) = Chr(34) Then IsInsideQuote = Not IsInsideQuote
      If CMDLine(i) = Chr(32) AndAlso Not IsInsideQuote Then
        ' Repeated spaces produce no empty tokens.
        If sb.ToString() <> String.Empty Then
          arrList.Add(sb.ToString())
          sb = New StringBuilder()
        End If
      ElseIf CMDLine(i) <> Chr(34) Then
        sb.Append(CMDLine(i))
      End If

      i += 1
    End While

    ' Flushes the last token, which has no trailing space.
    If sb.ToString() <> String.Empty Then arrList.Add(sb.ToString())

    _cmdLineParameters = DirectCast(arrList.ToArray(GetType(String)), String())

    Parse(_cmdLineParameters)
  End Sub

#End Region ' Constructors

#Region "Methodes"

  Private Sub Parse(args As String())
    ' Initialize the Hashtable.
    _Parameters = New Hashtable()
    For Each param As String In args
      ' Look for the prefixes.
      If param.StartsWith("/") OrElse param.StartsWith("-") Then
        ' Only the first character is stripped, so "--x" gives key "-x". The key is lowercased;
        ' the value after the first "=" keeps its case and may contain more "=". For example,
        ' "/Port=27015" gives key "port" and value "27015".
        If param.IndexOf("=") <> -1 Then
          ' Hashtable.Add throws on a duplicate key, so "-a" and "/A" together make parsing fail.
          _Parameters.Add(param.Substring(1, param.IndexOf("=") - 1).ToLower(), param.Substring(param.IndexOf("=") + 1))
        Else
          _Parameters.Add(param.Substring(1).ToLower(), String.Empty)
        End If
      Else
        ' Look for the "equals" sign.
        If param.IndexOf("=") <> -1 Then
          _Parameters.Add(param.Substring(0, param.IndexOf("=")).ToLower(), param.Substring(param.IndexOf("=") + 1))
        Else
          _Parameters.Add(param.ToLower(), String.Empty)
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Retrieve a parameter that is string.
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns a string.</returns>
  Public Function GetValue(ByVal param As String) As String
    ' Keys are stored lowercase and lookup is case-sensitive, so callers must pass lowercase
    ' names.
    If _Parameters.ContainsKey(param) Then
      Return _Parameters(param).ToString()
    Else
      Return String.Empty
    End If
  End Function

  ''' <summary>
  ''' Retrieve an Int.
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns an Int.</returns>
  Public Function GetInt(ByVal param As String) As Integer
    If _Parameters.ContainsKey(param) Then
      Try
        ' A malformed or overflowing value returns 0, the same as a missing one.
        Return Integer.Parse(_Parameters(param).ToString())
      Catch
        Return 0
      End Try
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Retrieve an long.
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns an long.</returns>
  Public Function GetLong(ByVal param As String) As Long
    If _Parameters.ContainsKey(param) Then
      Try
        Return Long.Parse(_Parameters(param).ToString())
      Catch
        Return 0
      End Try
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Retrieve a float.
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns a float.</returns>
  Public Function GetFloat(ByVal param As String) As [Single]
    If _Parameters.ContainsKey(param) Then
      Try
        Return CSng(Double.Parse(_Parameters(param).ToString()))
      Catch
        Return 0
      End Try
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Retrieve a double.
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns a double.</returns>
  Public Function GetDouble(ByVal param As String) As Double
    If _Parameters.ContainsKey(param) Then
      Try
        Return Double.Parse(_Parameters(param).ToString())
      Catch
        Return 0
      End Try
    Else
      Return 0
    End If
  End Function

  ''' <summary>
  ''' Retrieve a boolean and determines if is true or false
  ''' </summary>
  ''' <param name="param">The parameter to retrieve.</param>
  ''' <returns>Returns a boolean.</returns>
  Public Function HasSwitch(ByVal param As String) As Boolean
    ' True for any present key, whatever its value.
    If _Parameters.ContainsKey(param) Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Retrieve all parameters
  ''' </summary>
  ''' <returns>An string array</returns>
  Public Function GetValues() As String()
    Return DirectCast(_cmdLineParameters.Clone(), String())
  End Function

#End Region ' Methodes

End Class
