Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/UserSubUserCount.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_usersubusercount_ascx):
    ''' the grid column that shows how many users the row's user has.
    ''' </summary>
    Public Class UserSubUserCount
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelSubUserCount As SolneZa.SDK.Web.UI.Label

        ''' <summary>
        ''' The shown count (UserControlColumn.Text reads it).
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                Return LabelSubUserCount.Text
            End Get
        End Property

        Private Sub UserSubUserCount_DataBinding(sender As Object, e As EventArgs) Handles Me.DataBinding
            Dim container As Control = Parent
            Do Until container Is Nothing OrElse TypeOf container Is Telerik.Web.UI.GridDataItem
                container = container.Parent
            Loop
            If container Is Nothing Then Return
            Dim rowUser = TryCast(CType(container, Telerik.Web.UI.GridDataItem).DataItem, SolneZa.SDK.Objects.User)
            If rowUser IsNot Nothing Then LabelSubUserCount.Text = rowUser.SubUserCount.ToString()
        End Sub

    End Class
End Namespace
