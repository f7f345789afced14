Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

' Data types of the Firewall service that its proxy passes and returns, written as wsdl.exe
' generates them: public properties over backing fields, XmlType in the service's namespace.
Namespace Firewall

    ''' <summary>
    ''' Protocol of a uPnP port mapping (SolneZa.SDK.Misc.uPnP.IpProtocol on the service side).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gamepanel.example/Monitor/Standard/Firewall")>  _
    Public Enum IpProtocol
        
        '''<remarks/>
        TCP
        
        '''<remarks/>
        UDP
    End Enum

End Namespace
