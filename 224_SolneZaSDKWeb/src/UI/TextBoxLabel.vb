' Shows either an editable TextBox or a read-only Label inside a PlaceHolder, depending on
' ReadOnly. Settings live in ViewState. The two children are built on Init from those settings and
' are later found by ID, the control's ID plus a fixed suffix. Setters write ViewState first and
' then push the value into whichever children exist, so they work before and after the children
' are created. Text is the validation property, so validators read whichever child is current.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Namespace UI
<ValidationProperty("Text")> _
Public Class TextBoxLabel
   Inherits PlaceHolder

   <System.ComponentModel.DefaultValue(GetType(TextBoxMode), "SingleLine")> _
   Public Property [TextMode]() As TextBoxMode
      Get
         If ViewState(r.a(-1095472680)) Is Nothing Then
            Return TextBoxMode.SingleLine
         Else
            Return CType(ViewState(r.a(-1095472680)), TextBoxMode)
         End If
      End Get
      Set(ByVal value As TextBoxMode)
         ' The TextBox is absent in design mode or before Init; then only the ViewState value is
         ' kept, and CreateChildControls applies it.
         ViewState(r.a(-1095472680)) = value

         If TextBox() IsNot Nothing Then
            TextBox().TextMode = value
         End If
      End Set
   End Property

    <System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
    Public Property [HtmlEncode]() As Boolean
        Get
            If ViewState(r.a(-1095486155)) Is Nothing Then
                Return True
            Else
                Return CType(ViewState(r.a(-1095486155)), Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            ViewState(r.a(-1095486155)) = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(0)> _
    Public Property MaxLength() As Integer
        Get
            If ViewState(r.a(-1095472689)) Is Nothing Then
                Return 0
            Else
                Return CInt(ViewState(r.a(-1095472689)))
            End If
        End Get
        Set(ByVal value As Integer)
            ' Zero, the default, leaves the TextBox without a limit; negative values are rejected
            ' before anything is stored.
            If value < 0 Then
                Throw New ArgumentOutOfRangeException(r.a(-1095472641))
            End If
            ViewState(r.a(-1095472689)) = value

            If Me.TextBox IsNot Nothing Then
                Me.TextBox().MaxLength = value
            End If
        End Set
    End Property

    Public Overrides ReadOnly Property ClientID() As String
        Get
            ' Client script and validators get the ID of the child actually shown: the TextBox
            ' when editable, the Label when read-only, and the PlaceHolder's own ID only when
            ' neither exists or is visible.
            If TextBox() IsNot Nothing AndAlso TextBox().Visible Then
                Return TextBox().ClientID
            ElseIf Label() IsNot Nothing AndAlso Label().Visible Then
                Return Label().ClientID
            Else
                Return MyBase.ClientID
            End If
        End Get
    End Property

    <System.ComponentModel.DefaultValue(GetType(Boolean), "False")> _
    Public Property [ReadOnly]() As Boolean
        Get
            If ViewState(r.a(-1095472654)) Is Nothing Then
                Return False
            Else
                Return CType(ViewState(r.a(-1095472654)), Boolean)
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Read before the ViewState write, so the text is copied only when the mode really
            ' changes.
            Dim oldReadOnly As Boolean = Me.ReadOnly
            ViewState(r.a(-1095472654)) = value

            If Me.TextBox IsNot Nothing AndAlso Me.Label IsNot Nothing Then
                Me.TextBox.Visible = Not Me.ReadOnly
                Me.Label.Visible = Me.ReadOnly

                ' Copies the text into the control about to be shown. For example, switching to
                ' read-only while the TextBox holds "abc" sets the Label's text and attribute to
                ' "abc", and switching back copies the Label's text into the TextBox.
                If oldReadOnly <> value Then
                    If value Then
                        Me.Label.Text = Me.TextBox.Text
                        Me.Label.Attributes(r.a(-1095482623)) = Me.TextBox.Text
                    Else
                        Me.TextBox.Text = Me.Label.Text
                    End If
                End If
            End If
        End Set
    End Property

    Public Property [Text]() As String
        Get
            ' Reads the child for the current mode, so input posted into the TextBox is returned;
            ' the ViewState copy is used only when that child is absent.
            If Not Me.ReadOnly AndAlso TextBox() IsNot Nothing Then
                Return TextBox().Text
            ElseIf Me.ReadOnly AndAlso Label() IsNot Nothing Then
                Return Label().Text
            Else
                If ViewState(r.a(-1095473718)) Is Nothing Then
                    Return String.Empty
                Else
                    Return CStr(ViewState(r.a(-1095473718)))
                End If
            End If
        End Get
        Set(ByVal value As String)
            If IsNothing(value) Then
                Throw New ArgumentNullException(r.a(-1095472671))
            End If

            ' Written to ViewState and to both children, so both modes hold the same value.
            ViewState(r.a(-1095473718)) = value
            If Label() IsNot Nothing Then
                Label().Text = value
                Label().Attributes(r.a(-1095482623)) = value
            End If

            If TextBox() IsNot Nothing Then
                TextBox().Text = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept only on the children, so a value set while neither exists is lost, and the getter then
    ''' returns an empty string.
    ''' </summary>
    Public Property ToolTip() As String
        Get
            If TextBox() IsNot Nothing Then
                Return TextBox().ToolTip
            ElseIf Label() IsNot Nothing Then
                Return Label().ToolTip
            Else
                Return String.Empty
            End If
        End Get
        Set(ByVal value As String)
            If TextBox() IsNot Nothing Then
                TextBox().ToolTip = value
            End If

            If Label() IsNot Nothing Then
                Label().ToolTip = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' TextBoxSkinID, LabelSkinID and TextBoxCss are read only in CreateChildControls, so changing
    ''' them after Init leaves existing children unchanged.
    ''' </summary>
    Public Property [TextBoxSkinID]() As String
        Get
            If ViewState(r.a(-1095472748)) Is Nothing Then
                Return String.Empty
            Else
                Return CStr(ViewState(r.a(-1095472748)))
            End If
        End Get
        Set(ByVal value As String)
            ViewState(r.a(-1095472748)) = value
        End Set
    End Property

    Public Property [LabelSkinID]() As String
        Get
            If ViewState(r.a(-1095472768)) Is Nothing Then
                Return String.Empty
            Else
                Return CStr(ViewState(r.a(-1095472768)))
            End If
        End Get
        Set(ByVal value As String)
            ViewState(r.a(-1095472768)) = value
        End Set
    End Property

    Public Property [TextBoxCss]() As String
        Get
            If ViewState(r.a(-1095472718)) Is Nothing Then
                Return String.Empty
            Else
                Return CStr(ViewState(r.a(-1095472718)))
            End If
        End Get
        Set(ByVal value As String)
            ViewState(r.a(-1095472718)) = value
        End Set
    End Property

    ''' <summary>
    ''' Children are added on Init, so they exist before view state and postback data are loaded
    ''' into them.
    ''' </summary>
    Private Sub PlaceHolder_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
        CreateChildControls()
    End Sub

    Private Sub PlaceHolder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' HtmlEncode reaches the Label only here, on each Load, because its setter does not push
        ' it.
        Me.Label().HtmlEncode = HtmlEncode
        If Label().Visible Then
            ' Runs only in read-only mode, so ClientID resolves to the Label's ID.
            Dim script As String = String.Format(r.a(-1095472733), Me.ClientID)
            ' During an Ajax postback the script goes through the page's Ajax manager. Otherwise
            ' it is registered as a startup script keyed by ClientID, so each control registers it
            ' once.
            If Utility.IsAjaxPostBack() Then
                DirectCast(Utility.Page.DefaultAjaxManager, Telerik.Web.UI.RadAjaxControl).ResponseScripts.Add(script)
            Else
                DirectCast(Utility.Page, System.Web.UI.Page).ClientScript.RegisterStartupScript(Utility.Page.GetType(), ClientID & r.a(-1095472799), script, True)
            End If
        End If
    End Sub

#Region "Private Methods"
    Private Sub CreateChildControls()
        ' In design mode no children are made, so TextBox() and Label() return Nothing and the
        ' properties fall back to ViewState. Initial visibility comes from ReadOnly, so one of the
        ' two children is shown.
        If Not Me.DesignMode Then
            Dim newLabel As New Label()
            newLabel.ID = Me.ID & r.a(-1095472880)
            newLabel.SkinID = Me.LabelSkinID
            newLabel.Visible = Me.ReadOnly
            Me.Controls.Add(newLabel)

            Dim newTextBox As New TextBox()
            newTextBox.ID = Me.ID & r.a(-1095489503)
            newTextBox.TextMode = Me.TextMode
            newTextBox.SkinID = Me.TextBoxSkinID
            newTextBox.Visible = Not Me.ReadOnly
            newTextBox.MaxLength = Me.MaxLength
            If Not String.IsNullOrEmpty(Me.TextBoxCss) Then
                newTextBox.Attributes(r.a(-1095476135)) = Me.TextBoxCss
            End If

            Me.Controls.Add(newTextBox)
        End If
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Uses the same ID suffixes as CreateChildControls and returns Nothing until the children are
    ''' created.
    ''' </summary>
    Private Function TextBox() As TextBox
        Return DirectCast(FindControl(Me.ID & r.a(-1095489503)), TextBox)
    End Function

    Private Function Label() As Label
        Return DirectCast(FindControl(Me.ID & r.a(-1095472880)), Label)
    End Function

#End Region

End Class
End Namespace
