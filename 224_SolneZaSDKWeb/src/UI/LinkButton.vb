' Link button that builds its client click script at Load. The script can disable the button on
' submit through a client Disable function and ask for confirmation through a client Confirm
' function. It then runs the original OnClientClick, kept in ViewState as baseOnClientClick, or a
' default call to BonifyNavigateChanged. Server clicks run Utility.CheckDemoMode unless
' AvailableInDemoMode is set, then log the button text. With DisableOnSubmit on, rendering writes
' an extra disabled anchor after the link. A grid template creates these buttons per RadGrid row
' and fills their command arguments from data keys and the row index.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZa.SDK.Objects

Namespace UI
    Public Class LinkButton
        Inherits System.Web.UI.WebControls.LinkButton

        ''' <summary>
        ''' Defaults to True, but the getter reports False for InternetExplorer whatever is stored.
        ''' </summary>
        Private m_DisableOnSubmit As Boolean = True
        Private m_ConfirmMessage As String = String.Empty

        Public Property ConfirmMessage As String
            Get
                ' For InternetExplorer the message reads as empty, so Load adds no confirm step.
                If Page.Request.Browser.Browser = "InternetExplorer" Then
                    Return String.Empty
                End If

                Return m_ConfirmMessage
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("LinkButton.ConfirmMessage")
                m_ConfirmMessage = value
            End Set
        End Property

        Public Property DisableOnSubmit As Boolean
            Get
                If Page.Request.Browser.Browser = "InternetExplorer" Then
                    Return False
                End If

                Return m_DisableOnSubmit
            End Get
            Set(value As Boolean)
                If IsNothing(value) Then Throw New ArgumentNullException("DisableOnSubmit")
                m_DisableOnSubmit = value
            End Set
        End Property

        ''' <summary>
        ''' Not kept in ViewState, so a value set in code lasts only for the current request.
        ''' </summary>
        Private m_AvailableInDemoMode As Boolean = False
        Public Property AvailableInDemoMode As Boolean
            Get
                Return m_AvailableInDemoMode
            End Get
            Set(value As Boolean)
                m_AvailableInDemoMode = value
            End Set
        End Property

        ''' <summary>
        ''' Captures the author's OnClientClick once and keeps it in ViewState. OnClientClick itself
        ''' comes back on postback holding the built script, and this keeps that script from being
        ''' wrapped again on each postback.
        ''' </summary>
        Private Property baseOnClientClick As String
            Get
                If ViewState("m_baseOnClientClick") Is Nothing Then Return String.Empty

                Return CStr(ViewState("m_baseOnClientClick"))
            End Get
            Set(value As String)
                ViewState("m_baseOnClientClick") = value
            End Set
        End Property

        Private Sub LinkButton_Click(sender As Object, e As EventArgs) Handles MyBase.Click
            If Not AvailableInDemoMode Then
                Utility.CheckDemoMode()
            End If

            ' Each server click logs the button's visible text as user web activity.
            LogManager.WriteUserWebActivity(Text)
        End Sub

        Private Sub LinkButton_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            If String.IsNullOrEmpty(baseOnClientClick) Then
                If String.IsNullOrEmpty(OnClientClick) Then
                    baseOnClientClick = "return BonifyNavigateChanged()"
                Else
                    baseOnClientClick = OnClientClick
                    ' Makes sure a "; " separator follows the original script before anything is
                    ' appended.
                    If Not baseOnClientClick.EndsWith("; ") Then baseOnClientClick += "; "
                End If
            End If

            If DisableOnSubmit Then
                If ConfirmMessage.Equals(String.Empty) Then
                    ' For example, with no original script and no message, the result is
                    ' "Disable(this);return BonifyNavigateChanged();".
                    OnClientClick = "Disable(this);" & baseOnClientClick & ";"
                Else
                    ' If the user cancels the confirmation, the function returns false before the
                    ' base script runs; otherwise the button is disabled first. Quotes and
                    ' newlines are escaped as in HyperLink.
                    OnClientClick = "if(Confirm('" & ConfirmMessage.Replace("'", "\'").Replace(vbCrLf, "\r\n").Replace(ControlChars.Quote, "\'").Replace(vbLf, "\n") & "')){Disable(this);}else{return false;};" & baseOnClientClick & ";"
                End If
            ElseIf Not ConfirmMessage.Equals(String.Empty) Then
                OnClientClick = "if(!Confirm('" & ConfirmMessage.Replace("'", "\'").Replace(vbCrLf, "\r\n").Replace(ControlChars.Quote, "\'").Replace(vbLf, "\n") & "')){return false;};" & baseOnClientClick & ";"
            End If

            ' On postbacks the control is set Enabled again whenever DisableOnSubmit is on.
            If Page.IsPostBack And sender Is Me Then
                If DisableOnSubmit Then Enabled = True
            End If
        End Sub

        Protected Overrides Sub Render(writer As System.Web.UI.HtmlTextWriter)
            ' On a Windows server, a button with SkinID "LinkButton" gets the CssClass
            ' "linux_debug".
            If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                If SkinID = "LinkButton" Then CssClass = "linux_debug"
            End If

            MyBase.Render(writer)

            If Not DesignMode Then
                If DisableOnSubmit Then
                    ' Writes a second anchor named "<ClientID>_<CssClass>_disabled" with a
                    ' disabled attribute and the same text, right after the real link. The text is
                    ' not encoded.
                    writer.Write("<a name=""{0}_{1}_disabled"" disabled=""disabled"">{2}</a>", ClientID, CssClass, Text)
                End If
            End If
        End Sub
    End Class

    Public Class LinkButtonTemplate
        Implements ITemplate

        ''' <summary>
        ''' Must be set before InstantiateIn. UniqueName forms the button ID, and DataField supplies
        ''' the text.
        ''' </summary>
        Public Column As GridTemplateColumn = Nothing

        Private _command As String = String.Empty
        Private _argument As String = String.Empty

        Public Sub New(command As String)
            _command = command
        End Sub

        Public Sub New(command As String, argument As String)
            _command = command
            ' A null argument becomes empty, so the Replace calls in data binding never act on
            ' Nothing.
            _argument = IIf(argument Is Nothing, String.Empty, argument)
        End Sub

        Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
            Dim button As New LinkButton()
            button.ID = "LinkButton" & Column.UniqueName
            container.Controls.Add(button)
            AddHandler button.DataBinding, AddressOf LinkButton_DataBinding
        End Sub

        Public Sub LinkButton_DataBinding(sender As Object, e As EventArgs)
            Dim item As GridEditableItem = DirectCast(DirectCast(sender, Control).NamingContainer, GridEditableItem)

            Dim button As LinkButton = DirectCast(sender, LinkButton)
            button.Text = HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(item.DataItem, Column.DataField)))
            button.CommandName = _command
            button.CommandArgument = _argument

            Dim owner As RadGrid = DirectCast(item.Parent.Parent.Parent, RadGrid)
            For i As Integer = 0 To owner.MasterTableView.DataKeyNames.Length - 1
                ' For example, the argument "{0}|{%rowindex%}" with key value 7 in row 3 becomes
                ' "7|3". Key values go in as CStr text, without encoding.
                button.CommandArgument = button.CommandArgument.Replace(String.Format("{{{0}}}", i), CStr(item.GetDataKeyValue(owner.MasterTableView.DataKeyNames(i))))
            Next

            button.CommandArgument = button.CommandArgument.Replace("{%rowindex%}", item.RowIndex.ToString())

            ' An empty cell gets a non-breaking space, so the cell has content.
            If button.Text.Equals(String.Empty) Then
                button.Text = "&nbsp;"
            End If
        End Sub
    End Class
End Namespace
