' A LinkButton that also acts as an ASP.NET AJAX script control: it keeps dialog settings in view
' state, passes them to a client-side component through a script descriptor, and raises
' DialogReturn with the value read from a hidden form field it registers. OnLoad registers that
' hidden field and subscribes to the default Telerik ajax manager. PreRender registers the control
' with the page's ScriptManager, and Render registers the descriptors after writing the link
' markup. A returned value reaches the server either through an ajax request whose argument is
' this control's UniqueID or through a postback whose event argument matches a fixed value.
Imports System.Web.UI

Namespace UI

#Region " DialogLinkButton "

    Public Class DialogLinkButton
        Inherits LinkButton
        Implements IScriptControl

        ''' <summary>
        ''' The argument is read from the posted form by the hidden field's name, so it is Nothing
        ''' when that field was not posted.
        ''' </summary>
        Public Event DialogReturn(returnValue As String)

        ''' <summary>
        ''' The getter returns an empty string while unset. The setter rejects Nothing with
        ''' ArgumentNullException, so once set the value can only be replaced, never cleared back to
        ''' unset.
        ''' </summary>
        Public Property DialogCallBackFunction As String
            Get
                If Me.ViewState("") Is Nothing Then
                    Return String.Empty
                Else
                    Return Me.ViewState("").ToString()
                End If
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("")
                End If
                Me.ViewState("") = value
            End Set
        End Property

        Public Property DialogName As String
            Get
                If Me.ViewState("") Is Nothing Then
                    Return ""
                Else
                    Return Me.ViewState("").ToString()
                End If
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("")
                End If
                Me.ViewState("") = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the two properties above, this one accepts Nothing, and the getter then returns
        ''' an empty string. GetScriptDescriptors passes the value through ResolveUrl, so an
        ''' app-relative "~/" path reaches the client already resolved.
        ''' </summary>
        Public Property DialogUrl As String
            Get
                If Me.ViewState("") Is Nothing Then
                    Return String.Empty
                Else
                    Return CStr(Me.ViewState(""))
                End If
            End Get
            Set(value As String)
                Me.ViewState("") = value
            End Set
        End Property

        ''' <summary>
        ''' When True, Render copies OnClientClick into a rendered attribute and OnLoad skips the
        ''' base OnLoad.
        ''' </summary>
        Public Property UseCustomOnClick As Boolean
            Get
                If Me.ViewState("") Is Nothing Then
                    Return False
                Else
                    Return CBool(Me.ViewState(""))
                End If
            End Get
            Set(value As Boolean)
                Me.ViewState("") = value
            End Set
        End Property

        ''' <summary>
        ''' The script is formatted with the ClientID and registered under a key built from the
        ''' ClientID, so the script is registered once per control in each response even if this is
        ''' called repeatedly.
        ''' </summary>
        Public Sub ShowDialog()
            Dim script As String = ""
            script = String.Format(script, Me.ClientID)
            ScriptManager.RegisterStartupScript(Me.Page, Me.Page.GetType(), Me.ClientID & "", String.Format("", script), True)
        End Sub

        ''' <summary>
        ''' OnLoad attaches this handler to the shared ajax manager, which fires for every ajax
        ''' request on the page. Comparing the argument with UniqueID makes only this control react.
        ''' </summary>
        Public Sub AjaxRequest(sender As Object, e As Telerik.Web.UI.AjaxRequestEventArgs)
            If e.Argument.Equals(Me.UniqueID) Then
                RaiseEvent DialogReturn(Me.Page.Request.Form(Me.ClientID & ""))
            End If
        End Sub

        ''' <summary>
        ''' A postback whose argument matches the dialog marker raises DialogReturn instead of the
        ''' normal click. Any other argument falls through to the LinkButton behaviour.
        ''' </summary>
        Protected Overrides Sub RaisePostBackEvent(eventArgument As String)
            If eventArgument.Equals("") Then
                RaiseEvent DialogReturn(Me.Page.Request.Form(Me.ClientID & ""))
            Else
                MyBase.RaisePostBackEvent(eventArgument)
            End If
        End Sub

        ''' <summary>
        ''' The descriptors are registered here, after the markup, and need the PreRender
        ''' registration to have happened first. The page must contain a ScriptManager.
        ''' </summary>
        Protected Overrides Sub Render(writer As HtmlTextWriter)
            If UseCustomOnClick Then
                Me.Attributes("") = OnClientClick
            End If
            MyBase.Render(writer)
            ScriptManager.GetCurrent(Me.Page).RegisterScriptDescriptors(Me)
        End Sub

        ''' <summary>
        ''' The ajax handler is added again on every request because the control instance is rebuilt
        ''' for each request. Hidden controls register neither the field nor the handler.
        ''' </summary>
        Protected Overrides Sub OnLoad(e As EventArgs)
            DisableOnSubmit = False
            If Not UseCustomOnClick Then
                MyBase.OnLoad(e)
            End If
            If Not Me.DesignMode And Me.Visible Then
                ScriptManager.RegisterHiddenField(Me.Page, Me.ClientID & "", String.Empty)
                If Utility.Page.DefaultAjaxManager IsNot Nothing Then
                    AddHandler Utility.Page.DefaultAjaxManager.AjaxRequest, AddressOf AjaxRequest
                End If
            End If
        End Sub

        ''' <summary>
        ''' The three values are read at render time, so changes made during the page cycle up to
        ''' Render reach the client.
        ''' </summary>
        Public Function GetScriptDescriptors() As IEnumerable(Of ScriptDescriptor) Implements IScriptControl.GetScriptDescriptors
            Dim descriptors As New List(Of ScriptDescriptor)()
            Dim descriptor As New ScriptControlDescriptor("", Me.ClientID)
            descriptor.AddProperty("", DialogCallBackFunction)
            descriptor.AddProperty("", DialogName)
            descriptor.AddProperty("", Me.ResolveUrl(DialogUrl))
            descriptors.Add(descriptor)
            Return descriptors
        End Function

        Public Function GetScriptReferences() As IEnumerable(Of ScriptReference) Implements IScriptControl.GetScriptReferences
            Dim references As New List(Of ScriptReference)()
            references.Add(New ScriptReference(Me.ResolveUrl("")))
            Return references
        End Function

        Private Sub DialogLinkButton_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            ScriptManager.GetCurrent(Me.Page).RegisterScriptControl(Of DialogLinkButton)(Me)
        End Sub

    End Class

#End Region

End Namespace
