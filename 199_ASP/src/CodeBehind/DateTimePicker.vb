Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/DateTime.ascx (ASP.interface_base_usercontrols_objectselection_datetime_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class DateTimePicker
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DateTimePicker1 As SolneZa.SDK.Web.UI.DateTimePicker

        Public ReadOnly Property DateTimePicker As SolneZa.SDK.Web.UI.DateTimePicker
            Get
                Return DateTimePicker1
            End Get
        End Property

        Public Property AllowOldDates As Boolean

        ''' <summary>
        ''' Unless old dates are allowed, the picker offers none before the user's present time.
        ''' </summary>
        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not AllowOldDates Then DateTimePicker1.MinDate = SolneZa.SDK.Misc.Dates.UniversalTimeToCurrentTimeZone(DateTime.UtcNow)
        End Sub

    End Class
End Namespace
