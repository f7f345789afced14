' Gives a web user control three jobs: translated text, tabs that load extra user controls at run
' time, and key/value storage in view state. Init loads the language properties for the current
' culture and page path and fills fields marked ResourcedField. Load then builds the dynamic tabs
' from the DynamicTabsType and DynamicTabsTabStrip settings and places the deferred tab controls.
' Last, Load pushes the language values into child controls. The placed dynamic controls are kept
' in a list, so DynamicControlCallback can later pass one argument object through each of them.
' WriteResource goes the other way: it dumps the current texts into a ResX file next to the page.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Resources
Imports Telerik.Web.UI
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Integration
Imports LanguageProperty = SolneZa.SDK.Objects.LanguageProperty

Namespace UI
    Public Class UserControl
        Inherits System.Web.UI.UserControl

        ''' <summary>
        ''' Cached result of the ParentUserControl lookup; LoadDynamicControls assigns it directly
        ''' on each dynamic control it creates.
        ''' </summary>
        Private _ParentUserControl As UserControl = Nothing
        ''' <summary>
        ''' Cached result of the ParentPageView lookup, also assigned directly by
        ''' LoadDynamicControls.
        ''' </summary>
        Private _ParentPageView As RadPageView = Nothing
        ''' <summary>
        ''' Language properties for the current culture and page, read in EstablishLanguage at Init
        ''' and applied in LoadLanguageProperties at Load.
        ''' </summary>
        Private _Properties As ObjectList
        ''' <summary>
        ''' Dynamic controls already added to a page view; DynamicControlCallback walks this list,
        ''' and its count is what LoadDynamicControls returns.
        ''' </summary>
        Private dynamicControls As New ArrayList()
        ''' <summary>
        ''' Tab-postback dynamic controls whose content is held back until LoadUnselectedTabs
        ''' decides whether the tab is in use.
        ''' </summary>
        Private unselectedTabs As New ArrayList()

        ''' <summary>
        ''' Raised on a postback the first time a deferred tab's control is placed, that is, when
        ''' the tab's state attribute still reads False.
        ''' </summary>
        Public Event CreatedDynamicControlOnPostBack(ByVal sender As Object, ByVal e As DynamicControlCreatedArgs)
        ''' <summary>
        ''' Raised for each dynamic control that is placed immediately because its tab does not post
        ''' back.
        ''' </summary>
        Public Event CreatedDynamicControl(ByVal sender As Object, ByVal e As DynamicControlCreatedArgs)

        ''' <summary>
        ''' Optional message control; when it is Nothing, errors from LoadLanguageProperties go to
        ''' the log instead and DynamicControlCallback shows nothing.
        ''' </summary>
        Protected _Message As Message

        <ComponentModel.Browsable(True)>
        Public Property DynamicTabsType As String
            Get
                ' Stored in view state so the value survives postbacks; unset reads as empty, and
                ' Load treats empty as "no dynamic tabs".
                If ViewState(My.Resources.DynamicTabsType) Is Nothing Then Return String.Empty

                Return ViewState(My.Resources.DynamicTabsType).ToString()
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw (New ArgumentNullException(My.Resources.Exception_DynamicTabsType_Null))
                Else
                    ViewState(My.Resources.DynamicTabsType) = value
                End If
            End Set
        End Property

        <ComponentModel.Browsable(True)>
        Public Property DynamicTabsTabStrip As String
            Get
                ' ID passed to FindControl in Load; it must name a RadTabStrip whose MultiPage is
                ' set, because LoadDynamicControls reads tabstrip.MultiPage.
                If ViewState(My.Resources.DynamicTabsTabStrip) Is Nothing Then Return String.Empty

                Return ViewState(My.Resources.DynamicTabsTabStrip).ToString()
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw (New ArgumentNullException(My.Resources.Exception_DynamicTabsTabStrip_Null))
                Else
                    ViewState(My.Resources.DynamicTabsTabStrip) = value
                End If
            End Set
        End Property

        Public Overridable Property Message As Message
            Get
                Return _Message
            End Get
            Set(value As Message)
                _Message = value
            End Set
        End Property

        Protected Overridable ReadOnly Property SolneZaPage As Page
            Get
                Return Utility.Page
            End Get
        End Property

        Public Property ParentPageView As RadPageView
            Get
                If Not _ParentPageView Is Nothing Then
                    Return _ParentPageView
                End If

                ' The walk starts at this control itself and moves up through Parent. It matches
                ' only the exact RadPageView type, so a subclass of RadPageView is passed over. It
                ' returns Nothing when no ancestor qualifies, and in that case nothing is cached.
                Dim ctrl As Control = Me
                Do
                    If ctrl.GetType = GetType(RadPageView) Then
                        _ParentPageView = CType(ctrl, RadPageView)
                        Return _ParentPageView
                    End If
                    ctrl = ctrl.Parent
                Loop Until ctrl Is Nothing

                Return Nothing
            End Get
            Set(value As RadPageView)
                _ParentPageView = value
            End Set
        End Property

        Public Overridable Property ParentUserControl As UserControl
            Get
                ' Cached after the first lookup. LoadDynamicControls sets this on each dynamic
                ' control. The walk starts at the parent, so the nearest enclosing user control is
                ' found, not this one.
                If Not _ParentUserControl Is Nothing Then
                    Return _ParentUserControl
                End If

                Dim ctrl As Control = Me.Parent
                Do
                    ' CType throws for any control that is not this UserControl class, and the
                    ' Catch moves one level up. When the walk runs past the root, ctrl is Nothing
                    ' and the cast yields Nothing, so the getter returns Nothing.
                    Try
                        _ParentUserControl = CType(ctrl, UserControl)
                        Return _ParentUserControl
                    Catch
                        ctrl = ctrl.Parent
                    End Try
                Loop Until ctrl Is Nothing

                Return Nothing
            End Get
            Set(value As UserControl)
                _ParentUserControl = value
            End Set
        End Property

        Public Function IsVisible() As Boolean
            Return Utility.IsControlVisible(Me)
        End Function

        ''' <summary>
        ''' Runs at Init, ahead of Load, so fields marked ResourcedField already hold their
        ''' translated values before any Load handler reads them.
        ''' </summary>
        Private Sub UserComponent_Init(sender As Object, e As EventArgs) Handles Me.Init
            EstablishLanguage()
        End Sub

        ''' <summary>
        ''' Registers a control for DynamicControlCallback without adding it to any page or tab.
        ''' </summary>
        Public Sub AddDynamicControl(ByVal control As DynamicUserControl)
            dynamicControls.Add(control)
        End Sub

        Private Sub LoadUnselectedTabs(sender As Object, e As EventArgs)
            ' On the first request no tab can have been clicked, so every deferred tab stays
            ' unloaded.
            If Not IsPostBack Then Return

            Dim ctrl As String = Request.Form(My.Resources.Form_EventTarget)
            Dim arg As String = Request.Form(My.Resources.Form_EventArg)
            ' Absent form fields become empty strings so the comparisons below cannot meet
            ' Nothing.
            If ctrl Is Nothing Then ctrl = String.Empty
            If arg Is Nothing Then arg = String.Empty


            ' unselectedTabsArray
            For Each dynamicControl As DynamicUserControl In unselectedTabs
                ' A deferred control is placed when its tab is already selected, or when the
                ' posted event target is its tab strip and the argument equals the tab strip ID,
                ' the tab indicator, the control ID and the tab end joined together. Or does not
                ' short-circuit, so every part is evaluated.
                If dynamicControl.ParentTab.Selected Or (dynamicControl.ParentTab.TabStrip.UniqueID = ctrl And dynamicControl.ParentTab.TabStrip.UniqueID & _
                    My.Resources.Form_TabstripTabIndicator & dynamicControl.UniqueID & My.Resources.Form_TabstripTabEnd = arg) Then

                    ' Tab has been clicked and is dynamic post back, Init Dynamic Control
                    dynamicControl.ParentTab.Selected = True
                    ' Once the content is loaded, later clicks on this tab switch it on the client
                    ' without posting back.
                    dynamicControl.ParentTab.PostBack = False

                    dynamicControl.ParentPageView.Controls.Add(dynamicControl)
                    dynamicControls.Add(dynamicControl)

                    ' The state attribute was set to "False" in LoadDynamicControls, so CBool can
                    ' read it. The event therefore fires only on the first load of this tab, and
                    ' the attribute is then set to True so it does not fire again.
                    If Not CBool(dynamicControl.ParentTab.Attributes(My.Resources.DynamicTabState)) Then
                        RaiseEvent CreatedDynamicControlOnPostBack(Me, New DynamicControlCreatedArgs(dynamicControl))
                    End If
                    dynamicControl.ParentTab.Attributes(My.Resources.DynamicTabState) = CStr(True)
                ElseIf CBool(dynamicControl.ParentTab.Attributes(My.Resources.DynamicTabState)) Then
                    'Tab has not been clicked and not viewstate enabled, add to pageview collection
                    dynamicControl.ParentTab.PostBack = False

                    ' A tab that was loaded on an earlier postback has its control placed again,
                    ' because dynamic controls must be recreated on every request. No event is
                    ' raised this time.
                    dynamicControl.ParentPageView.Controls.Add(dynamicControl)
                    dynamicControls.Add(dynamicControl)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Both dynamic-tab settings must be non-empty; otherwise only the language properties are
        ''' applied.
        ''' </summary>
        Private Sub UserComponent_Load(sender As Object, e As EventArgs) Handles Me.Load
            If DynamicTabsTabStrip <> String.Empty And DynamicTabsType <> String.Empty Then
                ' FindControl searches this control's naming container, so the tab strip must be
                ' declared inside it.
                Dim tabstrip As RadTabStrip = CType(FindControl(DynamicTabsTabStrip), RadTabStrip)

                ' Adds Controls to respective dynamic tabstrip
                LoadDynamicControls(DynamicTabsType, tabstrip)

                ' Db Calls require, Init pointers after complete load
                LoadUnselectedTabs(sender, Nothing)
            End If

            'Load language properties into controls
            LoadLanguageProperties()
        End Sub

        ''' <summary>
        ''' For each field carrying a ResourcedField attribute with LoadResource set, it looks up
        ''' the property keyed by culture, page path, field name and Item_Text, and stores its value
        ''' in the field. A field with no matching property keeps its current value. The field scan
        ''' includes non-public instance fields of the runtime type.
        ''' </summary>
        Private Sub EstablishLanguage()

            ' Load all the language properties for this page
            _Properties = LanguageProperty.GetProperties(CultureInfo.CurrentCulture.Name, TemplateControl.AppRelativeVirtualPath)

            ' Set all the language properties to blank if they need them loaded from the resource file
            For Each objField As FieldInfo In Me.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                Dim objResourcedFieldAttributes() As Object = objField.GetCustomAttributes(GetType(ResourcedField), False)
                If Not objResourcedFieldAttributes Is Nothing Then
                    For Each objResourcedFieldAttribute As ResourcedField In objResourcedFieldAttributes
                        If objResourcedFieldAttribute.LoadResource Then

                            ' For example, a field named msgSaved gets the Value of the property
                            ' whose item is "msgSaved" for the current culture and this page.
                            Dim obj As LanguageProperty = CType(_Properties.FindByKey(CultureInfo.CurrentCulture.Name, TemplateControl.AppRelativeVirtualPath, objField.Name, My.Resources.Item_Text), LanguageProperty)
                            If Not obj Is Nothing Then objField.SetValue(Me, obj.Value)
                        End If
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Each property names a target through its Item and Property. For example, Item "lblName"
        ''' with Property "Text" sets lblName.Text, and Property "Font.Size" reads lblName.Font and
        ''' then sets its Size. Any exception ends the whole loop, so the properties after the
        ''' failing one are not applied.
        ''' </summary>
        Private Sub LoadLanguageProperties()
            Try
                ' Load all the language properties into the controls
                For Each obj As LanguageProperty In _Properties
                    ' The first part of Item is the control ID; a second part selects a tab within
                    ' a tab strip, or marks a grid column header.
                    Dim split() As String = obj.Item.Split(New Char() {"."c})

                    Dim radGridHeader As Boolean = False

                    ' Lookup ControlId
                    Dim ctrl As Control = Utility.FindControlById(Me, split(0))
                    ' When Item has a second part but the control is neither a tab strip nor a
                    ' grid header target, the second part is ignored and the first control is
                    ' used.
                    If split.Length > 1 AndAlso Not ctrl Is Nothing Then

                        ' SubId exists
                        If TypeOf (ctrl) Is RadTabStrip Then

                            'Lookup Tab Control
                            ctrl = CType(ctrl, RadTabStrip).FindControl(split(1))
                        ElseIf split(1) = My.Resources.Item_Header AndAlso GetType(Telerik.Web.UI.RadGrid).IsAssignableFrom(ctrl.GetType) Then

                            ' For a grid header, Property holds the column UniqueName rather than
                            ' a property name.
                            radGridHeader = True
                        End If
                    End If

                    ' If Control could not be found then skip, continue to attempt load next property
                    If Not ctrl Is Nothing Then
                        Dim fields() As String = obj.Property.Split(New Char() {"."c})
                        If fields.Length = 1 Then

                            ' Control property
                            If radGridHeader Then
                                Try
                                    Dim grid As Telerik.Web.UI.RadGrid = CType(ctrl, Telerik.Web.UI.RadGrid)

                                    ' A missing column makes FindByUniqueName throw GridException;
                                    ' the property is then deleted, so later requests stop trying
                                    ' it.
                                    grid.Columns.FindByUniqueName(obj.Property).HeaderText = obj.Value
                                Catch ex As GridException
                                    ' Nothing to do here, since a column doesn't exist with the matching UniqueName
                                    obj.Delete()
                                End Try
                            Else
                                Reflection.SetPropertyValue(ctrl, obj.Property, obj.Value)
                            End If
                        Else

                            ' Child property
                            Dim retVal As Object = ctrl

                            ' Get the last property in the list of properties
                            For x As Int32 = 0 To fields.Length - 2
                                ' Walks every segment but the last, so retVal ends up as the
                                ' object that owns the final property.
                                retVal = Reflection.GetPropertyValue(retVal, fields(x))
                            Next

                            Reflection.SetPropertyValue(retVal, fields(fields.Length - 1), obj.Value)
                        End If
                    End If
                Next
            Catch ex As Exception
                If Message Is Nothing Then
                    ' Without a message control the error is only logged, and the page still
                    ' renders with whatever values were already set.
                    LogManager.WriteError(ex)
                Else
                    Message.ShowErrorMessage(ex)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' The ResX file is written into the Lang_Folder beside the page file, named after the page
        ''' file with Extension_ResX added. Any existing file is first renamed with Extension_BAK,
        ''' and that backup is deleted only after the new file exists. Any culture other than
        ''' DefaultLang throws before anything is written.
        ''' </summary>
        Protected Sub WriteResource()
            ' Make sure language is set to en-US there is a problem otherwise
            If Not CultureInfo.CurrentCulture.Name.Equals(My.Resources.DefaultLang) Then Throw New Exception(String.Format(My.Resources.Exception_NotEnUS, CultureInfo.CurrentCulture.Name))

            ' TemplateControl.TemplateControl reaches one level further up the template chain than
            ' the TemplateControl used in EstablishLanguage.
            Dim strFilePath As String = Server.MapPath(TemplateControl.TemplateControl.AppRelativeVirtualPath)
            Dim strResXFilePath As String = Path.Combine(Path.Combine(Path.GetDirectoryName(strFilePath), My.Resources.Lang_Folder), Path.GetFileName(strFilePath)) & My.Resources.Extension_ResX

            ' Remove old backup as resource writer will throw exception if it already exists
            If File.Exists(strResXFilePath) Then File.Move(strResXFilePath, strResXFilePath & My.Resources.Extension_BAK)

            ' Create the resource file for English Language
            Dim rw As New ResXResourceWriter(strResXFilePath)

            ' Parse the language fields
            For Each objField As FieldInfo In Me.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                Dim objResourcedFieldAttributes() As Object = objField.GetCustomAttributes(GetType(ResourcedField), False)
                If Not objResourcedFieldAttributes Is Nothing Then
                    For Each objResourcedFieldAttribute As ResourcedField In objResourcedFieldAttributes
                        If objResourcedFieldAttribute.LoadResource Then
                            ' Writes each resourced field under its own name, the same key
                            ' EstablishLanguage looks up as the item.
                            rw.AddResource(objField.Name, objField.GetValue(Me))
                        End If
                    Next
                End If
            Next

            ' Parse control label fields
            ParseResources(rw, Controls)

            ' Write & close the resource file
            rw.Generate()
            ' Generate writes the resource data and Close releases the file; the backup check
            ' after this depends on the file having been written.
            rw.Close()

            ' Remove the resource file backup
            If File.Exists(strResXFilePath) Then File.Delete(strResXFilePath & My.Resources.Extension_BAK)
        End Sub

        ''' <summary>
        ''' For each visited control of a listed text-bearing type, including tabs of a RadTabStrip,
        ''' it writes its String Text or HeaderText under ID, Item_Terminator and the property name.
        ''' Empty values are skipped. It then recurses into child controls.
        ''' </summary>
        Protected Sub ParseResources(ByVal writer As System.Resources.ResXResourceWriter, ByVal controls As ControlCollection)
            Dim t As Type
            Dim propertyInfos() As PropertyInfo
            Dim x As Int32

            Dim allControls As New ArrayList

            ' Add TabStrip Items into the list, via flattening
            For Each ctrl As Control In controls
                allControls.Add(ctrl)

                ' Tabs are not in the Controls collection, so they are added to the list here;
                ' only the exact RadTab strip type is expanded this way.
                If ctrl.GetType Is GetType(RadTabStrip) Then
                    Dim tabStripControl As RadTabStrip = CType(ctrl, RadTabStrip)

                    For Each tab As RadTab In tabStripControl.Tabs
                        allControls.Add(tab)
                    Next
                End If
            Next

            For Each ctrl As Control In allControls
                t = ctrl.GetType

                If GetType(System.Web.UI.WebControls.Label).IsAssignableFrom(t) OrElse GetType(System.Web.UI.WebControls.HyperLink).IsAssignableFrom(t) OrElse
                GetType(System.Web.UI.WebControls.Button).IsAssignableFrom(t) OrElse GetType(System.Web.UI.WebControls.CheckBox).IsAssignableFrom(t) OrElse GetType(System.Web.UI.WebControls.RadioButton).IsAssignableFrom(t) OrElse
                GetType(System.Web.UI.WebControls.LinkButton).IsAssignableFrom(t) OrElse GetType(RadTab).IsAssignableFrom(t) Then
                    propertyInfos = t.GetProperties
                    For x = 0 To propertyInfos.Length - 1

                        ' Only Find properties of Type Text as we want to translate those values
                        If propertyInfos(x).Name = My.Resources.Item_Text Or propertyInfos(x).Name = My.Resources.Item_HeaderText Then
                            ' For example, a Label with ID lblTitle gives "lblTitle" followed by
                            ' Item_Terminator and "Text", which LoadLanguageProperties can later
                            ' split on '.' to find the control again.
                            Dim resourceName As String = ctrl.ID + My.Resources.Item_Terminator + propertyInfos(x).Name

                            If propertyInfos(x).PropertyType Is GetType(String) Then
                                Dim propertyValue As String = t.InvokeMember(propertyInfos(x).Name, BindingFlags.GetProperty, Nothing, ctrl, Nothing).ToString()

                                ' Only write the resource if it has a value
                                If propertyValue <> String.Empty Then writer.AddResource(resourceName, propertyValue)
                            End If
                        End If
                    Next
                End If

                ' Children of controls whose type name contains Namespace_SolneZa are not walked.
                If Not ctrl.GetType.ToString.IndexOf(My.Resources.Namespace_SolneZa) <> -1 Then
                    ParseResources(writer, ctrl.Controls)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Hides every descendant depth-first, leaving the passed control itself visible.
        ''' </summary>
        Private Sub DisableTabStrips(ByVal ctrl As Control)
            For Each c As Control In ctrl.Controls
                c.Visible = False
                DisableTabStrips(c)
            Next
        End Sub

        ''' <summary>
        ''' For a RadMultiPage only its page views are visited. Any other control's children outside
        ''' the listed types get Enabled set False when settable; otherwise they lose view state and
        ''' are hidden. Listed types are left as they are but still walked into.
        ''' </summary>
        Private Sub FindRadMultiPage(ByVal ctrl As Control)
            If TypeOf (ctrl) Is RadMultiPage Then
                Dim rmp As RadMultiPage = CType(ctrl, RadMultiPage)

                For Each p As RadPageView In rmp.PageViews
                    FindRadMultiPage(p)
                Next
            Else
                For Each c As Control In ctrl.Controls
                    If TypeOf (c) IsNot Label AndAlso TypeOf (c) IsNot Panel AndAlso TypeOf (c) IsNot TabPage _
                        AndAlso TypeOf (c) IsNot Message AndAlso TypeOf (c) IsNot RadGrid AndAlso TypeOf (c) IsNot RadPageView _
                        AndAlso TypeOf (c) IsNot HtmlTable AndAlso TypeOf (c) IsNot HtmlTableCell AndAlso TypeOf (c) IsNot HtmlTableRow Then
                        If Reflection.CanSetPropertyValue(c, My.Resources.Property_Enabled) Then
                            Reflection.SetPropertyValue(c, My.Resources.Property_Enabled, False)
                        Else
                            If Reflection.CanSetPropertyValue(c, My.Resources.Property_EnableViewState) Then _
                                Reflection.SetPropertyValue(c, My.Resources.Property_EnableViewState, False)

                            If Reflection.CanSetPropertyValue(c, My.Resources.Property_Visible) Then _
                                Reflection.SetPropertyValue(c, My.Resources.Property_Visible, False)
                        End If
                    End If

                    ' Children are walked whether or not they were just disabled or hidden, so
                    ' nested controls are handled too.
                    FindRadMultiPage(c)
                Next
            End If
        End Sub

        Protected Function GetLocalResourceMessage(ByVal key As String) As String
            Return GetLocalResourceMessage(key, Nothing)
        End Function

        ''' <summary>
        ''' A missing resource makes ToString fail on Nothing, and the Catch then returns the key
        ''' wrapped in the not-found prefix and suffix. Bad format placeholders end the same way.
        ''' The one-argument overload passes Nothing for args, so that text is returned without
        ''' String.Format.
        ''' </summary>
        Protected Function GetLocalResourceMessage(ByVal key As String, ByVal ParamArray args() As Object) As String
            If IsNothing(key) Then
                Throw (New ArgumentNullException(My.Resources.Exception_GetLocalResourceMessage_Key_Null))
            Else
                Try
                    Dim result As String = GetLocalResourceObject(key).ToString()

                    If result Is Nothing Then
                        Return My.Resources.LocalResourceNotFound_Prefix & key & My.Resources.LocalResourceNotFound_Suffix
                    Else
                        If args Is Nothing Then
                            Return result
                        Else
                            Return String.Format(result, args)
                        End If
                    End If
                Catch
                    Return My.Resources.LocalResourceNotFound_Prefix & key & My.Resources.LocalResourceNotFound_Suffix
                End Try
            End If
        End Function

        ''' <summary>
        ''' Reads the value from view state, so it survives postbacks of this control; a key that
        ''' was never set yields Nothing.
        ''' </summary>
        Public Function GetVariable(ByVal key As String) As Object
            If IsNothing(key) Then
                Throw (New ArgumentNullException(My.Resources.Exception_GetVariable_Key_Null))
            Else
                Return ViewState(key)
            End If
        End Function

        Public Sub SetVariable(ByVal key As String, ByVal value As Object)
            If IsNothing(key) Then
                Throw (New ArgumentNullException(My.Resources.Exception_SetVariable_Key_Null))
            Else
                ViewState(key) = value
            End If
        End Sub

        Public Sub RemoveVariable(ByVal key As String)
            If IsNothing(key) Then
                Throw (New ArgumentNullException(My.Resources.Exception_RemoveVariable_Key_Null))
            Else
                ' Removes the key only when it holds a value; a key stored with Nothing is left as
                ' it is.
                If Not IsNothing(ViewState(key)) Then ViewState.Remove(key)
            End If
        End Sub

        ''' <summary>
        ''' Starts the FindRadMultiPage walk at the given control; that control itself is not
        ''' changed, only its descendants.
        ''' </summary>
        Public Sub DisableControls(ByVal control As Control)
            FindRadMultiPage(control)
        End Sub

        ''' <summary>
        ''' Only records that are enabled, marked as a tab and allowed for the current user get a
        ''' tab. The component check decides whether a record is loaded, and its result is cached.
        ''' Tabs that do not post back are placed right away. Tabs that post back are queued in
        ''' unselectedTabs for LoadUnselectedTabs. The return value is the size of dynamicControls,
        ''' which includes controls added through AddDynamicControl.
        ''' </summary>
        Private Function LoadDynamicControls(ByVal controlType As String, ByVal tabstrip As RadTabStrip) As Integer
            If controlType Is Nothing Then
                Throw (New ArgumentNullException(My.Resources.Exception_LoadDynamicControls_Type_Null))
            End If

            Dim userControls As ObjectList = Objects.UserControl.GetUserControls(controlType)

            For Each userControlInfo As Objects.UserControl In userControls
                If userControlInfo.Enabled And userControlInfo.IsTab Then
                    If SecurityManager.CurrentUserHasRequiredUserControlPermissions(userControlInfo.ModuleId, userControlInfo.UserControlId) Then
                        Dim success As Boolean = False

                        ' The result is cached per page, user, module, component and selected
                        ' server (0 when none), so another server is checked again. For example,
                        ' page "Overview", user 12, module "server", component 3 and server 5 give
                        ' "DynamicTabPermissionCheck_Overview_12_server_3_5".
                        Dim cacheName As String = "DynamicTabPermissionCheck_" & Utility.GetCurrentPageName() & "_" & SDK.Session.GetCurrentUser().UserId & "_" & userControlInfo.ModuleId & "_" & userControlInfo.ComponentId & "_" & If(Objects.Server.GetSelectedServer() Is Nothing, 0, Objects.Server.GetSelectedServer().ServerId)

                        ' Both True and False results are cached, so a denied tab is not queried
                        ' again for the same key.
                        If Global.SolneZa.SDK.Cache.GetFromCache(cacheName) IsNot Nothing Then
                            ' If cached try to load cache
                            success = CBool(Global.SolneZa.SDK.Cache.GetFromCache(cacheName))
                        Else

                            ' Check Component Permissions
                            If userControlInfo.ComponentId > 0 And Not IsNothing(Objects.Server.GetSelectedServer()) Then

                                ' Check permissions if a Component is selected on this page
                                If Utility.GetCurrentPageName().ToLower.Equals("CurrentServer".ToLower) Or Utility.GetCurrentPageName().ToLower.Equals("Overview".ToLower) Then

                                    ' Current Server or Overview page Always Load Tab
                                    success = True
                                Else
                                    ' On other pages a component tab appears only if the selected
                                    ' server has that module and component enabled.
                                    Dim serverComp As New ServerEnabledComponent()

                                    serverComp.ServerId = Objects.Server.GetSelectedServer().ServerId
                                    serverComp.ModuleId = userControlInfo.ModuleId
                                    serverComp.ComponentId = userControlInfo.ComponentId

                                    If serverComp.Find() Then

                                        ' If the Component Exists on the Object, then load
                                        success = True
                                    End If
                                End If
                            ElseIf userControlInfo.ModuleId <> "server" And userControlInfo.ComponentId > 0 Then

                                ' Check Component Permissions cross-Component
                                Dim columnList As New ColumnList()
                                ' Without a selected server, a component tab outside the "server"
                                ' module is shown when at least one server has that component
                                ' enabled anywhere.
                                Dim tableList As New TableList()
                                Dim whereList As New WhereList()

                                ' Database Params
                                columnList.Add(My.Resources.Column_Rows, SqlFunction.Count)
                                tableList.Add(My.Resources.Table_ServerEnabledComponentSettings)
                                whereList.Add(My.Resources.ModuleId_Field, userControlInfo.ModuleId)
                                whereList.Add(My.Resources.ComponentId_Field, userControlInfo.ComponentId)

                                ' Counting rows gives a one-row result, so cell (0,0) holds the
                                ' count; an empty or missing table counts as "not installed".
                                Dim dt As DataTable = SolneZaPage.DatabaseConnection.TableSelect(columnList, tableList, whereList)
                                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                                    ' Load if 1 or more Server Enabled Component has been installed
                                    success = CInt(dt.Rows(0)(0)) > 0
                                Else

                                    ' Do not load the new SolneZa tab
                                    success = False
                                End If
                            Else

                                ' No Component selected load tab
                                success = True
                            End If

                            Global.SolneZa.SDK.Cache.StoreToCache(cacheName, success)
                        End If


                        If success Then
                            ' The loaded control must derive from DynamicUserControl, or the cast
                            ' throws.
                            Dim dynamicControl As DynamicUserControl = CType(Utility.Page.LoadControl(userControlInfo.UserControlPath), DynamicUserControl)

                            ' For example, type "Server", module "my-mod", control id 7 and path
                            ' "~/x/Disk.ascx" give Server, my_mod, 7 and Disk, joined by
                            ' UserControlId_Terminator. The same ID is built on every request, so
                            ' it also serves as the tab value and the page-view name.
                            dynamicControl.ID = controlType & My.Resources.UserControlId_Terminator & userControlInfo.ModuleId.Replace("-"c, "_"c) & My.Resources.UserControlId_Terminator & userControlInfo.UserControlId & My.Resources.UserControlId_Terminator & Path.GetFileNameWithoutExtension(userControlInfo.UserControlPath)

                            ' The page view and the tab are looked up before being created, so if
                            ' they are already in the tab strip on a postback they are reused
                            ' rather than duplicated.
                            Dim pageview As RadPageView = CType(tabstrip.MultiPage.FindControl(dynamicControl.ID & My.Resources.PageView_Postfix), RadPageView)

                            If pageview Is Nothing Then
                                pageview = New RadPageView()
                                pageview.ID = dynamicControl.ID & My.Resources.PageView_Postfix
                                pageview.SkinID = My.Resources.TelerikSkinName
                                tabstrip.MultiPage.PageViews.Add(pageview)
                            End If

                            Dim tab As RadTab = tabstrip.FindTabByValue(dynamicControl.ID)
                            If tab Is Nothing Then
                                tab = New RadTab(userControlInfo.TabHeader)

                                tab.PageViewID = pageview.ID
                                tab.Value = dynamicControl.ID
                                tabstrip.Tabs.Add(tab)
                            End If

                            ' The postback flag is set again on every request, including for a tab
                            ' that was found rather than created.
                            tab.PostBack = userControlInfo.TabPostBack

                            dynamicControl.IsDynamicControl = True
                            dynamicControl.ParentUserControl = Me
                            dynamicControl.ParentTab = tab
                            dynamicControl.ParentPageView = pageview
                            If Not userControlInfo.TabPostBack Then
                                pageview.Controls.Add(dynamicControl)
                                dynamicControls.Add(dynamicControl)
                                RaiseEvent CreatedDynamicControl(Me, New DynamicControlCreatedArgs(dynamicControl))
                            Else
                                ' The attribute is set to "False" only when it is empty, so a
                                ' "True" already stored by LoadUnselectedTabs is kept.
                                If String.IsNullOrEmpty(CStr(dynamicControl.ParentTab.Attributes(My.Resources.DynamicTabState))) Then dynamicControl.ParentTab.Attributes(My.Resources.DynamicTabState) = CStr(False)
                                unselectedTabs.Add(dynamicControl)
                            End If
                        End If
                    End If
                End If
            Next

            Return dynamicControls.Count
        End Function

        ''' <summary>
        ''' The same args object goes to each control in order, so messages and status set by one
        ''' control are still present for the next. Its messages are shown after every call when a
        ''' Message control exists. The result is False if ReturnStatus reads AbortError after any
        ''' call.
        ''' </summary>
        Public Function DynamicControlCallback(ByVal args As DynamicControlCallbackArgs) As Boolean
            Dim hasError As Boolean = False

            For Each dynamicControl As DynamicUserControl In dynamicControls
                dynamicControl.ParentCallback(Me, args)

                If Message IsNot Nothing Then
                    If args.ErrorMessage IsNot Nothing AndAlso Not args.ErrorMessage.Trim.Equals(String.Empty) Then Message.ShowErrorMessage(args.ErrorMessage, Nothing)
                    If args.WarningMessage IsNot Nothing AndAlso Not args.WarningMessage.Trim.Equals(String.Empty) Then Message.ShowWarningMessage(args.WarningMessage)
                    If args.Message IsNot Nothing AndAlso Not args.Message.Trim.Equals(String.Empty) Then Message.ShowMessage(args.Message)
                End If

                If args.ReturnStatus = ReturnStatus.AbortError Then hasError = True
            Next

            Return (Not hasError)
        End Function

        ''' <summary>
        ''' Default reply for callbacks raised by dynamic controls: a SafeError response carrying
        ''' the page's module ID. Subclasses override it to act on the callback.
        ''' </summary>
        Public Overridable Function CallbackFromDynamicControl(ByVal sender As Object, ByVal e As DynamicControlCallbackArgs) As CommandResponse
            Return New CommandResponse(SolneZaPage.ModuleId, ReturnStatus.SafeError)
        End Function
    End Class
End Namespace
