Imports System.Net

Namespace Steam

    ''' <summary>
    ''' Reads Steam Workshop details from the Steam Web API (ISteamRemoteStorage, no key needed)
    ''' and returns the JSON text as the API sends it: {"response":{"publishedfiledetails":[…]}}
    ''' and {"response":{"collectiondetails":[{…,"children":[…]}]}}.
    ''' </summary>
    Public NotInheritable Class WorkshopBrowser

        ''' <summary>Base address of the Steam Web API (tests point it at this machine).</summary>
        Friend Shared ApiBaseUrl As String = "https://api.steampowered.com/"

        Private Sub New()
        End Sub

        Public Shared Function GetFileDetails(fileId As ULong) As String
            Return Post("ISteamRemoteStorage/GetPublishedFileDetails/v1/", "itemcount=1&publishedfileids[0]=" & fileId.ToString())
        End Function

        Public Shared Function GetCollectionDetails(collectionId As ULong) As String
            Return Post("ISteamRemoteStorage/GetCollectionDetails/v1/", "collectioncount=1&publishedfileids[0]=" & collectionId.ToString())
        End Function

        Private Shared Function Post(method As String, form As String) As String
            Using client As New WebClient()
                client.Encoding = Encoding.UTF8
                client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Return client.UploadString(ApiBaseUrl & method, "POST", form)
            End Using
        End Function

    End Class

    ''' <summary>One Workshop item as the workshop pages show it.</summary>
    Public Class WorkshopItem
        Public Property FileId As ULong
        Public Property Title As String
        Public Property Url As String
        Public Property PreviewImage As String
        Public Property RatingImage As String
        Public Property Author As String
        Public Property AuthorUrl As String
        Public Property Installed As Boolean
        Public Property UpdateAvailable As Boolean
    End Class

End Namespace
