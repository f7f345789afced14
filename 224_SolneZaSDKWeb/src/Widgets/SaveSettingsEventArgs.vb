Namespace Widgets

#Region " SaveSettingsEventArgs "

''' <summary>
''' Event data that carries a widget's settings field to SaveSettings handlers.
''' </summary>
Public Class SaveSettingsEventArgs
    Inherits System.EventArgs

    Private mSettings As Database.XmlField

    Public ReadOnly Property Settings() As Database.XmlField
        Get
            Return mSettings
        End Get
    End Property

    ''' <summary>
    ''' The settings are stored exactly as passed, with no null check, and cannot be changed later.
    ''' </summary>
    Public Sub New(settings As Database.XmlField)
        mSettings = settings
    End Sub
End Class

#End Region

End Namespace
