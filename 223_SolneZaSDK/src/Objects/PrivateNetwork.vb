Imports System.Web.UI.WebControls

Namespace Objects

    ''' <summary>
    ''' Record from the PrivateNetworks table, keyed by PrivateNetworkId and sorted by Name.
    ''' </summary>
    Public Class PrivateNetwork

        Inherits ObjectBase

#Region " Constructors "

        ''' <summary>
        ''' Creates a new instance of the PrivateNetwork object
        ''' </summary>
        Public Sub New()
            Me.TableName = "PrivateNetworks"
            Me.KeyColumns = "PrivateNetworkId".Split()

            ' -1 means not yet stored. ValidateKeys rejects it, so loading by key needs a positive
            ' id.
            Me.SetValue("PrivateNetworkId", -1)

            Me.DefaultSortColumn = "Name"
            Me.UseApplicationDataField = True
            RowStatus = RowStatus.New
        End Sub

        ''' <summary>
        ''' Loads an existing instance of the PrivateNetwork object
        ''' </summary>
        Public Sub New(ByVal privateNetworkId As Integer)
            Me.New()

            Me.SetValue("PrivateNetworkId", privateNetworkId)

            ' validate the new keys
            Me.ValidateKeys()

            ' get the existing data
            If Not Me.Find Then
                Throw New Exception(Resources.Objects.Datacenter.Message_NotFoundFormat(Me.PrivateNetworkId))
            End If
        End Sub

#End Region

#Region " Properties "

        Public Property PrivateNetworkId() As Integer
            Get
                Return Me.GetIntegerValue("PrivateNetworkId")
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("PrivateNetworkId", value)
            End Set
        End Property

        Public Property Name() As String
            Get
                Return Me.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                ' An empty string is rejected as well as Nothing.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("Name cannot be null or empty.")
                Else
                    Me.SetValue("Name", value)
                End If
            End Set
        End Property

#End Region

#Region " Overridable method of 'valid'ation "

        Protected Overrides Sub ValidateKeys()
            If Me.PrivateNetworkId < 1 Then
                Throw New ArgumentOutOfRangeException("PrivateNetworkId", "Must be greater than zero.")
            End If
        End Sub

#End Region

#Region " Shared Methods "

        ''' <summary>
        ''' Gets a list of valid PrivateNetworks into the collection
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPrivateNetworks() As ObjectList
            Dim serversTemplate As New PrivateNetwork
            Dim where As New SolneZa.Interfaces.Database.WhereList
            ' An empty WhereList returns every private network.
            Return serversTemplate.GetObjectList(where)
        End Function

        ''' <summary>
        ''' Gets an instance of the selected PrivateNetwork.
        ''' </summary>
        ''' <returns>An instance of the selected PrivateNetwork, or null if none).</returns>
        Public Shared Function GetSelectedPrivateNetwork() As PrivateNetwork
            ' get the variables for this PrivateNetwork
            Dim values As System.Collections.Hashtable = Utility.PageLoadVariables

            ' try to get the PrivateNetwork Id from the request
            If values.Item("CurrentPrivateNetwork") Is Nothing Then
                ' attempt to get the PrivateNetwork Id from the querystring
                Dim privateNetworkIDString As String = System.Web.HttpContext.Current.Request.QueryString.Item("privateNetworkID")

                ' make sure the privateNetworkID isn't null
                If privateNetworkIDString IsNot Nothing AndAlso IsNumeric(privateNetworkIDString) Then
                    ' load a new instance of the selected PrivateNetwork
                    values.Item("CurrentPrivateNetwork") = New PrivateNetwork(CInt(privateNetworkIDString))

                    ' An absent or non-numeric parameter stores nothing, so the next call reads
                    ' the query string again.
                    Return CType(values.Item("CurrentPrivateNetwork"), PrivateNetwork)
                Else
                    ' no selected PrivateNetwork found
                    Return Nothing
                End If
            Else
                ' return the current instance of the selected PrivateNetwork
                Return CType(values.Item("CurrentPrivateNetwork"), PrivateNetwork)
            End If
        End Function

#End Region

    End Class

End Namespace
