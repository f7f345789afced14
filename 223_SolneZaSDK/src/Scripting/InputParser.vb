' Finds four kinds of placeholders in a template string: $[name], ![name], $[object.property] and
' ${name}<%script%> blocks (the brackets may also be written as &lt; and &gt;). The constructor
' scans the input once and records each distinct placeholder in order of first appearance. The
' Set* methods then store replacement text in dictionaries keyed by that same recorded text, and
' GetOutput rebuilds the string from the untouched input. Placeholders that were never given a
' value stay in the output as written. The constructor and GetOutput both switch the thread
' culture to invariant and restore the caller's culture in Finally, even when an exception is
' thrown.
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Web

Namespace Scripting

''' <summary>
''' Parses and formats input.
''' </summary>
Public Class InputParser
    Public Const DefaultPatternOptions As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant
    ''' <summary>
    ''' Format strings for writing placeholders that the patterns below recognise, e.g.
    ''' String.Format(VariableFormat, "score") gives "$[score]".
    ''' </summary>
    Public Const VariableFormat As String = "$[{0}]"
    Public Const ObjectPropertyFormat As String = "$[{0}.{1}]"
    Public Const CustomVariableFormat As String = "![{0}]"
    Public Const ScriptFormat As String = "${0}(<|&lt;)%{1}%(>|&gt;)"

#Region " Properties "

    ''' <summary>
    ''' Returns the original input
    ''' </summary>
    ''' <value>a string</value>
    Public ReadOnly Property Input As String
        Get
            Return _input
        End Get
    End Property

    ''' <summary>
    ''' Returns a list of variables within string or an empty array if none were found
    ''' </summary>
    ''' <value>a string array</value>
    Public ReadOnly Property Variables As String()
        Get
            ' Array.Resize on Nothing creates an empty array and stores it in the field, so input
            ' without matches yields a zero-length array rather than Nothing.
            If _variableList Is Nothing Then
                Array.Resize(_variableList, 0)
            End If
            Return _variableList
        End Get
    End Property

    ''' <summary>
    ''' Returns a list of custom variables within string or an empty array if none were found
    ''' </summary>
    ''' <value>a string array</value>
    Public ReadOnly Property CustomVariables As String()
        Get
            If _customVariableList Is Nothing Then
                Array.Resize(_customVariableList, 0)
            End If
            Return _customVariableList
        End Get
    End Property

    ''' <summary>
    ''' Returns a list of object properties within string or empty array if none were found
    ''' </summary>
    ''' <value>a string array</value>
    Public ReadOnly Property ObjectProperties As String()
        Get
            If _objectPropertyList Is Nothing Then
                Array.Resize(_objectPropertyList, 0)
            End If
            Return _objectPropertyList
        End Get
    End Property

    ''' <summary>
    ''' Returns a list of scripts within string or empty array if none were found
    ''' </summary>
    ''' <value>a key/value pair array</value>
    Public ReadOnly Property Scripts As KeyValuePair(Of String, String)()
        Get
            If _scriptList Is Nothing Then
                Array.Resize(_scriptList, 0)
            End If
            Return _scriptList
        End Get
    End Property

#End Region

#Region " Variables "
    ' Format $[VariableName]
    Private _encode As Boolean = False
    ''' <summary>
    ''' Kept unchanged; GetOutput always starts from this text, so repeated calls reflect the latest
    ''' assigned values.
    ''' </summary>
    Private _input As String

    'variables
    Private _variableMatches As MatchCollection
    ''' <summary>
    ''' A value of Nothing means "not yet assigned", and GetOutput skips it; the Set* methods store
    ''' at least an empty string, which does remove the placeholder.
    ''' </summary>
    Private _variables As New Dictionary(Of String, String)
    ''' <summary>
    ''' Distinct names in order of first appearance, grown one slot at a time as they are found.
    ''' </summary>
    Private _variableList As String()

    'custom variables
    Private _customVariableMatches As MatchCollection
    Private _customVariables As New Dictionary(Of String, String)
    Private _customVariableList As String()

    'object properties
    Private _objectPropertyMatches As MatchCollection
    Private _objectProperties As New Dictionary(Of String, String)
    Private _objectPropertyList As String()

    'scripts
    Private _scriptMatches As MatchCollection
    Private _scripts As New Dictionary(Of String, String)
    Private _scriptList As KeyValuePair(Of String, String)()

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates an instance of the <see cref="InputParser" /> class.
    ''' </summary>
    Public Sub New(ByVal input As String)
        Me.New(input, False)
    End Sub

    ''' <summary>
    ''' Creates an instance of the <see cref="InputParser" /> class.
    ''' </summary>
    Public Sub New(ByVal input As String, ByVal htmlEncode As Boolean)
        ' The current culture is saved so that the Finally block can restore it.
        Dim thread As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            ' Apply formatting
            Me._input = input
            Me._encode = htmlEncode

            ' format $[VariableName]
            Dim r As New Regex("\$\[(?<VariableName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            _variableMatches = r.Matches(Me._input)

            For Each m As Match In _variableMatches
                Dim variable As String = m.Groups("VariableName").Value
                ' The dictionary removes duplicates, e.g. "$[a] $[b] $[a]" gives the list {"a",
                ' "b"}.
                If Not _variables.ContainsKey(variable) Then
                    _variables.Add(variable, Nothing)

                    If _variableList Is Nothing Then
                        ReDim _variableList(0)
                    Else
                        ' Growing to the current length adds exactly one slot: after ReDim (0) the
                        ' length is 1, and ReDim Preserve (1) makes it 2.
                        ReDim Preserve _variableList(_variableList.Length)
                    End If

                    _variableList(_variableList.Length - 1) = variable
                End If
            Next m

            ' format ![VariableName]
            r = New Regex("\!\[(?<VariableName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            _customVariableMatches = r.Matches(Me._input)

            For Each m As Match In _customVariableMatches
                Dim variable As String = m.Groups("VariableName").Value
                If Not _customVariables.ContainsKey(variable) Then
                    _customVariables.Add(variable, Nothing)

                    If _customVariableList Is Nothing Then
                        ReDim _customVariableList(0)
                    Else
                        ReDim Preserve _customVariableList(_customVariableList.Length)
                    End If

                    _customVariableList(_customVariableList.Length - 1) = variable
                End If
            Next m

            ' format $[Object.Property]
            r = New Regex("\$\[(?<ObjectName>[a-z0-9_]+)\.(?<PropertyName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            _objectPropertyMatches = r.Matches(Me._input)

            ' "." is not in the variable pattern's character class, so "$[player.name]" is
            ' recorded only here, under the key "player.name", and never as a plain variable.
            For Each m As Match In _objectPropertyMatches
                Dim objectProperty As String = String.Format("{0}.{1}", m.Groups("ObjectName").Value, m.Groups("PropertyName").Value)
                If Not _objectProperties.ContainsKey(objectProperty) Then
                    _objectProperties.Add(objectProperty, Nothing)

                    If _objectPropertyList Is Nothing Then
                        ReDim _objectPropertyList(0)
                    Else
                        ReDim Preserve _objectPropertyList(_objectPropertyList.Length)
                    End If

                    _objectPropertyList(_objectPropertyList.Length - 1) = objectProperty
                End If
            Next m

            ' format ${ScriptName}<%Script%>
            r = New Regex("\$\{(?<ScriptName>[a-z0-9_]+)\}(<|&lt;)\%(?<Script>.*?)\%(>|&gt;)", RegexOptions.Singleline)
            ' Singleline lets the lazy .*? span newlines and stop at the first closing %> or
            ' %&gt;. Without IgnoreCase, a script name may contain only lowercase letters, digits
            ' and underscores.
            _objectPropertyMatches = r.Matches(Me._input)

            For Each m As Match In _objectPropertyMatches
                Dim scriptName As String = m.Groups("ScriptName").Value.ToLower
                If String.IsNullOrEmpty(scriptName) Then
                    scriptName = "run"
                End If
                Dim Script As String = m.Groups("Script").Value
                ' Blocks are keyed by their body, so two blocks with identical bodies but
                ' different names are recorded once, under the first name found.
                If Not _scripts.ContainsKey(Script) Then
                    ' The body is parsed recursively; a body that contains any variable, custom
                    ' variable or further script block is rejected with an exception.
                    Dim ip As New InputParser(Script)
                    If (ip.CustomVariables.Length > 0) Or (ip.Variables.Length > 0) Or (ip.Scripts.Length > 0) Then
                        Throw New Exception(My.Resources.ScriptCreation_NestedScriptFound)
                    End If
                    _scripts.Add(Script, Nothing)
                    If _scriptList Is Nothing Then
                        ReDim _scriptList(0)
                    Else
                        ReDim Preserve _scriptList(_scriptList.Length)
                    End If
                    _scriptList(_scriptList.Length - 1) = New KeyValuePair(Of String, String)(scriptName, Script)
                End If
            Next m
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = thread
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Null becomes an empty string and is then HTML-encoded when the parser was created with
    ''' htmlEncode. Names that were not found in the input are ignored silently, and the lookup is
    ''' case-sensitive, so the name must match the text as written.
    ''' </summary>
    Public Sub SetVariableValue(ByVal variable As String, ByVal value As String)
        If value Is Nothing Then
            value = String.Empty
        End If

        If _encode Then
            ' Sanitize input
            value = HttpUtility.HtmlEncode(value)
        End If

        If _variables.ContainsKey(variable) Then
            _variables(variable) = value
        End If
    End Sub

    Public Sub SetPropertyValue(ByVal objectProperty As String, ByVal value As String)
        If value Is Nothing Then
            value = String.Empty
        End If

        If _encode Then
            ' Sanitize input
            value = HttpUtility.HtmlEncode(value)
        End If

        If _objectProperties.ContainsKey(objectProperty) Then
            _objectProperties(objectProperty) = value
        End If
    End Sub

    Public Sub SetCustomVariableValue(ByVal variable As String, ByVal value As String)
        If value Is Nothing Then
            value = String.Empty
        End If

        If _encode Then
            ' Sanitize input
            value = HttpUtility.HtmlEncode(value)
        End If

        If _customVariables.ContainsKey(variable) Then
            _customVariables(variable) = value
        End If
    End Sub

    ''' <summary>
    ''' The key is the script body as captured by the constructor, not the script name.
    ''' </summary>
    Public Sub SetScriptValue(ByVal script As String, ByVal value As String)
        If value Is Nothing Then
            value = String.Empty
        End If

        If _encode Then
            ' Sanitize input
            value = HttpUtility.HtmlEncode(value)
        End If

        If _scripts.ContainsKey(script) Then
            _scripts(script) = value
        End If
    End Sub

    ''' <summary>
    ''' Every placeholder kind is located again with the same pattern that the constructor used, and
    ''' the assigned values are substituted in this order: variables, custom variables, object
    ''' properties, scripts.
    ''' </summary>
    Public Function GetOutput() As String
        Dim thread As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Dim value As String
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            Dim sb As New StringBuilder(_input)
            Dim matches As MatchCollection

            ' Insert variables
            Dim r As New Regex("\$\[(?<VariableName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            ' Variables are matched against the original input; each later pass scans the partly
            ' substituted text, so an inserted value that itself contains ![x], $[o.p] or a script
            ' block is replaced in those later passes.
            matches = r.Matches(_input)

            ' Walking the matches from last to first keeps the indices of earlier matches valid.
            ' In "$[a]-$[b]" with a = "xyz", $[b] at index 5 is replaced first, then $[a] at index
            ' 0, which does not move it.
            For i As Integer = matches.Count - 1 To 0 Step -1
                Dim group As Group = matches(i).Groups(0)
                Dim variable As Group = matches(i).Groups("VariableName")
                Dim defaultValue As Group = matches(i).Groups("DefaultValue")

                If _variables.ContainsKey(variable.Value) Then
                    value = _variables(variable.Value)
                    If Not (value Is Nothing) Then
                        Dim capacity As Integer = group.Length
                        ' The whole match (group 0) is removed, brackets included, and the value
                        ' is inserted at the same position.
                        sb.Remove(group.Index, capacity)
                        sb.Insert(group.Index, value)
                    End If
                End If
            Next i


            ' Insert custom variables
            r = New Regex("\!\[(?<VariableName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            matches = r.Matches(sb.ToString())

            For j As Integer = matches.Count - 1 To 0 Step -1
                Dim group As Group = matches(j).Groups(0)
                Dim variable As Group = matches(j).Groups("VariableName")
                Dim defaultValue As Group = matches(j).Groups("DefaultValue")

                If _customVariables.ContainsKey(variable.Value) Then
                    value = _customVariables(variable.Value)
                    If Not (value Is Nothing) Then
                        Dim capacity As Integer = group.Length
                        sb.Remove(group.Index, capacity)
                        sb.Insert(group.Index, value)
                    End If
                End If
            Next j

            ' Insert object properties
            r = New Regex("\$\[(?<ObjectName>[a-z0-9_]+)\.(?<PropertyName>[a-z0-9_]+)\]", RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            matches = r.Matches(sb.ToString())

            For k As Integer = matches.Count - 1 To 0 Step -1
                Dim group As Group = matches(k).Groups(0)
                Dim objectHash As Group = matches(k).Groups("ObjectName")
                Dim propertyName As Group = matches(k).Groups("PropertyName")
                Dim defaultValue As Group = matches(k).Groups("DefaultValue")

                ' The dictionary key is rebuilt as "object.property" to match the form stored by
                ' the constructor.
                If _objectProperties.ContainsKey(String.Format("{0}.{1}", objectHash.Value, propertyName.Value)) Then
                    value = _objectProperties(String.Format("{0}.{1}", objectHash.Value, propertyName.Value))
                    If Not (value Is Nothing) Then
                        Dim capacity As Integer = group.Length
                        sb.Remove(group.Index, capacity)
                        sb.Insert(group.Index, value)
                    End If
                End If
            Next k

            ' Insert scripts
            r = New Regex("\$\{(?<ScriptName>[a-z0-9_]+)\}(<|&lt;)\%(?<Script>.*?)\%(>|&gt;)", RegexOptions.Singleline)
            matches = r.Matches(sb.ToString())

            For l As Integer = matches.Count - 1 To 0 Step -1
                Dim group As Group = matches(l).Groups(0)
                Dim Script As Group = matches(l).Groups("Script")
                Dim defaultValue As Group = matches(l).Groups("DefaultValue")

                ' Found by body text, so every block with that body receives the same value.
                If _scripts.ContainsKey(Script.Value) Then
                    value = _scripts(Script.Value)
                    If Not (value Is Nothing) Then
                        Dim capacity As Integer = group.Length
                        sb.Remove(group.Index, capacity)
                        sb.Insert(group.Index, value)
                    End If
                End If
            Next l

            ' Converted back to a string only once, after all four passes.
            Return sb.ToString
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = thread
        End Try
    End Function

    ''' <summary>
    ''' Sets the default values for variables.
    ''' </summary>
    ''' <param name="defaultVariables">An ObjectList of DefaultVariable's to set from.</param>
    ''' <param name="values">An XmlField containing values for variables.</param>
    Public Sub SetDefaultVariableValues(ByVal defaultVariables As SolneZa.SDK.Objects.ObjectList, ByVal values As SolneZa.SDK.Database.XmlField)
        ' Only entries whose names occur as $[...] variables in the input are applied; others are
        ' skipped. Array.IndexOf compares case-sensitively.
        For Each var As Objects.DefaultVariable In defaultVariables
            If Array.IndexOf(Variables, var.Name) <> -1 Then
                ' The stored value is converted with ToString, and a Nothing result becomes an
                ' empty string. Both cases go through SetVariableValue, so HTML encoding still
                ' applies.
                Dim value As Object = values.GetValue(var.Name, var.DefaultValue)
                If value Is Nothing Then
                    SetVariableValue(var.Name, String.Empty)
                Else
                    SetVariableValue(var.Name, value.ToString())
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the values of custom variables.
    ''' </summary>
    ''' <param name="customVariables">The <see cref="ObjectList(Of CustomVariable)" /> containing all the custom variables to set. </param>
    ''' <param name="values">The <see cref="XmlField" /> containing the values. </param>
    Public Sub SetCustomVariableValues(ByVal customVariables As SolneZa.SDK.Objects.ObjectList, ByVal values As SolneZa.SDK.Database.XmlField)
        ' Same procedure as SetDefaultVariableValues, but for ![...] custom variables.
        For Each var As Objects.CustomVariable In customVariables
            If Array.IndexOf(Me.CustomVariables, var.Name) <> -1 Then
                Dim value As Object = values.GetValue(var.Name, var.DefaultValue)
                If value Is Nothing Then
                    SetCustomVariableValue(var.Name, String.Empty)
                Else
                    SetCustomVariableValue(var.Name, value.ToString())
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Strips the code of any variables and returns the output.
    ''' </summary>
    ''' <returns>
    ''' The <see cref="System.String"/> containing the output.
    ''' </returns>
    Public Function StripCode() As String
        ' Giving every recorded placeholder an empty value makes GetOutput remove them all,
        ' leaving only the surrounding text.
        For Each variable As String In Variables
            SetVariableValue(variable, String.Empty)
        Next
        For Each variable As String In CustomVariables
            SetCustomVariableValue(variable, String.Empty)
        Next
        For Each objectProperty As String In ObjectProperties
            SetPropertyValue(objectProperty, String.Empty)
        Next
        For Each Script As KeyValuePair(Of String, String) In Scripts
            ' The pair's Value is passed because _scripts is keyed by the script body; the Key
            ' holds the script name.
            SetScriptValue(Script.Value, String.Empty)
        Next

        Return GetOutput()
    End Function

End Class

End Namespace
