''' <summary>
''' The FTP server's TLS setting ("use_tls"). ServiceV2 hands the stored value to the server as its
''' TLS mode, so each value equals the server's mode of the same meaning: no TLS, or TLS that the
''' client asks for with AUTH TLS.
''' </summary>
Public Enum SecureFtpMode
    None = 0
    Tls = 1
End Enum
