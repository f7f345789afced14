' Provides a factory whose shared method creates a new mail templates page and returns it as
' Object; the private constructor prevents creating the factory itself.
Imports System.Web.Caching
Imports System.Web.HttpUtility
Imports System.Web.UI.WebControls
Imports SolneZa.SDK
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Extensions
Imports System.Web.UI
Imports SolneZa.Interface.Common

Namespace __ASP
    Friend Class FastObjectFactory_app_web_mailtemplates_aspx_6f459716
	
	    Private Sub New()
	    End Sub

        Public Shared Function Create_ASP_interface_base_mailtemplates_aspx() As Object
            Dim obj As Object = New ASP.interface_base_mailtemplates_aspx
            Return obj
        End Function
    End Class
End Namespace
