Partial Public Class StreamFile
End Class
