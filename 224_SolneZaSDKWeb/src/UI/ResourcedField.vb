' An attribute allowed only on fields, carrying one Boolean fixed at construction and exposed
' read-only through LoadResource.
Imports System.ComponentModel

Namespace UI
    
    <System.AttributeUsage(AttributeTargets.Field)>
    Public Class ResourcedField
        Inherits Attribute
        
        Private ReadOnly _loadResource As Boolean = False
        
        Public Sub New(load As Boolean)
            _loadResource = load
        End Sub
        
        Public ReadOnly Property LoadResource() As Boolean
            Get
                Return _loadResource
            End Get
        End Property
    End Class
    
End Namespace
