' Label that can translate its text through a type named by EnumType and EnumAssembly. For an
' enum, the text gets the enum's full type name and "_" as a prefix. For any other type, the text
' is replaced by the value of a static property with the same name. A ViewState "Translated" flag
' stops a text from being translated twice; each Text assignment clears the flag and tries
' translating again. By default, rendering HTML-encodes the text and restores it afterwards.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.UI
Imports SolneZa.Helper

Namespace UI
    Public Class Label
        Inherits System.Web.UI.WebControls.Label

        ''' <summary>
        ''' Guards against recursion, because TranslateFromStructure assigns Text, which runs this
        ''' setter again.
        ''' </summary>
        Private TranslatingFromStructure As Boolean = False

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value

                ' Each newly assigned text counts as untranslated until translation marks it
                ' otherwise.
                StoreTranslated(False)

                ' VB compares Nothing as equal to String.Empty here, so both properties must be
                ' non-empty. For example, with an enum Status and Text = "Active", the text
                ' becomes "<namespace>.Status_Active" and the flag ends as True.
                If Not TranslatingFromStructure And EnumType <> String.Empty And EnumAssembly <> String.Empty Then
                    TranslatingFromStructure = True
                    ' Errors such as an unresolvable type, where Type.GetType returns Nothing, are
                    ' swallowed and leave the assigned text as is.
                    Try
                        TranslateFromStructure()
                    Catch
                    End Try
                    TranslatingFromStructure = False
                End If
            End Set
        End Property

        Private Function HasBeenTranslated() As Boolean
            If ViewState("Translated") Is Nothing Then
                Return False
            Else
                Return DirectCast(ViewState("Translated"), Boolean)
            End If
        End Function

        Private Sub StoreTranslated(translated As Boolean)
            ViewState("Translated") = translated
        End Sub

        Public Property EnumType As String
            Get
                If ViewState("EnumType") Is Nothing Then
                    Return Nothing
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
                    Return Nothing
                End If

                Return ViewState("EnumAssembly").ToString()
            End Get
            Set(value As String)
                ViewState("EnumAssembly") = value
            End Set
        End Property

        <DefaultValue(GetType(Boolean), "True")> _
        Public Property HtmlEncode As Boolean
            Get
                If ViewState("HtmlEncode") Is Nothing Then
                    Return True
                Else
                    Return CBool(ViewState("HtmlEncode"))
                End If
            End Get
            Set(value As Boolean)
                ViewState("HtmlEncode") = value
            End Set
        End Property

        ''' <summary>
        ''' Lets callers mark the current text as already translated, so a later direct
        ''' TranslateFromStructure call leaves it alone.
        ''' </summary>
        Public Sub SetTranslated(translated As Boolean)
            StoreTranslated(translated)
        End Sub

        ''' <summary>
        ''' Translates the current Text using an Object or Enum
        ''' </summary>
        Public Sub TranslateFromStructure()
            If Not String.IsNullOrEmpty(EnumAssembly) And Not String.IsNullOrEmpty(EnumType) Then
                ' Builds an assembly-qualified name in the form "EnumType, EnumAssembly".
                Dim structureType As Type = Type.GetType(String.Format("{0}, {1}", EnumType, EnumAssembly))
                If (structureType.IsEnum) Then
                    ' A default enum instance is created only to get its full type name for the
                    ' prefix.
                    Dim enumValue As [Enum] = Activator.CreateInstance(structureType)
                    If Not enumValue Is Nothing Then
                        If Not String.IsNullOrEmpty(Text) Then
                            If Not HasBeenTranslated() Then
                                Text = enumValue.GetType().ToString() & "_" & Text
                                StoreTranslated(True)
                            End If
                        End If
                    End If
                Else
                    If Not String.IsNullOrEmpty(Text) Then
                        If Not HasBeenTranslated() Then
                            ' The text is used as the name of a static property on the type; text
                            ' with no matching property stays unchanged.
                            If Reflector.StaticHasProperty(structureType, Text) Then
                                Text = Reflector.StaticGetProperty(structureType, Text).ToString()
                                StoreTranslated(True)
                            End If
                        End If
                    End If
                End If
            End If
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            Try
                If (HtmlEncode) Then
                    ' MyBase.Text is written directly, which skips the overriding setter, so
                    ' translation and the Translated flag are not touched.
                    MyBase.Text = HttpUtility.HtmlEncode(Text)
                End If
                MyBase.Render(writer)
            Finally
                ' Decoding in Finally gives the text back its unencoded form for later reads, even
                ' if rendering throws.
                If (HtmlEncode) Then
                    MyBase.Text = HttpUtility.HtmlDecode(Text)
                End If
            End Try
        End Sub
    End Class
End Namespace
