' TaskStep represents one row of the TaskSchedulerSteps table, keyed by TaskId and StepId, and
' stores its column values through the ObjectBase SetValue and Get*Value calls. Log and DebugLog
' are each kept as one XML string that is parsed into a date-sorted dictionary on every read.
' AppendToLog and RewriteLastLogEntry therefore read a dictionary, change it, serialize it back
' with SetValue, and then call Save. The HTML and text properties only render those parsed
' dictionaries. The Can* overrides make the step read-only for API requests, and GetTaskSteps
' enforces CanRead across a whole task.
Imports System.Collections.Generic
Imports System.Text
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Imports SolneZa.SDK.Misc
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.TaskScheduler.ModuleApi

Namespace Objects
    Public Class TaskStep
        Inherits ObjectBase

#Region " Object Members "

        ''' <summary>
        ''' Sets up the table name, the composite key and the ascending sort on both key columns.
        ''' Both ids start at -1, which ValidateKeys rejects, so real ids must be assigned before
        ''' the keys are validated.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            ' Set the table name.
            TableName = "TaskSchedulerSteps"

            ' Set the key columns.
            KeyColumns = "TaskId,StepId".Split(","c)

            ' Set the default values.
            SetValue("TaskId", -1)
            SetValue("StepId", -1)

            ' Set the default sort order.
            AdvancedSort.Add("TaskId", OrderDirection.Ascending)
            AdvancedSort.Add("StepId", OrderDirection.Ascending)

            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Me.New runs first so the table and key setup exist before Find looks the row up.
        ''' ValidateKeys throws ArgumentOutOfRangeException for any id of 0 or less before any
        ''' lookup is attempted. A row that is not found makes the constructor throw, so a
        ''' constructed instance always holds loaded data.
        ''' </summary>
        Public Sub New(ByVal taskId As Integer, ByVal stepId As Integer)
            Me.New()

            SetValue("TaskId", taskId)
            SetValue("StepId", stepId)

            ValidateKeys()

            If Not Find() Then
                Throw New Exception(String.Format("Error_Step_Not_Found", stepId, taskId))
            End If
        End Sub

#End Region

#Region " Object Properties "

        Public Property ModuleId As String
            Get
                Return GetStringValue("ModuleId")
            End Get
            Set(ByVal value As String)
                SetValue("ModuleId", value)
            End Set
        End Property

        Public Property ProcessId As Integer
            Get
                Return GetIntegerValue("ProcessId")
            End Get
            Set(ByVal value As Integer)
                SetValue("ProcessId", value)
            End Set
        End Property

        Public Property TaskId As Integer
            Get
                Return GetIntegerValue("TaskId")
            End Get
            Set(ByVal value As Integer)
                SetValue("TaskId", value)
            End Set
        End Property

        Public Property StepId As Integer
            Get
                Return GetIntegerValue("StepId")
            End Get
            Set(ByVal value As Integer)
                SetValue("StepId", value)
            End Set
        End Property

        Public Property ServerId As Integer
            Get
                Return GetIntegerValue("ServerId")
            End Get
            Set(ByVal value As Integer)
                SetValue("ServerId", value)
            End Set
        End Property

        ''' <summary>
        ''' Reads the stored integer, defaulting to 0, and converts it through Enum.Parse.
        ''' </summary>
        Public Property Status As StepStatus
            Get
                Return [Enum].Parse(GetType(StepStatus), GetIntegerValue("Status", 0).ToString)
            End Get
            Set(ByVal value As StepStatus)
                Dim statusInt = CInt(value)

                SetValue("Status", statusInt)

                ' Setting Executing or Completed resets Progress to 0. If Progress is set before
                ' Status, that value is lost.
                If value = StepStatus.Executing Or value = StepStatus.Completed Then
                    Progress = 0
                End If
            End Set
        End Property

        ''' <summary>
        ''' An empty stored string yields an empty dictionary. Changes to the returned dictionary
        ''' are not kept unless they are serialized back with SetValue.
        ''' </summary>
        Public ReadOnly Property Log As SortedDictionary(Of Date, String)
            Get
                Dim logString As String = GetStringValue("Log")

                If logString.Equals(String.Empty) Then
                    Return New SortedDictionary(Of Date, String)
                Else
                    Return ObjectXml.XmlToDictionary(logString, GetType(SortedDictionary(Of Date, String)))
                End If
            End Get
        End Property

        Public ReadOnly Property DebugLog As SortedDictionary(Of Date, String)
            Get
                Dim logString As String = GetStringValue("DebugLog")

                If logString.Equals(String.Empty) Then
                    Return New SortedDictionary(Of Date, String)
                Else
                    Return ObjectXml.XmlToDictionary(logString, GetType(SortedDictionary(Of Date, String)))
                End If
            End Get
        End Property

        ''' <summary>
        ''' SortedDictionary keeps its keys in ascending order, so the last element of the copied
        ''' key array is the newest timestamp. An empty debug log returns 1 January 1900 as a
        ''' marker.
        ''' </summary>
        Public ReadOnly Property LastDebugLogKey As Date
            Get
                Dim timeArray As Date() = Nothing

                With DebugLog
                    ' Make sure there's at least one item in the log.
                    Select Case .Keys.Count
                        Case 0 ' No items in log.
                            Return New Date(1900, 1, 1)
                            ' Assign date far in past.

                        Case Else
                            ' Find the last log entry.
                            Array.Resize(timeArray, .Keys.Count)
                            .Keys.CopyTo(timeArray, 0)

                            Return timeArray(timeArray.Length - 1)
                    End Select
                End With
            End Get
        End Property

        ''' <summary>
        ''' Works the same way as LastDebugLogKey but over Log. LastLogItem relies on the year-1900
        ''' marker for an empty log.
        ''' </summary>
        Public ReadOnly Property LastLogKey As Date
            Get
                Dim timeArray As Date() = Nothing

                With Log
                    ' Make sure there's at least one item in the log.
                    Select Case .Keys.Count
                        Case 0 ' No items in log.
                            Return New Date(1900, 1, 1)
                            ' Assign date far in past.

                        Case Else
                            ' Find the last log entry.
                            Array.Resize(timeArray, .Keys.Count)
                            .Keys.CopyTo(timeArray, 0)

                            Return timeArray(timeArray.Length - 1)
                    End Select
                End With
            End Get
        End Property

        Public Property Name As String
            Get
                Return GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty

                SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Returns the newest entry's text. For example, with entries at 10:00 and 10:05 it returns
        ''' the 10:05 text, and with no entries it returns an empty string.
        ''' </summary>
        Public ReadOnly Property LastLogItem As String
            Get
                Dim key = LastLogKey

                If key.Year <> 1900 Then
                    Return Log(key)
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        ''' <summary>
        ''' Joins the HTML-encoded entries in time order with line breaks. While the step is
        ''' Executing, the newest entry is wrapped in bold.
        ''' </summary>
        Public ReadOnly Property LogHtml As String
            Get
                Dim html As New StringBuilder
                Dim logEntries = Me.Log

                For Each itemKey As Date In logEntries.Keys
                    If html.Length > 0 Then html.Append("<br />")

                    If itemKey = LastLogKey And Me.Status = StepStatus.Executing Then
                        html.AppendFormat("<b>{0}</b>", HttpUtility.HtmlEncode(logEntries.Item(itemKey)))
                    Else
                        html.Append(HttpUtility.HtmlEncode(logEntries.Item(itemKey)))
                    End If
                Next

                Return html.ToString
            End Get
        End Property

        ''' <summary>
        ''' Builds one table row per entry. The first cell holds the encoded message, the second
        ''' holds the UTC key converted to the current time zone, and the third repeats the message.
        ''' While the step is Executing, the newest entry's third cell shows "Current Status" with
        ''' the message in bold italics.
        ''' </summary>
        Public ReadOnly Property LogHtmlWithDate As String
            Get
                Dim html As New StringBuilder

                Dim logEntries = Me.Log
                Dim loopStyle As String = "color: #4d4d4d; background: #d3d3d3;"

                html.Append("<table width=""100%"" border=""0"" cellpadding=""2"" cellspacing=""0"" style=""border-style: solid; border-width: 1px; border-color: gray;"">")

                For Each itemKey As Date In logEntries.Keys
                    If itemKey = LastLogKey And Me.Status = StepStatus.Executing Then
                        html.AppendFormat("<tr><td width=""1%"" style=""{2}"">{0}</td><td width=""1%"" style=""{2}"">{1}</td><td>Current Status: <b><i>{0}</i></b></td></tr>", HttpUtility.HtmlEncode(logEntries.Item(itemKey)), Dates.UniversalTimeToCurrentTimeZone(itemKey), loopStyle)
                    Else
                        html.AppendFormat("<tr><td width=""1%"" style=""{2}"">{0}</td><td width=""1%"" style=""{2}"">{1}</td><td width=""98%"">{0}</td></tr>", HttpUtility.HtmlEncode(logEntries.Item(itemKey)), Dates.UniversalTimeToCurrentTimeZone(itemKey), loopStyle)
                    End If

                    ' Alternates the two row styles, so three entries render grey, white, grey.
                    If loopStyle = "color: #4d4d4d; background: #d3d3d3;" Then
                        loopStyle = "color: #000000; background: #FFFFFF;"
                    Else
                        loopStyle = "color: #4d4d4d; background: #d3d3d3;"
                    End If
                Next

                html.Append("</table>")

                Return html.ToString
            End Get
        End Property

        ''' <summary>
        ''' Uses the same table layout as LogHtmlWithDate but over the DebugLog entries. The bold
        ''' "Current Status" row is chosen by comparing each key with LastLogKey while the step is
        ''' Executing.
        ''' </summary>
        Public ReadOnly Property DebugLogHtmlWithDate As String
            Get
                Dim html As New StringBuilder

                Dim logEntries = Me.DebugLog
                Dim loopStyle As String = "color: #4d4d4d; background: #d3d3d3;"

                html.Append("<table width=""100%"" border=""0"" cellpadding=""2"" cellspacing=""0"" style=""border-style: solid; border-width: 1px; border-color: gray;"">")

                For Each itemKey As Date In logEntries.Keys
                    If itemKey = LastLogKey And Me.Status = StepStatus.Executing Then
                        html.AppendFormat("<tr><td width=""1%"" style=""{2}"">{0}</td><td width=""1%"" style=""{2}"">{1}</td><td>Current Status: <b><i>{0}</i></b></td></tr>", HttpUtility.HtmlEncode(logEntries.Item(itemKey)), Dates.UniversalTimeToCurrentTimeZone(itemKey), loopStyle)
                    Else
                        html.AppendFormat("<tr><td width=""1%"" style=""{2}"">{0}</td><td width=""1%"" style=""{2}"">{1}</td><td width=""98%"">{0}</td></tr>", HttpUtility.HtmlEncode(logEntries.Item(itemKey)), Dates.UniversalTimeToCurrentTimeZone(itemKey), loopStyle)
                    End If

                    If loopStyle = "color: #4d4d4d; background: #d3d3d3;" Then
                        loopStyle = "color: #000000; background: #FFFFFF;"
                    Else
                        loopStyle = "color: #4d4d4d; background: #d3d3d3;"
                    End If
                Next

                html.Append("</table>")

                Return html.ToString
            End Get
        End Property

        ''' <summary>
        ''' Joins the entries with Environment.NewLine. AppendToLog and RewriteLastLogEntry strip
        ''' CR-LF pairs from messages, so a CR-LF in this output separates entries.
        ''' </summary>
        Public ReadOnly Property LogText As String
            Get
                Dim text As New StringBuilder
                Dim logEntries = Me.Log

                For Each itemKey As Date In logEntries.Keys
                    If text.Length > 0 Then text.Append(Environment.NewLine)

                    text.Append(logEntries.Item(itemKey))
                Next

                Return text.ToString
            End Get
        End Property

        ''' <summary>
        ''' Follows the Status pattern: the column is stored as an integer and parsed into
        ''' StepActions, with 0 as the default.
        ''' </summary>
        Public Property OnFailureAction As StepActions
            Get
                Return [Enum].Parse(GetType(StepActions), GetIntegerValue("OnFailureAction", 0).ToString)
            End Get
            Set(ByVal value As StepActions)
                Dim statusInt = CInt(value)

                SetValue("OnFailureAction", statusInt)
            End Set
        End Property

        Public Property OnSuccessAction As StepActions
            Get
                Return [Enum].Parse(GetType(StepActions), GetIntegerValue("OnSuccessAction", 0).ToString)
            End Get
            Set(ByVal value As StepActions)
                Dim statusInt = CInt(value)

                SetValue("OnSuccessAction", statusInt)
            End Set
        End Property

        Public Property MaxRetries() As Integer
            Get
                Return GetIntegerValue("MaxRetries", 0)
            End Get
            Set(ByVal value As Integer)
                SetValue("MaxRetries", value)
            End Set
        End Property

        Public Property RetryInterval() As Integer
            Get
                Return GetIntegerValue("RetryInterval", 0)
            End Get
            Set(ByVal value As Integer)
                SetValue("RetryInterval", value)
            End Set
        End Property

        Public Property RetryCount() As Integer
            Get
                Return GetIntegerValue("RetryCount", 0)
            End Get
            Set(ByVal value As Integer)
                SetValue("RetryCount", value)
            End Set
        End Property

        Public Property Arguments() As String
            Get
                Return GetStringValue("Arguments")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty

                SetValue("Arguments", value)
            End Set
        End Property

        Public Property ReturnValue() As String
            Get
                Return GetStringValue("ReturnValue")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty

                SetValue("ReturnValue", value)
            End Set
        End Property

        ''' <summary>
        ''' The column is written as an Integer and narrowed back to Short on read.
        ''' </summary>
        Public Property Progress As Short
            Get
                Return GetIntegerValue("Progress")
            End Get
            Set(ByVal value As Short)
                SetValue("Progress", CInt(value))
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' A throwaway TaskStep is used only to run the query for every row with the given TaskId.
        ''' If any returned step fails CanRead, the whole call throws SecurityException instead of
        ''' filtering that step out. An empty result passes the check, because All is true for an
        ''' empty sequence.
        ''' </summary>
        Public Shared Function GetTaskSteps(ByVal taskId As Integer) As ObjectList
            Dim where As New WhereList
            where.Add("TaskId", taskId)

            Dim steps As New ObjectList

            Dim step_item = New TaskStep
            Dim tbl = step_item.GetAllRecords(where)
            Dim objectTree = step_item.GetObjectList(tbl)

            ' Validate Item
            If Not System.Linq.Enumerable.All(Of TaskStep)(Linq.Enumerable.Cast(Of TaskStep)(objectTree), Function(item) item.CanRead()) Then
                Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
            End If
            Return objectTree
        End Function

        ''' <summary>
        ''' Empties both logs and saves immediately, so the change is persisted without a separate
        ''' Save call.
        ''' </summary>
        Public Sub ClearLogs()
            SetValue("Log", String.Empty)
            SetValue("DebugLog", String.Empty)

            Save()
        End Sub

        ''' <summary>
        ''' Removes only CR-LF pairs. A lone carriage return or line feed stays in the message.
        ''' </summary>
        Private Function RemoveControlChars(ByVal value As String) As String
            Return value.Replace(ControlChars.NewLine, String.Empty)
        End Function

        ''' <summary>
        ''' Writes every message to DebugLog, and also to Log unless debug is True, then saves the
        ''' row.
        ''' </summary>
        Public Sub AppendToLog(ByVal message As String, ByVal progress As Short, ByVal debug As Boolean)
            message = RemoveControlChars(message)

            ' Keys are UTC. LogHtmlWithDate converts them to the current time zone for display.
            Dim timeStamp As Date = Now.ToUniversalTime
            Dim debugEntries = Me.DebugLog

            ' Moves the timestamp forward 1 ms until it is free, so two calls in the same instant
            ' do not collide. For example, two calls at 12:00:00.000 store keys .000 and .001.
            ' Every Log entry shares its stamp with a DebugLog entry, so a stamp that is free in
            ' DebugLog is also free in Log.
            Do While debugEntries.ContainsKey(timeStamp)
                timeStamp = timeStamp.AddMilliseconds(1)
            Loop

            debugEntries.Add(timeStamp, message)

            SetValue("DebugLog", ObjectXml.DictionaryToXml(debugEntries))

            If Not debug Then
                Dim logEntries = Me.Log

                logEntries.Add(timeStamp, message)

                SetValue("Log", ObjectXml.DictionaryToXml(logEntries))
            End If

            ' A progress value of -1 means "leave progress unchanged".
            If Not (progress = -1) Then
                Me.Progress = progress
            End If

            Save()
        End Sub

        ''' <summary>
        ''' Replaces the text of the newest entry instead of adding one, and keeps its timestamp.
        ''' DebugLog and Log are searched separately, because debug-only appends can make the newest
        ''' DebugLog entry newer than the newest Log entry. An empty log gives an index of -1, so at
        ''' least one entry must already exist.
        ''' </summary>
        Public Sub RewriteLastLogEntry(ByVal message As String, ByVal progress As Short, ByVal debug As Boolean)
            message = RemoveControlChars(message)

            Dim debugEntries As SortedDictionary(Of DateTime, String) = Me.DebugLog
            Dim timeArray As DateTime() = Nothing

            Array.Resize(timeArray, debugEntries.Keys.Count)
            debugEntries.Keys.CopyTo(timeArray, 0)

            Dim timeStamp = timeArray(timeArray.Length - 1)

            debugEntries.Item(timeStamp) = message

            SetValue("DebugLog", ObjectXml.DictionaryToXml(debugEntries))

            If Not debug Then
                Dim logEntries As SortedDictionary(Of DateTime, String) = Me.Log

                ' Reuses the same array, resized to the Log key count, before reading its last
                ' element.
                Array.Resize(timeArray, logEntries.Keys.Count)
                logEntries.Keys.CopyTo(timeArray, 0)

                timeStamp = timeArray(timeArray.Length - 1)

                logEntries.Item(timeStamp) = message

                SetValue("Log", ObjectXml.DictionaryToXml(logEntries))
            End If

            If Not (progress = -1) Then
                Me.Progress = progress
            End If

            Save()
        End Sub

        ''' <summary>
        ''' For API requests, reading depends only on the object hierarchy of the user who created
        ''' the step. Other requests use the base rule.
        ''' </summary>
        Public Overrides Function CanRead() As Boolean
            If SolneZa.SDK.Utility.IsApiRequest Then
                Return SolneZa.SDK.Security.SecurityManager.CheckObjectHierarchyForCurrentUser(MyBase.CreatedBy)
            Else
                Return MyBase.CanRead
            End If
        End Function

        ''' <summary>
        ''' API requests can never save a step, so through the API a step is read-only. CanDelete
        ''' applies the same rule.
        ''' </summary>
        Public Overrides Function CanSave() As Boolean
            If SolneZa.SDK.Utility.IsApiRequest Then
                Return False
            Else
                Return MyBase.CanSave
            End If
        End Function
        Public Overrides Function CanDelete() As Boolean
            If SolneZa.SDK.Utility.IsApiRequest Then
                Return False
            Else
                Return MyBase.CanDelete
            End If
        End Function

        ''' <summary>
        ''' Both key parts must be positive. The -1 defaults from the parameterless constructor
        ''' therefore fail here.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Validate the key values.
            If TaskId <= 0 Then
                Throw New ArgumentOutOfRangeException("TaskId", "Error_Task_Required")
            End If

            If StepId <= 0 Then
                Throw New ArgumentOutOfRangeException("StepId", "Error_Step_Required")
            End If
        End Sub

        ''' <summary>
        ''' A step needs a non-empty ModuleId and a positive ProcessId. Other columns, such as the
        ''' retry settings, are not checked.
        ''' </summary>
        Protected Overrides Sub ValidateDataFields()
            ' Validate the data values.
            If String.IsNullOrEmpty(ModuleId) Then
                Throw New ArgumentOutOfRangeException("ModuleId", "Error_Module_Required")
            End If

            If ProcessId <= 0 Then
                Throw New ArgumentOutOfRangeException("ProcessId", "Error_Process_Required")
            End If
        End Sub

#End Region

    End Class
End Namespace
