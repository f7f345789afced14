' Narrows the base default variable lookup by variable type as well as by source. Each source
' argument may carry type numbers after pipes, such as "gsp_Servers|2|3": the text before the
' first pipe becomes the source name and the numbers its type list. One query fetches rows whose
' Source is among the bare names. A row is then dropped when its source has a non-empty type list
' and Array.IndexOf finds no match for its VariableType there. A source given without numbers
' keeps all its rows.
Imports SolneZa.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Interfaces.Database

Namespace Objects
    Public Class DefaultGameVariable
        Inherits DefaultVariable

        Public Overloads ReadOnly Property VariableType As DefaultGameVariableType
            Get
                Return [Enum].Parse(GetType(DefaultGameVariableType), GetIntegerValue("VariableType", 1).ToString())
            End Get
        End Property

        Public Shared Shadows Function GetDefaultVariables(ParamArray sources As String()) As ObjectList

            Dim validSources As New Dictionary(Of String, Integer())

            ' The lists passed in support adding VariableType numbers to it.
            ' For example: gsp_Servers would return only default gsp_ServerVariables that are tied to the server... as an example.
            For j As Integer = 0 To sources.Length - 1
                Dim strSource As String() = sources(j).Split("|"c)

                ' The caller's array is overwritten in place with the bare names.
                sources(j) = strSource(0)

                Dim varTypes As Integer() = Nothing
                Array.Resize(varTypes, strSource.Length - 1)

                For i As Integer = 1 To strSource.Length - 1
                    varTypes(i - 1) = CInt(strSource(i))
                Next

                ' Passing the same source name twice makes Dictionary.Add throw.
                validSources.Add(sources(j), varTypes)
            Next

            Dim defVar As New DefaultGameVariable()
            Dim filter As New WhereList
            filter.Add("Source", ColumnOperator.In, sources)

            Dim objList = defVar.GetObjectList(filter)

            ' Remove the invalid sources/VariableTypes
            For i As Integer = objList.Count - 1 To 0 Step -1
                Dim item As DefaultGameVariable = objList(i)
                If validSources.ContainsKey(item.Source) AndAlso validSources(item.Source).Length > 0 _
                    AndAlso Array.IndexOf(validSources(item.Source), item.VariableType) = -1 Then
                    objList.RemoveAt(i)
                End If
            Next

            Return objList
        End Function

    End Class
End Namespace
