Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Holds one stored snapshot row for a TeamSpeak service in the ts_service_snapshots table,
    ''' identified by the serviceid and port key columns, with the snapshot text in snapshotdata and
    ''' its capture time in snapshotdate.
    ''' </summary>
    Public Class TeamSpeakServiceSnapShot
        Inherits ObjectBase

#Region "Class Methods"
        Public Sub New()
            UseApplicationDataField = False
            TableName = "ts_service_snapshots"
            ' Adds a descending sort on snapshotdate to AdvancedSort, so lists loaded through this
            ' object are ordered on that column, latest first.
            Dim sortOrder As New OrderInfo
            sortOrder.Column = New ColumnInfo With {.ColumnName = "snapshotdate"}
            sortOrder.Direction = OrderDirection.Descending
            AdvancedSort.Add(sortOrder)

            ' Both key columns start at -1, so a new object carries serviceid -1 and port -1 until
            ' TeamSpeakId and Port are assigned.
            KeyColumns = "serviceid,port".Split(","c)
            SetValue("serviceid", -1)
            SetValue("port", -1)
            RowStatus = RowStatus.[New]
        End Sub
#End Region

#Region "Class Properties"
        Public Property TeamSpeakId As Integer
            Get
                Return GetIntegerValue("serviceid")
            End Get
            Set(value As Integer)
                SetValue("serviceid", value)
            End Set
        End Property

        Public Property Port As Integer
            Get
                Return GetIntegerValue("port")
            End Get
            Set(value As Integer)
                SetValue("port", value)
            End Set
        End Property

        ''' <summary>
        ''' Read-only because PreSave is the only code here that writes snapshotdate.
        ''' </summary>
        Public ReadOnly Property SnapShotDate As Date
            Get
                Return GetDateTimeValue("snapshotdate")
            End Get
        End Property

        Public Property SnapShot As String
            Get
                Return GetStringValue("snapshotdata")
            End Get
            Set(value As String)
                ' An empty string is rejected the same as Nothing, so a saved snapshot never has
                ' blank snapshotdata set through this property.
                If [String].IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("snapshotdata")
                End If
                SetValue("snapshotdata", value)
            End Set
        End Property

        Protected Overrides Function PreSave() As Boolean
            ' The time is stamped in UTC and only while the row is still New, so saving an
            ' existing row again keeps its first capture time.
            If RowStatus = RowStatus.[New] Then
                SetValue("snapshotdate", Now.ToUniversalTime)
            End If
            Return MyBase.PreSave()
        End Function
#End Region

#Region "Class Methods"
        ''' <summary>
        ''' Matches on both key columns, returning every snapshot for that service and port pair.
        ''' </summary>
        Public Shared Function GetSnapShots(teamSpeakId As Integer, port As Integer) As ObjectList
            Dim where As New WhereList()
            where.Add("serviceid", teamSpeakId)
            where.Add("port", port)
            Dim list As New ObjectList()
            ' GetObjectList is an instance member, so a blank instance is created only to run the
            ' query.
            Dim obj As New TeamSpeakServiceSnapShot
            Return obj.GetObjectList(where)
        End Function
#End Region

    End Class
End Namespace
