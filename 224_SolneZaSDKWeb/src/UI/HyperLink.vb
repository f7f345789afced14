' Provides two pieces. The first is a HyperLink control that turns ConfirmMessage into an onclick
' call to a client-side Confirm function at Load, and sets target "#" at PreRender for links whose
' URL is "#". The second is a grid template that puts such a link in each RadGrid cell. When the
' link data-binds, it takes its text from the column's data field and expands placeholders in the
' URL: {0}, {1}… become data key values, {key} becomes the application data of ObjectBase items,
' and {%rowindex%} becomes the row index. A "javascript:" URL becomes an onclick handler; any
' other non-empty URL opens through OpenSolneZaModalFromParent.
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZa.SDK.Objects

Namespace UI
	Public Class HyperLink
		Inherits System.Web.UI.WebControls.HyperLink

        Public Property ConfirmMessage As String
            Get
                ' For the InternetExplorer browser this returns empty, so Load adds no confirm
                ' handler even when a message was set.
                If Page.Request.Browser.Browser = "InternetExplorer" Then
                    Return String.Empty
                End If

                Return confirmMsg
            End Get
            Set(value As String)
                ' Null is rejected; an empty string is accepted and means no confirmation.
                If IsNothing(value) Then Throw New ArgumentNullException("ConfirmMessage")
                confirmMsg = value
            End Set
        End Property

        Private confirmMsg As String = String.Empty

        Private Sub HyperLink_PreRender(sender As Object, e As EventArgs) Handles MyBase.PreRender
            If NavigateUrl.Equals("#") Then
                MyBase.Attributes("target") = "#"
            End If
        End Sub

        Private Sub HyperLink_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            If Not String.IsNullOrEmpty(ConfirmMessage) Then
                ' CRLF is replaced before a bare LF, so a CRLF becomes one "\r\n" rather than "\r"
                ' plus "\n". For example, It's becomes It\'s. Double quotes are also written as
                ' \'.
                MyBase.Attributes("onclick") = "return Confirm('" & ConfirmMessage.Replace("'", "\'").Replace(vbCrLf, "\r\n").Replace(ControlChars.Quote, "\'").Replace(vbLf, "\n") & "');"
            End If
        End Sub
    End Class

    Public Class HyperLinkTemplate
        Implements ITemplate

        ''' <summary>
        ''' Must be set before InstantiateIn. Its UniqueName forms the link ID, and its DataField
        ''' supplies the link text.
        ''' </summary>
        Public Column As GridTemplateColumn = Nothing

        Private _url As String
        Private _targetSelf As String
        Private _imageUrl As String
        Private _imageText As String

        Public Sub New(Url As String)
            _url = Url
        End Sub

        Public Sub New(Url As String, Image As String, ImageText As String, Target As String)
            _url = Url
            _imageUrl = Image
            _imageText = ImageText
            _targetSelf = Target
        End Sub

        Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
            Dim link As New HyperLink()
            ' The ID is built from the column's unique name, so each column's link has its own ID
            ' inside a row.
            link.ID = "HyperLink" & Column.UniqueName
            container.Controls.Add(link)
            AddHandler link.DataBinding, AddressOf HyperLink_DataBinding
        End Sub

        Public Sub HyperLink_DataBinding(sender As Object, e As EventArgs)
            ' The link's naming container is taken to be the grid row that carries DataItem and
            ' the data keys.
            Dim item As GridEditableItem = DirectCast(DirectCast(sender, Control).NamingContainer, GridEditableItem)
            Dim link As HyperLink = DirectCast(sender, HyperLink)
            ' Cell text is HTML-encoded, because HyperLink.Text is rendered as raw markup.
            link.Text = HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(item.DataItem, Column.DataField)))
            link.NavigateUrl = _url
            link.Target = _targetSelf

            ' ImageText replaces the cell text only when a non-blank image URL is set as well.
            If Not _imageUrl Is Nothing AndAlso Not _imageUrl.Trim().Equals(String.Empty) Then
                link.ImageUrl = _imageUrl

                If Not _imageText Is Nothing AndAlso Not _imageText.Trim().Equals(String.Empty) Then
                    link.Text = _imageText
                End If
            End If

            ' The RadGrid is reached by going up exactly three parents from the row, so this
            ' relies on that nesting.
            Dim owner As RadGrid = DirectCast(item.Parent.Parent.Parent, RadGrid)
            For i As Integer = 0 To owner.MasterTableView.DataKeyNames.Length - 1
                ' For example, with URL "Edit.aspx?id={0}", DataKeyNames {"UserId"} and a key
                ' value of 42, the URL becomes "Edit.aspx?id=42". Key values are URL-encoded.
                link.NavigateUrl = link.NavigateUrl.Replace(String.Format("{{{0}}}", i), HttpUtility.UrlEncode(item.GetDataKeyValue(owner.MasterTableView.DataKeyNames(i)).ToString()))

                If Not _imageUrl Is Nothing AndAlso Not _imageUrl.Trim().Equals(String.Empty) AndAlso _
                    Not _imageText Is Nothing AndAlso Not _imageText.Trim().Equals(String.Empty) Then
                    ' Image text placeholders take the raw key values, without URL encoding.
                    link.Text = link.Text.Replace(String.Format("{{{0}}}", i), item.GetDataKeyValue(owner.MasterTableView.DataKeyNames(i)).ToString())
                End If

                ' A URL ending in "/{}" or "=%7B%7D&" counts as having no target and is cleared;
                ' this check runs on each pass of the loop.
                If link.NavigateUrl.EndsWith(String.Format("/{{}}")) Or link.NavigateUrl.EndsWith(String.Format("=%7B%7D&")) Then
                    link.NavigateUrl = String.Empty
                End If
            Next

            ' Application-data placeholders are filled only for ObjectBase items with
            ' UseApplicationDataField set. Null values are skipped, so their placeholders stay in
            ' the URL.
            If (GetType(ObjectBase).IsAssignableFrom(item.DataItem.GetType())) Then
                Dim dataObject As ObjectBase = DirectCast(item.DataItem, ObjectBase)
                If dataObject.UseApplicationDataField Then
                    For Each key As String In dataObject.AppData.Keys
                        If Not dataObject.AppData(key) Is Nothing Then
                            link.NavigateUrl = link.NavigateUrl.Replace(String.Format("{{{0}}}", key), dataObject.AppData(key).ToString())
                        End If
                    Next
                End If
            End If

            link.NavigateUrl = link.NavigateUrl.Replace(String.Format("{{%{0}%}}", "rowindex"), item.RowIndex.ToString())

            ' The script after "javascript:" moves into onclick. The href then points at the
            ' current raw URL plus "#", so following the link does not leave the page.
            If link.NavigateUrl.StartsWith("javascript:") Then
                link.Attributes.Add("onclick", link.NavigateUrl.Replace("javascript:", String.Empty))
                link.NavigateUrl = HttpContext.Current.Request.RawUrl & "#"
            ElseIf Not String.IsNullOrEmpty(link.NavigateUrl) Then
                link.Attributes.Add("onclick", "return OpenSolneZaModalFromParent(this.href);")
            End If

            ' An empty cell shows a non-breaking space and gets no URL, so no empty clickable link
            ' is rendered.
            If link.Text.Equals(String.Empty) Then
                link.Text = "&nbsp;"
                link.NavigateUrl = String.Empty
            End If
        End Sub
    End Class
End Namespace
