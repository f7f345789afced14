Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Adds a markup's parsed children to a control of the compiled classes built from markup: a
    ''' string is the markup's literal text, anything else a control.
    ''' </summary>
    Friend Module MarkupTree

        Friend Sub AddParsed(parent As Control, ParamArray items() As Object)
            Dim parser As IParserAccessor = parent
            For Each item As Object In items
                If TypeOf item Is String Then
                    parser.AddParsedSubObject(New LiteralControl(CStr(item)))
                Else
                    parser.AddParsedSubObject(CType(item, Control))
                End If
            Next
        End Sub

    End Module
End Namespace
