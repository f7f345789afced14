Imports System.Net
Imports System.Net.Sockets

Namespace QueryProtocols

    Public Class BungeeCord

        Inherits MinecraftBase

        Protected Overrides Function TelnetQuery(ByVal ipAddress As String, ByVal port As Integer) As MinecraftResults
            Dim pingData As Byte() = {&HFE, &H1, &HFA}
            Dim response As Byte() = New Byte(1024) {}

            ' Connect to the server so we can request it's status
            Using client As New Sockets.TcpClient(ipAddress, port)
                client.ReceiveTimeout = 3000
                client.SendTimeout = 3000
                client.NoDelay = True

                Dim len As Integer

                ' Keep the stream in scope for only as long as necessary
                Using ns As NetworkStream = client.GetStream
                    ' Ping the server
                    ns.Write(pingData, 0, pingData.Length)
                    ns.Flush()

                    ' Get our response
                    len = ns.Read(response, 0, response.Length)
                End Using

                client.Close()

                ' Ensure the response is not empty, indicating a proper response
                If len = 0 Then
                    Throw New Exception(My.Resources.BungeeServerEmpty)
                End If
                ' Ensure the response is not 0, indicating the server is full
                If response(0) = 0 Then
                    Return New MinecraftResults With {.MOTD = String.Empty, .NumPlayers = 0, .MaxPLayers = 0}
                End If
                ' Ensure the response starts with 255, indicating a proper response from the server
                If response(0) <> 255 Then
                    Throw New Exception(String.Format(My.Resources.BungeeServerError_FirstByteAddressedWithoutServerError, response(0)))
                End If

            End Using

            ' Convert the reply from bytes to string
            Dim rawContent As String = (System.Text.Encoding.Unicode.GetString(response)).Substring(2)
            Dim content As String = rawContent.Replace(String.Concat(ChrW(0)), "")

            ' Server replies with server info service seperated by '§' char which can be used to seperate the values
            Dim infoArr() As String = content.Split("§"c)

            ' Now check for servers that do not respond with the "SECTION CHAR" like "Glowstoneice server"
            If infoArr.Length >= 3 And Not content.StartsWith("§") Then
                Try
                    Return ParseNormalStream(infoArr)
                Catch
                    Return ParseInitialStream(rawContent, infoArr)
                End Try
            Else
                Try
                    Return ParseInitialStream(rawContent, infoArr)
                Catch
                    Return ParseNormalStream(infoArr)
                End Try
            End If

        End Function

        Private Function ParseNormalStream(infoArr() As String) As MinecraftResults
            Dim q As MinecraftResults = Nothing

            Dim i As Integer
            Dim maxplayers As String = String.Empty
            Dim numPlayers As String = String.Empty

            'get the players from the stream
            For Each c As Char In infoArr(infoArr.Length - 2)
                If IsNumeric(c) Then numPlayers += c
            Next

            For Each c As Char In infoArr(infoArr.Length - 1)
                If IsNumeric(c) Then maxplayers += c
            Next

            Dim tmpMOTD As String = String.Empty
            For i = 0 To infoArr.Length - 3
                tmpMOTD &= infoArr(i) & CStr(IIf(i = infoArr.Length - 3, String.Empty, "§"))
            Next

            With q
                .MOTD = tmpMOTD
                .NumPlayers = numPlayers
                .MaxPLayers = maxplayers
            End With

            Return q
        End Function

        Private Function ParseInitialStream(content As String, infoArr() As String) As MinecraftResults
            Dim q As MinecraftResults = Nothing

            infoArr = content.Substring(3).Split(CChar(Chr(0)))

            Dim packetType As String = infoArr(0)
            Dim packetId As String = infoArr(1)
            With q
                .MOTD = infoArr(2)
                .NumPlayers = CInt(infoArr(3))
                .MaxPLayers = CInt(infoArr(4))
            End With

            Return q
        End Function

    End Class

End Namespace
