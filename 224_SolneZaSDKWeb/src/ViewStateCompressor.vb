Imports System.IO.Compression
Imports System.Web.UI

Public Class ViewStateCompressor
    Inherits System.Web.UI.PageStatePersister

    Private m_StateFormatter As LosFormatter

    Public Sub New(ByVal page As System.Web.UI.Page)
        MyBase.New(page)
    End Sub

    Protected ReadOnly Property StateFormatter() As System.Web.UI.LosFormatter
        Get
            If Me.m_StateFormatter Is Nothing Then
                Me.m_StateFormatter = New System.Web.UI.LosFormatter(True, String.Empty)
            End If

            Return Me.m_StateFormatter
        End Get
    End Property

    Public Overrides Sub Load()
        Dim compressedView As Byte() = Convert.FromBase64String(Me.Page.Request.Form("__Compressed_VIEWSTATE"))

        ' Copy the compressed __VIEWSTATE to a memory stream.
        Dim originalStream As New IO.MemoryStream
        originalStream.Write(compressedView, 0, compressedView.Length)
        originalStream.Position = 0

        ' Uncompress the view state content using gzip
        Dim zipStream As New GZipStream(originalStream, CompressionMode.Decompress, True)
        Dim uncompressed As New IO.MemoryStream
        Dim myByte(64) As Byte
        Dim bytesSize As Integer = -1

        bytesSize = zipStream.Read(myByte, 0, myByte.Length)
        Do While bytesSize > 0
            uncompressed.Write(myByte, 0, bytesSize)
            bytesSize = zipStream.Read(myByte, 0, myByte.Length)
        Loop

        zipStream.Close()
        zipStream.Dispose()

        ' Get the uncompressed __VIEWSTATE data, and use the 
        ' LosFormatter to retrieve its expected object state.
        Dim statePair As Pair = DirectCast(Me.StateFormatter.Deserialize(Convert.ToBase64String(uncompressed.ToArray())), Pair)

        ' Set the __VIEWSTATE and __CONTROLSTATE values later retrieved
        ' by the Page framework.
        Me.ViewState = statePair.First
        Me.ControlState = statePair.Second
    End Sub

    Public Overrides Sub Save()
        ' Serialize the view state content using a LosFormatter
        Dim writer As New IO.StringWriter()
        Me.StateFormatter.Serialize(writer, New System.Web.UI.Pair(Me.ViewState, Me.ControlState))
        Dim compressStream As Byte() = Convert.FromBase64String(writer.ToString())

        ' Compress it using Gzip, which compressed content can then be 
        ' stored using state management of your choice.
        Dim memStream As New IO.MemoryStream()
        Dim zipStream As New GZipStream(memStream, CompressionMode.Compress, True)
        zipStream.Write(compressStream, 0, compressStream.Length)
        zipStream.Close()
        zipStream.Dispose()

        ' Store the compressed view state data.
        Me.Page.ClientScript.RegisterHiddenField("__Compressed_VIEWSTATE", Convert.ToBase64String(memStream.ToArray()))

    End Sub

End Class
