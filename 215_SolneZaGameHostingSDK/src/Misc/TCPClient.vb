Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.SolneZa.SDK.Misc

    ''' <summary>
    ''' Line-based text client over TCP (UTF-8), used by the telnet-style RCON and query protocols.
    ''' Reads that time out give Nothing instead of throwing.
    ''' </summary>
    Public Class TCPClient

        Private _client As System.Net.Sockets.TcpClient
        Private _reader As StreamReader
        Private _writer As StreamWriter
        Private _readTimeout As Integer

        ''' <summary>
        ''' Milliseconds a read waits for data; 0 waits without limit.
        ''' </summary>
        Public Property ReadTimeout As Integer
            Get
                Return _readTimeout
            End Get
            Set(value As Integer)
                _readTimeout = value
                If _client IsNot Nothing Then _client.ReceiveTimeout = value
            End Set
        End Property

        Public Sub Connect(hostname As String, port As Integer)
            _client = New System.Net.Sockets.TcpClient()
            _client.ReceiveTimeout = _readTimeout
            _client.Connect(hostname, port)
            Dim stream As NetworkStream = _client.GetStream()
            _reader = New StreamReader(stream, New UTF8Encoding(False))
            _writer = New StreamWriter(stream, New UTF8Encoding(False)) With {.NewLine = vbLf, .AutoFlush = True}
        End Sub

        Public Sub WriteLine(text As String)
            _writer.WriteLine(text)
        End Sub

        ''' <summary>
        ''' The next line without its end; Nothing when the stream ends or the read times out.
        ''' </summary>
        Public Function ReadLine() As String
            Try
                Return _reader.ReadLine()
            Catch ex As IOException
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Reads up to count characters into buffer at index; 0 when nothing came in time.
        ''' </summary>
        Public Function Read(buffer As Char(), index As Integer, count As Integer) As Integer
            Try
                Return _reader.Read(buffer, index, count)
            Catch ex As IOException
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Everything until the other side closes the connection (or a read times out).
        ''' </summary>
        Public Function ReadToEnd() As String
            Dim text As New StringBuilder()
            Dim buffer(4095) As Char
            Dim count As Integer = Read(buffer, 0, buffer.Length)
            While count > 0
                text.Append(buffer, 0, count)
                count = Read(buffer, 0, buffer.Length)
            End While
            Return text.ToString()
        End Function

        ''' <summary>
        ''' Reads until the text read matches the pattern. Returns the lines before the match;
        ''' received gets all text read, the match included. If the stream ends or a read times out
        ''' first, the lines read so far are returned.
        ''' </summary>
        Public Function ReadUntilRegEx(pattern As String, ByRef received As String) As String()
            Dim regex As New Regex(pattern)
            Dim text As New StringBuilder()
            Dim buffer(0) As Char
            Dim match As Match = Nothing
            Do
                If Read(buffer, 0, 1) = 0 Then Exit Do
                text.Append(buffer(0))
                match = regex.Match(text.ToString())
            Loop Until match.Success
            received = text.ToString()
            Dim before As String = If(match IsNot Nothing AndAlso match.Success, received.Substring(0, match.Index), received)
            ' Lines may end in LF, CR LF or LF CR (TeamSpeak 3); empty lines are dropped.
            Return before.Split(ControlChars.Lf).Select(Function(line) line.Trim(ControlChars.Cr)).Where(Function(line) line.Length > 0).ToArray()
        End Function

        Public Sub Close()
            If _client IsNot Nothing Then _client.Close()
        End Sub

    End Class

End Namespace
