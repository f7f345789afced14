Imports SolneZa.GameHosting.SDK.TeamSpeak

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakTokenEdit.ascx (markup in 139):
''' the edit form of a voice server's privilege key in its grid; the grid hands the key in as
''' DataItem. A server-group key names a server group; a channel-group key names a channel group
''' and its channel. The Update, Delete and Cancel buttons send their commands to the grid; a key
''' the server made can only be deleted.
''' </summary>
Public Class TeamSpeakTokenEdit
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelToken As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelTokenDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelGroup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerGroup As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents DropDownListChannelGroup As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelChannel As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListChannel As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRChannel As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    ''' <summary>The key being shown; Nothing for a new one.</summary>
    Public Property DataItem As Object

    Private Sub TeamSpeakTokenEdit_Init(sender As Object, e As EventArgs) Handles Me.Init
        For Each name As String In [Enum].GetNames(GetType(TeamSpeakTokenType))
            DropDownListType.Items.Add(New System.Web.UI.WebControls.ListItem(name, CStr(CInt([Enum].Parse(GetType(TeamSpeakTokenType), name)))))
        Next
        ShowType()
    End Sub

    Private Sub TeamSpeakTokenEdit_DataBinding(sender As Object, e As EventArgs) Handles Me.DataBinding
        Dim token As TeamSpeakToken = TryCast(DataItem, TeamSpeakToken)
        ButtonDelete.Visible = token IsNot Nothing
        ButtonSave.Visible = token Is Nothing
        If token Is Nothing Then Return
        DropDownListServerGroup.DataSource = token.VirtualServer.ServerGroups.Values
        DropDownListChannelGroup.DataSource = token.VirtualServer.ChannelGroups.Values
        DropDownListChannel.DataSource = token.VirtualServer.Channels.Values
        LabelTokenDisplay.Text = HttpUtility.HtmlEncode(token.Token)
        DropDownListType.SelectedValue = CStr(CInt(token.TokenType))
        ShowType()
        TextBoxDescription.Text = token.Description
    End Sub

    Private Sub DropDownListType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListType.SelectedIndexChanged
        ShowType()
    End Sub

    ''' <summary>A server-group key shows the server groups; a channel-group key the channel groups and the channel.</summary>
    Private Sub ShowType()
        Dim channelKey As Boolean = DropDownListType.SelectedValue = CStr(CInt(TeamSpeakTokenType.ChannelGroup))
        DropDownListServerGroup.Visible = Not channelKey
        DropDownListChannelGroup.Visible = channelKey
        TRChannel.Visible = channelKey
    End Sub

    Private Sub DropDownListServerGroup_DataBound(sender As Object, e As EventArgs) Handles DropDownListServerGroup.DataBound, DropDownListChannelGroup.DataBound
        Dim token As TeamSpeakToken = TryCast(DataItem, TeamSpeakToken)
        Dim list = CType(sender, System.Web.UI.WebControls.DropDownList)
        If token IsNot Nothing AndAlso list.Items.FindByValue(CStr(token.GroupId)) IsNot Nothing Then list.SelectedValue = CStr(token.GroupId)
    End Sub

    Private Sub DropDownListChannel_DataBound(sender As Object, e As EventArgs) Handles DropDownListChannel.DataBound
        Dim token As TeamSpeakToken = TryCast(DataItem, TeamSpeakToken)
        If token IsNot Nothing AndAlso DropDownListChannel.Items.FindByValue(CStr(token.ChannelId)) IsNot Nothing Then DropDownListChannel.SelectedValue = CStr(token.ChannelId)
    End Sub

End Class
