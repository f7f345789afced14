''' <summary>
''' Names of the application settings SqLiteManager reads its connection from: the connection
''' string and whether it is encrypted (the same keys MySqlConnectorManager reads).
''' </summary>
Friend NotInheritable Class DatabaseSettingName
    Public Const ConnectionString As String = "ConnectionString"
    Public Const IsEncrypted As String = "IsEncrypted"
End Class
