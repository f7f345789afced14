Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_repeatsection_ascx): the controls its compiled class assigns and the handlers it wires, and the
    ''' page logic: the entries of a repeat section (read through the section's pattern), each with its own
    ''' sub-form, added, deleted and moved; the section's value is its entries joined.
    ''' </summary>
    Public Class RepeatSection
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TDAddNewEnableSelection As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LinkButtonAddNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TRAddNew As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RepeaterControl As System.Web.UI.WebControls.Repeater

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

        Protected ReadOnly Property Message_MoveDown As String
            Get
                Return GetLocalResourceMessage("Message_MoveDown")
            End Get
        End Property

        Protected ReadOnly Property Message_MoveUp As String
            Get
                Return GetLocalResourceMessage("Message_MoveUp")
            End Get
        End Property

        Private _viewer As FormViewer
        Private _item As NodeConfig
        Private ReadOnly _entryValues As New Dictionary(Of Integer, XmlField)

        ''' <summary>
        ''' The variable the item stands for.
        ''' </summary>
        Public ReadOnly Property VariableName As String

        Private ReadOnly Property Config As XmlField
            Get
                Return New XmlField(_item.Config)
            End Get
        End Property

        Private ReadOnly Property Separator As String
            Get
                Dim config As XmlField = Me.Config
                Return If(CBool(config.GetValue("ItemsSeparatedByNewLine", True)), vbNewLine, String.Empty) & CStr(config.GetValue("AdditionalNewLineCharacters", String.Empty))
            End Get
        End Property

        ''' <summary>
        ''' The entries' texts, kept in view state across postbacks.
        ''' </summary>
        Private Property Entries As List(Of String)
            Get
                Return New List(Of String)(CType(ViewState("Entries"), String()))
            End Get
            Set(value As List(Of String))
                ViewState("Entries") = value.ToArray()
            End Set
        End Property

        Public Sub SetItem(viewer As FormViewer, item As NodeConfig, name As String)
            _viewer = viewer
            _item = item
            _VariableName = name

            If ViewState("Entries") Is Nothing Then
                Dim list As New List(Of String)
                Dim pattern As String = CStr(Config.GetValue("RepeatSectionTemplate", String.Empty))
                If pattern <> String.Empty AndAlso Not String.IsNullOrEmpty(viewer.SourceText) Then
                    For Each found As Match In Regex.Matches(viewer.SourceText, pattern, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                        list.Add(found.Value)
                    Next
                ElseIf Separator <> String.Empty Then
                    list.AddRange(viewer.GetValue(name).Split(New String() {Separator}, StringSplitOptions.RemoveEmptyEntries))
                End If
                Entries = list
            End If

            TRAddNew.Visible = CBool(Config.GetValue("AllowNew", True)) AndAlso Entries.Count < CInt(Config.GetValue("MaxItems", Integer.MaxValue))
            BindEntries()
        End Sub

        Private Sub BindEntries()
            _entryValues.Clear()
            RepeaterControl.DataSource = Entries
            RepeaterControl.DataBind()
        End Sub

        ''' <summary>
        ''' Each entry's sub-form shows the section's items, read from the entry's text through the
        ''' section's new-entry template.
        ''' </summary>
        Protected Sub RepeaterControl_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles RepeaterControl.ItemDataBound
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim entry As String = CStr(e.Item.DataItem)
            CType(e.Item.FindControl("HiddenFieldSource"), HiddenField).Value = entry

            Dim values As New XmlField()
            _entryValues(e.Item.ItemIndex) = values
            Dim subForm = CType(e.Item.FindControl("FormViewer1"), FormViewer)
            subForm.ParentSection = Me
            subForm.Message = _viewer.Message
            subForm.EnableSelection = False
            subForm.SetFormDataSource(_viewer.DefaultVariables, _viewer.CustomVariables, values, _viewer.GetSectionItems(_item.ItemId),
                                      CStr(Config.GetValue("NewTemplate", String.Empty)), entry, _viewer.ItemCommentTypes)
        End Sub

        ''' <summary>
        ''' An entry's sub-form changed: the entry is written again from the new-entry template with
        ''' its values, and the section's value is the entries joined.
        ''' </summary>
        Friend Sub EntryChanged()
            Dim template As String = CStr(Config.GetValue("NewTemplate", String.Empty))
            Dim list As List(Of String) = Entries
            If template <> String.Empty Then
                For Each pair In _entryValues
                    Dim text As String = template
                    For Each key As String In pair.Value.Keys
                        text = text.Replace("$" & key & "$", CStr(pair.Value(key)))
                    Next
                    If pair.Key < list.Count Then list(pair.Key) = text
                Next
            End If
            Entries = list
            _viewer.SetValue(_item, VariableName, String.Join(Separator, list))
        End Sub

        Private Sub SaveEntries(list As List(Of String))
            Entries = list
            _viewer.SetValue(_item, VariableName, String.Join(Separator, list))
            TRAddNew.Visible = CBool(Config.GetValue("AllowNew", True)) AndAlso list.Count < CInt(Config.GetValue("MaxItems", Integer.MaxValue))
            BindEntries()
        End Sub

        Private Shared Function GetItemIndex(sender As Object) As Integer
            Return CType(CType(sender, Control).NamingContainer, RepeaterItem).ItemIndex
        End Function

        Protected Sub DeleteItem(ByVal sender As Object, ByVal e As EventArgs)
            Dim list As List(Of String) = Entries
            If list.Count <= CInt(Config.GetValue("MinItems", 0)) Then Return
            list.RemoveAt(GetItemIndex(sender))
            SaveEntries(list)
        End Sub

        ''' <summary>
        ''' Sets the buttons' texts from the section's settings and shows those it allows.
        ''' </summary>
        Protected Sub LinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
            If _viewer Is Nothing Then Return
            Dim button = CType(sender, LinkButton)
            Dim config As XmlField = Me.Config
            Select Case button.ID
                Case "LinkButtonAddNew"
                    button.Text = String.Format("[ {0} ]", config.GetValue("NewText", "Add New"))
                Case "LinkButtonDelete"
                    button.Text = String.Format("[ {0} ]", config.GetValue("DeleteText", "Delete"))
                    button.Visible = CBool(config.GetValue("AllowDelete", True))
                Case Else
                    button.Visible = CBool(config.GetValue("AllowSort", True))
            End Select
        End Sub

        Protected Sub LinkButtonAddNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonAddNew.Click
            Dim list As List(Of String) = Entries
            list.Add(CStr(Config.GetValue("NewTemplate", String.Empty)))
            SaveEntries(list)
        End Sub

        Protected Sub MoveItem(ByVal sender As Object, ByVal e As EventArgs)
            Dim list As List(Of String) = Entries
            Dim index As Integer = GetItemIndex(sender)
            Dim other As Integer = If(CType(sender, LinkButton).CommandName = "Up", index - 1, index + 1)
            If other < 0 OrElse other >= list.Count Then Return
            Dim entry As String = list(index)
            list(index) = list(other)
            list(other) = entry
            SaveEntries(list)
        End Sub

    End Class
End Namespace
