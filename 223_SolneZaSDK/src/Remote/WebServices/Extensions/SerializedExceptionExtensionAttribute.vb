Imports System
Imports System.Web.Services.Protocols

Namespace Remote.WebServices.Extensions
    ''' <summary>
    ''' Attribute used to activate a SerializedExceptionExtension extension on a client or server
    ''' </summary>
    <AttributeUsage(System.AttributeTargets.Method)> _
    Public Class SerializedExceptionExtensionAttribute
        Inherits SoapExtensionAttribute

        ''' <summary>
        ''' The SOAP runtime reads ExtensionType to decide which extension class to create for a web
        ''' method marked with this attribute.
        ''' </summary>
        Public Overrides ReadOnly Property ExtensionType() As System.Type
            Get
                Return GetType(SerializedExceptionExtension)
            End Get
        End Property

        ''' <summary>
        ''' Priority is always 0 because the setter ignores the value assigned to it, so callers
        ''' cannot change where this extension runs among other attribute-based extensions.
        ''' </summary>
        Public Overrides Property Priority() As Integer
            Get
                Return 0
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property
    End Class
End Namespace
