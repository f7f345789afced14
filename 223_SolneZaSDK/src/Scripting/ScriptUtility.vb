Imports System.Collections.Generic
Imports System.IO
Imports SolneZa.Interfaces
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Database
Namespace Scripting
    Public Class ScriptUtility
        ''' <summary>
        ''' Default variables cached per type name. ProcessDynamicValues fills the cache lazily, and
        ''' entries are kept for the life of the instance.
        ''' </summary>
        Private m_dvDefaultVariables As New Dictionary(Of String, ObjectList)
        ''' <summary>
        ''' A single manager runs every script from this utility, so variables added through
        ''' AddObject are visible to all of them.
        ''' </summary>
        Private m_sem As ScriptEngineManager = New ScriptEngineManager()
        Private m_objs As ObjectList
        ''' <summary>
        ''' Once set to False, either through the property or by the settings flag in
        ''' ProcessDynamicValues, it stays False for later calls on this instance.
        ''' </summary>
        Private m_executeScripts As Boolean = True
        ''' <summary>
        ''' Each object becomes a script variable named by a fixed prefix plus its type name, so for
        ''' two objects of the same type the later one wins. The list itself is kept and extended by
        ''' AddObject.
        ''' </summary>
        Public Sub New(ByVal objects As ObjectList)
            m_objs = objects
            For Each obj As ObjectBase In objects
                m_sem.AddVariable(A.a(392251757) & obj.GetType.Name, CObj(obj))
            Next
        End Sub

        ''' <summary>
        ''' Setting False disables script-valued defaults, embedded scripts and final-result
        ''' execution.
        ''' </summary>
        Public WriteOnly Property ExecuteScripts() As Boolean
            Set(value As Boolean)
                m_executeScripts = value
            End Set
        End Property

        Public Sub AddObject(ByVal obj As ObjectBase)
            AddObject(A.a(392251757) & obj.GetType.Name, obj)
        End Sub

        ''' <summary>
        ''' Registers the object as a variable and also adds it to m_objs, so its properties take
        ''' part in placeholder replacement. Adding the same object twice lists it twice.
        ''' </summary>
        Public Sub AddObject(ByVal name As String, ByVal obj As ObjectBase)
            m_sem.AddVariable(name, CObj(obj))
            m_objs.Add(obj)
        End Sub

        ''' <summary>
        ''' Adds a script variable only. The object is not added to m_objs and takes no part in
        ''' placeholder replacement.
        ''' </summary>
        Public Sub AddObject(ByVal name As String, ByVal obj As Object)
            m_sem.AddVariable(name, obj)
        End Sub

        Public ReadOnly Property ScriptEngineManager() As ScriptEngineManager
            Get
                Return m_sem
            End Get
        End Property

        Public Function ProcessDynamicValues(ByVal customVariables As ObjectList, ByVal customvalues As XmlField, ByVal input As String, ByVal executeEmbeddedScripts As Boolean) As Object
            Return ProcessDynamicValues(customVariables, customvalues, input, False, executeEmbeddedScripts, False)
        End Function

        Public Function ProcessDynamicValues(ByVal customVariables As ObjectList, ByVal customvalues As XmlField, ByVal input As String, ByVal executeFinalResult As Boolean, ByVal executeEmbeddedScripts As Boolean) As Object
            Return ProcessDynamicValues(customVariables, customvalues, input, executeFinalResult, executeEmbeddedScripts, False)
        End Function

        ''' <summary>
        ''' Fills the placeholders found in input, in this order: object properties, custom
        ''' variables, plain defaults, script-valued defaults, embedded scripts, then customvalues.
        ''' It can then run the rendered text as one script and return that script's result.
        ''' </summary>
        Private Function ProcessDynamicValues(ByVal customVariables As ObjectList, ByVal customvalues As XmlField, ByVal input As String, ByVal executeFinalResult As Boolean, ByVal executeEmbeddedScripts As Boolean, ByVal ignoreScriptErrors As Boolean) As Object
            ' The settings flag disables both script kinds. Clearing m_executeScripts also affects
            ' every later call on this instance.
            If File.Exists(A.a(392274294)) Then
                Dim setting As New XmlField()
                setting.LoadFromFile(A.a(392274294))
                If CBool(setting.GetValue(A.a(392245767), False)) = True Then
                    m_executeScripts = False
                    executeEmbeddedScripts = False
                End If
            End If
            ' The parser lists the placeholders in input. The stages below set their values, and
            ' GetOutput renders the result.
            Dim input_parser As New InputParser(input, False)
            ' Each stage runs only when the parser found placeholders of its kind, which skips
            ' per-object work otherwise.
            If input_parser.ObjectProperties.Length > 0 Then
                For Each obj As ObjectBase In m_objs
                    obj.ReplacePropertyValues(input_parser)
                Next
            End If
            If input_parser.CustomVariables.Length > 0 Then
                For Each obj As ObjectBase In m_objs
                    obj.ReplaceCustomVariables(customVariables, customvalues, input_parser)
                Next
            End If
            If input_parser.Variables.Length > 0 Then
                For Each obj As ObjectBase In m_objs
                    ' Defaults are fetched by full type name but cached under the short name, once
                    ' per type.
                    If m_dvDefaultVariables.ContainsKey(obj.GetType.Name) = False Then m_dvDefaultVariables.Add(obj.GetType.Name, DefaultVariable.GetDefaultVariables(New String() {obj.GetType.ToString}))
                    For Each dv As DefaultVariable In m_dvDefaultVariables(obj.GetType.Name)
                        ' Only non-script defaults are applied here. Script-valued ones run in the
                        ' next block, and only when scripting is enabled.
                        If Array.IndexOf(input_parser.Variables, dv.Name) <> -1 AndAlso dv.DefaultValueIsScript = False Then
                            input_parser.SetVariableValue(dv.Name, dv.DefaultValue)
                        End If
                    Next
                Next
            End If
            If m_executeScripts = True Then
                If input_parser.Variables.Length > 0 Then
                    For Each obj As ObjectBase In m_objs
                        ' Relies on the cache filled by the block above, which runs under the same
                        ' Variables condition.
                        If m_dvDefaultVariables.ContainsKey(obj.GetType.Name) = True Then
                            For Each dv As DefaultVariable In m_dvDefaultVariables(obj.GetType.Name)
                                If Array.IndexOf(input_parser.Variables, dv.Name) <> -1 AndAlso dv.DefaultValueIsScript = True Then
                                    Try
                                        ' If a default value contains a script block, that block's
                                        ' engine name and body are used. Otherwise the whole value
                                        ' runs in the fallback engine.
                                        Dim script_parser As New InputParser(dv.DefaultValue)
                                        If script_parser.Scripts.Length > 0 Then
                                            m_sem.SetScript(script_parser.Scripts(0).Key, script_parser.Scripts(0).Value, Nothing)
                                        Else
                                            m_sem.SetScript(A.a(392252847), dv.DefaultValue, Nothing)
                                        End If
                                        m_sem.Execute()
                                        ' The result is read back from a fixed variable name. A
                                        ' failure is logged, and that placeholder is not set by
                                        ' this stage.
                                        input_parser.SetVariableValue(dv.Name, CStr(m_sem.GetVariable(A.a(392252685))))
                                    Catch ex As Exception
                                        LogManager.WriteError(ex)
                                    End Try
                                End If
                            Next
                        End If
                    Next
                End If
                ' Each embedded script is either run, with its result substituted, or replaced by
                ' a fixed text when embedded execution is off.
                For Each dic_scripts As KeyValuePair(Of String, String) In input_parser.Scripts
                    Try
                        If executeEmbeddedScripts = True Then
                            ' A fixed substring is removed from the body before it runs.
                            m_sem.SetScript(dic_scripts.Key, dic_scripts.Value.Replace(A.a(392281818), String.Empty), Nothing)
                            m_sem.Execute()
                            input_parser.SetScriptValue(dic_scripts.Value, CStr(m_sem.GetVariable(A.a(392252685))))
                        Else
                            input_parser.SetScriptValue(dic_scripts.Value, A.a(392245681))
                        End If
                    Catch ex As Exception
                        ' With ignoreScriptErrors, the failure is reported through
                        ' MessageNotification and the loop goes on. Otherwise it is wrapped and
                        ' thrown, which ends processing.
                        If ignoreScriptErrors = True Then
                            RaiseEvent MessageNotification(Me, New LogEventArgs(Resources.Scripting.ScriptUtility.DebugMessage_ErrorExecutingScript2Format(dic_scripts.Value, ex.ToString), True))
                        Else
                            Throw New Exception(Resources.Scripting.ScriptUtility.Message_ErrorExecutingScriptFormat(dic_scripts.Value), ex)
                        End If
                    End Try
                Next
            End If
            ' Keys in customvalues that match a found variable are set last, using each value's
            ' ToString.
            If Not customvalues Is Nothing Then
                For Each varsName As String In customvalues.Keys
                    If Array.IndexOf(input_parser.Variables, varsName) <> -1 Then input_parser.SetVariableValue(varsName, customvalues(varsName).ToString)
                Next
            End If
            ' Needs both the argument and the instance switch. The rendered text runs in the
            ' fallback engine, and its return variable becomes the result, with Nothing turned
            ' into an empty string.
            If executeFinalResult = True And m_executeScripts = True Then
                Dim script As String = input_parser.GetOutput()
                Try
                    m_sem.SetScript(A.a(392252847), script, Nothing)
                    m_sem.Execute()
                    Dim output As String = CStr(m_sem.GetVariable(A.a(392252685)))
                    If output Is Nothing Then output = String.Empty
                    Return output
                Catch ex As Exception
                    If ignoreScriptErrors = True Then
                        RaiseEvent MessageNotification(Me, New LogEventArgs(Resources.Scripting.ScriptUtility.DebugMessage_ErrorExecutingScript2Format(script, ex.ToString), True))
                    Else
                        Throw New Exception(Resources.Scripting.ScriptUtility.Message_ErrorExecutingScriptFormat(script), ex)
                    End If
                End Try
            Else
                Return input_parser.GetOutput
            End If
            ' Reached only when final execution fails with errors ignored, so the caller gets
            ' Nothing.
            Return Nothing
        End Function

        Public Function ProcessDynamicMailTemplate(ByVal companyInfo As CompanyInfo, ByVal mailTemplate As MailTemplate, ByVal executeEmbeddedScripts As Boolean) As MailMessage
            ' Uses empty custom lists, no final execution, and rethrows script errors.
            Return ProcessDynamicMailTemplate(companyInfo, New ObjectList(), New XmlField(), mailTemplate, False, executeEmbeddedScripts, False)
        End Function

        Public Function ProcessDynamicMailTemplate(ByVal companyInfo As CompanyInfo, ByVal customVariables As ObjectList, ByVal customvalues As XmlField, ByVal mailTemplate As MailTemplate, ByVal executeEmbeddedScripts As Boolean) As MailMessage
            Return ProcessDynamicMailTemplate(companyInfo, customVariables, customvalues, mailTemplate, False, executeEmbeddedScripts, False)
        End Function

        ''' <summary>
        ''' Runs the subject, HTML body and text body through separate ProcessDynamicValues passes
        ''' that share the same objects and custom values. The template's configuration is applied
        ''' last.
        ''' </summary>
        Public Function ProcessDynamicMailTemplate(ByVal companyInfo As CompanyInfo, ByVal customVariables As ObjectList, ByVal customvalues As XmlField, ByVal mailTemplate As MailTemplate, ByVal executeFinalResult As Boolean, ByVal executeEmbeddedScripts As Boolean, ByVal ignoreScriptErrors As Boolean) As MailMessage
            If File.Exists(A.a(392274294)) Then
                Dim setting As New XmlField()
                setting.LoadFromFile(A.a(392274294))
                If CBool(setting.GetValue(A.a(392245767), False)) = True Then
                    m_executeScripts = False
                    executeEmbeddedScripts = False
                End If
            End If
            ' Embedded scripts stay enabled only when no company info is given or its UserId is 1.
            If Not companyInfo Is Nothing AndAlso companyInfo.UserId <> 1 Then executeEmbeddedScripts = False
            Dim mail_message As MailMessage = New MailMessage()

            If customVariables Is Nothing Then customVariables = New ObjectList

            ' Adds companyInfo to m_objs and to the manager's variables, so each call on the same
            ' instance adds it to the list again.
            If Not companyInfo Is Nothing Then AddObject(companyInfo)

            ' Each part is processed in its own pass, so a script that appears in several parts
            ' runs once per part.
            Dim subject As String = CStr(ProcessDynamicValues(customVariables, customvalues, mailTemplate.Subject, executeFinalResult, executeEmbeddedScripts, ignoreScriptErrors))
            Dim htmlBody As String = CStr(ProcessDynamicValues(customVariables, customvalues, mailTemplate.HtmlBody, executeFinalResult, executeEmbeddedScripts, ignoreScriptErrors))
            Dim textBody As String = CStr(ProcessDynamicValues(customVariables, customvalues, mailTemplate.TextBody, executeFinalResult, executeEmbeddedScripts, ignoreScriptErrors))

            mail_message.Subject = subject
            mail_message.TextBody = textBody
            mail_message.HtmlBody = htmlBody
            mail_message.LoadMailTemplateConfig(mailTemplate)

            Return mail_message
        End Function

        ''' <summary>
        ''' Raised only when ignoreScriptErrors is true and a script fails.
        ''' </summary>
        Public Event MessageNotification(ByVal sender As Object, ByVal e As LogEventArgs)


        ''' <summary>Runs a program (e.g. SteamCMD with a script) in a folder, waits for it and returns its exit code.</summary>
        Public Function ExecuteScript(ByVal fileName As String, ByVal workingDirectory As String, ByVal arguments As String) As Integer
            ' With UseShellExecute off, fileName is started directly as an executable in the given
            ' directory. The caller is blocked until the process exits, with no timeout.
            Dim info As New ProcessStartInfo(fileName, arguments) With {.WorkingDirectory = workingDirectory, .UseShellExecute = False}
            Using scriptProcess As Process = Process.Start(info)
                scriptProcess.WaitForExit()
                Return scriptProcess.ExitCode
            End Using
        End Function
    End Class
End Namespace
