' A drop-down list that can focus itself on the first page load and accepts any SelectedValue by
' adding missing items. After data binding, it rewrites item texts using a type named by EnumType
' and EnumAssembly. A Translated flag in view state makes TranslateItems run at most once per
' binding. When the MVC theme is selected, Render writes a hidden marker div before the list.
Imports SolneZa.Helper
Imports SolneZa.SDK.Language

Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design

Imports System.Web


Namespace UI
#Region " DropDownList "

    Public Class DropDownList : Inherits System.Web.UI.WebControls.DropDownList


        ''' <summary>
        ''' Checked only in PreRender and only on a non-postback request, so the focus is applied
        ''' once, on first display.
        ''' </summary>
        <DefaultValue(GetType(Boolean), "False")> _
        Public Property DefaultFocus As Boolean
            Get
                If ViewState("DefaultFocus") Is Nothing Then
                    Return False
                End If
                Return CType(ViewState("DefaultFocus"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                ViewState("DefaultFocus") = value
            End Set
        End Property

#Region " SolneZa Language Translations "

        ''' <summary>
        ''' An unset view state entry converts to False through CType.
        ''' </summary>
        Public ReadOnly Property Translated As Boolean
            Get
                Return CType(ViewState("Translated"), Boolean)
            End Get
        End Property

        Public Property EnumType As String
            Get
                If ViewState("EnumType") Is Nothing Then
                    Return String.Empty
                End If
                Return ViewState("EnumType").ToString()
            End Get
            Set(value As String)
                ViewState("EnumType") = value
            End Set
        End Property

        Public Property EnumAssembly As String
            Get
                If ViewState("EnumAssembly") Is Nothing Then
                    Return String.Empty
                End If
                Return ViewState("EnumAssembly").ToString()
            End Get
            Set(value As String)
                ViewState("EnumAssembly") = value
            End Set
        End Property

        ''' <summary>
        ''' Setting a value that is not in the list first adds it as a new item with the same text
        ''' and value. For example, with items A and B, setting "C" gives A, B, C with C selected.
        ''' The list therefore grows instead of rejecting the value.
        ''' </summary>
        Public Overrides Property SelectedValue As String
            Get
                Return MyBase.SelectedValue
            End Get
            Set(value As String)
                If Me.Items.FindByValue(value) Is Nothing Then
                    Me.Items.Add(value)
                End If
                MyBase.SelectedValue = value
            End Set
        End Property

        ''' <summary>
        ''' Translation happens only when both names are set. The flag is reset first so that every
        ''' new binding is translated again.
        ''' </summary>
        Private Sub DropDownList_DataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataBound
            If (Me.EnumType <> String.Empty) And (Me.EnumAssembly <> String.Empty) Then
                ViewState("Translated") = False
                TranslateItems()
            End If
        End Sub

        ''' <summary>
        ''' GetType is called with throwOnError True, so an unknown "Type,Assembly" pair throws
        ''' instead of skipping the translation.
        ''' </summary>
        Private Sub TranslateItems()
            If Translated Then
                Return
            End If

            Dim t As Type = System.Type.GetType(String.Format("{0},{1}", EnumType, EnumAssembly), True)
            ' For an enum, each text becomes the full type name, "_", and the value. For example,
            ' value "Red" of MyNs.Color becomes "MyNs.Color_Red". Items with an empty value, such
            ' as a blank placeholder, keep their text.
            If t.IsEnum Then
                ' Translate Enum
                Dim objEnum As [Enum] = CType(Activator.CreateInstance(t), [Enum])
                If objEnum IsNot Nothing Then
                    ' Enumerate declared item
                    For Each item As ListItem In Items
                        If Not String.IsNullOrEmpty(item.Value) Then
                            item.Text = objEnum.[GetType]().ToString() & "_" & item.Value

                        End If
                    Next item
                    ViewState("Translated") = True
                End If
            Else
                'Translate objects
                For Each item As ListItem In Items
                    If Not String.IsNullOrEmpty(item.Value) Then
                        If Reflector.StaticHasProperty(t, item.Value) Then
                            item.Text = Reflector.StaticGetProperty(t, item.Value).ToString()
                        End If
                    End If
                Next item
                ViewState("Translated") = True
            End If
        End Sub
#End Region

        ''' <summary>
        ''' A disabled list is never focused. During an ajax postback, a jQuery focus script keyed
        ''' by ClientID is registered instead of calling the base Focus.
        ''' </summary>
        Public Overrides Sub Focus()

            If Me.Enabled = False Then Exit Sub

            If Utility.IsAjaxPostBack Then
                ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), Me.ClientID & "_startup_focus", "$('#" & Me.ClientID & "').focus();", True)
            Else
                MyBase.Focus()
            End If

        End Sub

        Private Sub DropDownList_Init(sender As Object, e As EventArgs) Handles Me.Init
            AddHandler Me.Parent.Load, New System.EventHandler(AddressOf Parent_Load)
        End Sub

        Private Sub Parent_Load(sender As Object, e As EventArgs)
        End Sub

        Private Sub DropDownList_Load(sender As Object, e As EventArgs) Handles Me.Load
        End Sub


        Private Sub Me_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            If Me.Enabled And Me.Visible And DefaultFocus And Not Page.IsPostBack Then
                Me.Focus()
            End If
        End Sub

        ''' <summary>
        ''' The marker div's for attribute carries the list's ClientID so client script can pair the
        ''' marker with the select element.
        ''' </summary>
        Protected Overrides Sub Render(writer As System.Web.UI.HtmlTextWriter)
            Dim mvc = Theme.SelectedThemeIsMVC
            If mvc Then
                writer.Write(String.Format("<div class=""form-control-used"" style=""display: none"" for=""{0}""></div>", Me.ClientID))
            End If
            MyBase.Render(writer)
        End Sub

    End Class

#End Region

End Namespace
