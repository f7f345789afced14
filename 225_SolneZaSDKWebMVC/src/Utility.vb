Imports System.Web
Imports System.Web.Security

''' <summary>
''' The web helpers of SolneZa.SDK.Web.Utility for the MVC pages, and the protection of values
''' (e.g. file paths) that travel through the browser.
''' </summary>
Public Class Utility
    Inherits Global.SolneZa.SDK.Web.Utility

    Private Const ProtectionPurpose As String = "SolneZa.SDK.Web.MVC.Utility"

    ''' <summary>
    ''' Encrypts and signs a text with the site's machine key; the result is URL safe.
    ''' </summary>
    Public Shared Function EncryptWithMachineKey(value As String) As String
        Return HttpServerUtility.UrlTokenEncode(MachineKey.Protect(Text.Encoding.UTF8.GetBytes(value), ProtectionPurpose))
    End Function

    ''' <summary>
    ''' Returns the text that EncryptWithMachineKey protected; throws if it was altered.
    ''' </summary>
    Public Shared Function DecryptWithMachineKey(value As String) As String
        Return Text.Encoding.UTF8.GetString(MachineKey.Unprotect(HttpServerUtility.UrlTokenDecode(value), ProtectionPurpose))
    End Function

End Class
