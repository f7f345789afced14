' Matches the lines of a variables template against an existing configuration text, pulls each
' variable's current value into an XmlField and rewrites the matched text into the template line
' that carries its $Name$ placeholder. Each constructor first obtains an array of NodeConfig items
' and then runs the shared instance ParseContent. Those items are built as placeholders from the
' variable lists, converted from DynamicFormItem objects, or taken as given. That pass handles
' default variables before custom ones against one StringBuilder, so later replacements see
' earlier edits. Custom variables whose config item is a repeat section are collapsed by regex
' instead, and names that could not be matched collect in UnmatchedVariables.
Imports System.Text.RegularExpressions
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace DynamicForms
    Public Class FormParser
        ''' <summary>
        ''' Returns the internal list itself, not a copy, filled during construction.
        ''' </summary>
        Public ReadOnly Property UnmatchedVariables() As List(Of String)
            Get
                Return unmatched
            End Get
        End Property

        Private unmatched As New List(Of String)


        ''' <summary>
        ''' Holds the current template after every replacement made during construction.
        ''' </summary>
        Public ReadOnly Property CurrentTemplateWithVariables() As String
            Get
                Return _currentTemplateWithVariables
            End Get
        End Property

        Private _currentTemplateWithVariables As String

        Private Sub ParseContent(configItems As NodeConfig(), defaultVariables As ObjectList, customVariables As ObjectList, values As Database.XmlField, template As String, currentTemplate As String, commentFlags As CommentTypes)
            ' Splits on LF only; a CR left at a line end is removed later by the Trim in
            ' StripComments. Each resulting line is a candidate pattern for whichever placeholder
            ' it contains.
            Dim variables As String() = template.Replace("$VARIABLES$", String.Empty).Split(ControlChars.Lf)

            Dim currentTemplateSb As New System.Text.StringBuilder(currentTemplate)

            ' Add default variables
            For Each defaultVariable As DefaultVariable In defaultVariables
                Dim defaultVariableName As String = String.Format("${0}$", defaultVariable.Name)

                ParseAddValues(values, defaultVariable.Name, defaultVariableName, variables, currentTemplateSb, commentFlags, unmatched, Nothing)
            Next

            ' Add custom variables
            For Each customVariable As CustomVariable In customVariables
                Dim repeatSectionData As String = Nothing
                Dim variableName As String = String.Format("${0}$", customVariable.Name)
                ' Looks for the first config item with the same source, source id and variable id
                ' that is a repeat section; its Config XML supplies the regex in
                ' RepeatSectionTemplate. When none matches, repeatSectionData stays Nothing and
                ' the variable is parsed as a plain one.
                If configItems IsNot Nothing Then
                    For Each config In configItems
                        If config.VariableSource = customVariable.Source And config.VariableSourceId = customVariable.SourceId And config.VariableId = customVariable.VariableId And config.ItemType = DynamicFormItemType.RepeatSection Then
                            Dim field = New Database.XmlField(config.Config)
                            repeatSectionData = CStr(field(DynamicFormItemProperties.RepeatSectionTemplate))
                            Exit For
                        End If
                    Next
                End If
                ParseAddValues(values, customVariable.Name, variableName, variables, currentTemplateSb, commentFlags, unmatched, repeatSectionData)
            Next

            ' Set the currentTemplate which is now filled with variables
            _currentTemplateWithVariables = currentTemplateSb.ToString()
        End Sub

        ''' <summary>
        ''' Appends one converted NodeConfig per item, growing the array by one each time; with an
        ''' empty list configItems stays Nothing, which ParseContent tolerates.
        ''' </summary>
        Private Shared Sub ParseDynamicFormItems(items As ObjectList, ByRef configItems As NodeConfig())
            For Each item As DynamicFormItem In items
                If configItems Is Nothing Then
                    ReDim configItems(0)
                Else
                    ReDim Preserve configItems(configItems.Length)
                End If

                configItems(configItems.Length - 1) = NodeConfig.GetNodeConfigFromDynamicFormItem(item)
            Next
        End Sub

        ''' <summary>
        ''' Builds one placeholder config per variable whose $Name$ occurs case-sensitively in the
        ''' template; these are TextBox items, so none of them ever selects the repeat-section path
        ''' in ParseContent.
        ''' </summary>
        Public Sub New(defaultVariables As ObjectList, customVariables As ObjectList, values As Database.XmlField, template As String, currentTemplate As String, commentTypes As CommentTypes)
            ' Set form items
            Dim configItems() As NodeConfig = Nothing

            For Each defaultVariable As DefaultVariable In defaultVariables
                If template.IndexOf(String.Format("${0}$", defaultVariable.Name)) <> -1 Then
                    If configItems Is Nothing Then
                        ReDim configItems(0)
                    Else
                        ReDim Preserve configItems(configItems.Length)
                    End If

                    configItems(configItems.Length - 1) = GetDummyNodeConfig(defaultVariable.Source, String.Empty, defaultVariable.VariableId, True)
                End If
            Next

            For Each customVariable As CustomVariable In customVariables
                If template.IndexOf(String.Format("${0}$", customVariable.Name)) <> -1 Then
                    If configItems Is Nothing Then
                        ReDim configItems(0)
                    Else
                        ReDim Preserve configItems(configItems.Length)
                    End If

                    configItems(configItems.Length - 1) = GetDummyNodeConfig(customVariable.Source, customVariable.SourceId, customVariable.VariableId, False)
                End If
            Next

            ' Leaves an empty array rather than Nothing when no placeholder occurs in the
            ' template.
            If configItems Is Nothing Then Array.Resize(configItems, 0)

            ParseContent(configItems, defaultVariables, customVariables, values, template, currentTemplate, commentTypes)
        End Sub

        ''' <summary>
        ''' Accepts either an ObjectList of DynamicFormItem objects or a NodeConfig array; any other
        ''' type throws, and Nothing fails on the GetType call that builds the message.
        ''' </summary>
        Public Sub New(source As Object, defaultVariables As ObjectList, customVariables As ObjectList, values As Database.XmlField, template As String, currentTemplate As String, commentTypes As CommentTypes)
            Dim configItems() As NodeConfig = Nothing

            If TypeOf source Is ObjectList Then
                ParseDynamicFormItems(CType(source, ObjectList), configItems)
            ElseIf TypeOf source Is NodeConfig() Then
                configItems = CType(source, NodeConfig())
            Else
                Throw New NotImplementedException(String.Format("The variable source {0} has not been implemented yet!", source.[GetType]().ToString()))
            End If

            ParseContent(configItems, defaultVariables, customVariables, values, template, currentTemplate, commentTypes)
        End Sub

        Public Sub New(items() As NodeConfig, defaultVariables As ObjectList, customVariables As ObjectList, values As Database.XmlField, template As String, currentTemplate As String, commentTypes As CommentTypes)
            ParseContent(items, defaultVariables, customVariables, values, template, currentTemplate, commentTypes)
        End Sub

        ''' <summary>
        ''' When the Rem comment type is flagged, cuts the line at a tab followed by REM
        ''' (case-sensitive), then trims surrounding white space. Example: "Port 80" &amp; vbTab
        ''' &amp; "REM default" becomes "Port 80". Because the cut is at the first occurrence, the
        ''' loop body runs at most once.
        ''' </summary>
        Public Shared Function StripComments(line As String, commentTypes As CommentTypes) As String
            If Flags.ContainsFlag(commentTypes, CommentTypes.[Rem]) Then
                While line.IndexOf(vbTab & "REM") <> -1
                    line = line.Substring(0, line.IndexOf(vbTab & "REM"))
                End While
            End If

            Return line.Trim()
        End Function

        ''' <summary>
        ''' Handles one variable using only the first template line that contains its placeholder
        ''' (case-insensitive). If no line contains it, nothing changes and the name is not reported
        ''' as unmatched.
        ''' </summary>
        Private Shared Sub ParseAddValues(ByRef values As Database.XmlField, variableName As String, variableStartTemplate As String, ByRef variables() As String, ByRef currentTemplateSb As System.Text.StringBuilder, ByRef commentFlags As CommentTypes, ByRef unmatched As List(Of String), repeatSectionData As String)
            Dim result As String = String.Empty

            ' Repeat-section path: the section regex decides which text to collapse, and no value
            ' is written to values.
            If Not String.IsNullOrEmpty(repeatSectionData) Then
                Dim repeatRegex As New Regex(repeatSectionData, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim found As Boolean = False

                For Each line As String In variables
                    line = StripComments(line, commentFlags)

                    If line.IndexOf(variableStartTemplate, StringComparison.InvariantCultureIgnoreCase) <> -1 Then
                        Dim matches As MatchCollection = repeatRegex.Matches(currentTemplateSb.ToString())

                        ' Removes matches from last to first so earlier match indexes stay valid
                        ' while the builder shrinks; the placeholder then goes where the first
                        ' match began. Example: with matches at 10 and 40, the match at 40 is
                        ' removed first, then the one at 10, and the placeholder is inserted at
                        ' 10.
                        For i As Integer = matches.Count - 1 To 0 Step -1
                            currentTemplateSb.Remove(matches(i).Index, matches(i).Length)

                            If i = 0 Then
                                currentTemplateSb.Insert(matches(i).Index, variableStartTemplate)
                                found = True
                            End If
                        Next

                        Exit For
                    End If
                Next

                ' Reached when no line holds the placeholder or the regex found nothing; the
                ' placeholder is then appended on a new line at the end of the template.
                If Not found Then
                    currentTemplateSb.AppendLine()
                    currentTemplateSb.Append(variableStartTemplate)
                    Return
                End If
            Else
                ' Process the normal variables.
                For Each template As String In variables
                    If template.IndexOf(variableStartTemplate, StringComparison.InvariantCultureIgnoreCase) <> -1 Then
                        ' That way comments are accounted for.
                        Dim strippedLine As String = StripComments(template, commentFlags)

                        ' A null or empty pattern can have three causes. The placeholder may be
                        ' missing from the stripped line, because ParseContent compares
                        ' case-sensitively unlike the check above, or because a REM cut removed
                        ' it. Otherwise the line holds nothing but the placeholder.
                        result = ParseContent(strippedLine, variableStartTemplate)

                        If String.IsNullOrEmpty(result) Then
                            unmatched.Add(variableName)

                            Return
                        End If

                        Dim options As RegexOptions = (RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                        Dim variableMatch As Match = Regex.Match(currentTemplateSb.ToString(), result, options)

                        If variableMatch.Success Then
                            ' With no text after the placeholder the pattern has no Value group,
                            ' so an empty value is stored; TrimEnd with an empty array trims
                            ' trailing white space.
                            values.SetValue(variableName, variableMatch.Groups("Value").Value.TrimEnd(New Char() {}))

                            ' Swaps the matched configuration text for the template line, leaving
                            ' the placeholder in the template where the value was.
                            currentTemplateSb.Remove(variableMatch.Index, variableMatch.Length)
                            currentTemplateSb.Insert(variableMatch.Index, strippedLine)
                            Return
                        End If

                        unmatched.Add(variableName)
                        Return
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Turns a template line into a regex around its placeholder: the text before it must start
        ''' a line and be followed by a colon, and the text after it is captured as Value. Tabs
        ''' become spaces, runs of spaces collapse to one, only parentheses and dollar signs are
        ''' escaped, and each remaining space becomes \s. Example: "Name $X$ (a)" with "$X$" yields
        ''' "(^\s*Name\s\s*\:\s*(?&lt;Value&gt;\s\(a\)))".
        ''' </summary>
        Private Shared Function ParseContent(template As String, commentVariable As String) As String
            If String.IsNullOrEmpty(template) Then Return (String.Empty)

            template = template.Replace(ControlChars.Tab, " "c)

            While template.IndexOf("  ") <> -1
                template = template.Replace("  ", " ")
            End While

            If template.IndexOf(commentVariable) = -1 Then
                Return (Nothing)
            Else
                Dim variablePart As String = template.Substring(0, template.IndexOf(commentVariable))

                For Each chr As Char In "()$"
                    variablePart = variablePart.Replace(CStr(chr), "\" & CStr(chr))
                Next

                Dim commentPart As String = template.Substring(template.IndexOf(commentVariable) + commentVariable.Length)

                For Each chr As Char In "()$"
                    commentPart = commentPart.Replace(CStr(chr), "\" & CStr(chr))
                Next

                If variablePart.Trim() = String.Empty And commentPart.Trim() = String.Empty Then
                    Return (String.Empty)
                Else
                    variablePart = variablePart.Replace(" ", "\s")
                    commentPart = commentPart.Replace(" ", "\s")

                    Dim tmp As String

                    ' Without trailing text the pattern only anchors the leading text and has no
                    ' Value group.
                    If commentPart = String.Empty Then
                        tmp = String.Format("^\s*{0}", variablePart, commentPart)
                    Else
                        tmp = String.Format("^\s*{0}\s*\:\s*(?<Value>{1})", variablePart, commentPart)
                    End If

                    tmp = String.Format("({0})", tmp)

                    Return (tmp)
                End If
            End If
        End Function

        ''' <summary>
        ''' Fills a placeholder config with ItemId 1, TextBox type, RepeatSectionId -1 and empty
        ''' strings elsewhere; default variables get "~~special" as their source id.
        ''' </summary>
        Private Function GetDummyNodeConfig(source As String, sourceId As String, variableId As Integer, isSpecialSourceId As Boolean) As NodeConfig
            Dim config As New NodeConfig()
            config.ItemId = 1
            config.ItemType = DynamicFormItemType.TextBox
            config.ValueRequired = False
            config.RequiredMessage = String.Empty
            config.Label = String.Empty
            config.Description = String.Empty
            config.VariableSource = source

            If isSpecialSourceId Then
                config.VariableSourceId = "~~special"
            Else
                config.VariableSourceId = sourceId
            End If

            config.VariableId = variableId
            config.ParentVariableSource = String.Empty
            config.ParentVariableSourceId = String.Empty
            config.ParentVariableId = 0
            config.ParentVariableValue = String.Empty
            config.Config = String.Empty
            config.RepeatSectionId = -1

            Return (config)
        End Function
    End Class

    ''' <summary>
    ''' Value type holding one form item's settings; Config carries the item's configuration text,
    ''' which ParseContent reads as XML for repeat sections.
    ''' </summary>
    <Serializable()>
    Public Structure NodeConfig
        Public ItemType As DynamicFormItemType
        Public ValueRequired As Boolean
        Public RequiredMessage As String
        Public ItemId As Integer
        Public Label As String
        Public Description As String
        Public Config As String
        Public VariableSource As String
        Public VariableSourceId As String
        Public VariableId As Integer
        Public ParentVariableSource As String
        Public ParentVariableSourceId As String
        Public ParentVariableId As Integer
        Public ParentVariableValue As String
        Public RepeatSectionId As Integer

        ''' <summary>
        ''' Copies each field from the DynamicFormItem, mapping its Configuration to Config.
        ''' </summary>
        Public Shared Function GetNodeConfigFromDynamicFormItem(item As DynamicFormItem) As NodeConfig
            Return New NodeConfig With
            {.ItemId = item.ItemId, .ItemType = item.ItemType, .ValueRequired = item.ValueRequired, .RequiredMessage = item.RequiredMessage, .Label = item.Label, .Description = item.Description, .VariableSource = item.VariableSource, .VariableSourceId = item.VariableSourceId, .VariableId = item.VariableId, .ParentVariableSource = item.ParentVariableSource, .ParentVariableSourceId = item.ParentVariableSourceId, .ParentVariableId = item.ParentVariableId, .ParentVariableValue = item.ParentVariableValue, .Config = item.Configuration, .RepeatSectionId = item.RepeatSectionId}
        End Function
    End Structure
End Namespace
