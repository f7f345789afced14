Namespace TeamSpeak
#Region "Class: TSException"
    ''' <summary>
    ''' Represents a TeamSpeak Exception
    ''' </summary>
    Public Class TeamSpeakException
        Inherits Exception
        Private _errorId As Integer

        ''' <summary>
        ''' Creates a new TeamSpeakException
        ''' </summary>
        ''' <param name="errorId">Error ID of the exception</param>
        ''' <param name="msg">Error message</param>
        Sub New(errorId As Integer, msg As String)
            MyBase.New(String.Format("TS3 Error #{0}: {1}", errorId, msg))
            _errorId = errorId
        End Sub

        ''' <summary>
        ''' Error ID
        ''' </summary>
        Public ReadOnly Property ErrorId As Integer
            Get
                Return _errorId
            End Get
        End Property
    End Class
#End Region
End Namespace
