Namespace ASP
    ' The page-inspector helpers of this compiled class, in the form the other compiled classes
    ' declare them: the other parts of the class call them, and no part declared them.
    Partial Public Class interface_base_usercontrols_virtualfilesystem_ascx

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim asm = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If asm IsNot Nothing Then
                Return asm.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        Private Sub __PageInspector_SetTraceData(ByVal ParamArray parameters() As Object)
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

        Private Sub __PageInspector_BeginRenderTracing(ByVal ParamArray parameters() As Object)
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        Private Sub __PageInspector_EndRenderTracing(ByVal ParamArray parameters() As Object)
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

    End Class
End Namespace
