' Builds one table row for a slider field in a dynamic form. The row holds an optional selection
' cell with a checkbox, a label cell, and a value cell with a text label and a RadSlider.
' FrameworkInitialize calls __BuildControlTree, which adds the four top-level children in a fixed
' order. The row's render delegate then writes them by index 0 to 3, so that order must not
' change. Output depends on CanDisplay and EnableSelection when the control renders.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formviewer_slider_ascx
        Inherits Global.Web.Base.Slider1

        ''' <summary>
        ''' Shared by all instances, so it becomes True on the first construction in the app domain
        ''' and stays True.
        ''' </summary>
        Private Shared __initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Ties this instance to its markup path; the framework uses it to resolve relative
            ' URLs and themes.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/Slider.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Returning False stops handlers from being wired automatically by name, such as
                ' Page_Load.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "            ")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSelected() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
            ' Stores the new checkbox in the CheckBoxSelected member so other code on the class
            ' can reach it.
            Me.CheckBoxSelected = __ctrl
            __ctrl.SkinID = "CheckBox"
            ' Set after SkinID so the matching skin from the page theme is applied to this
            ' checkbox.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxSelected"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim __ctrl As New LiteralControl(vbCrLf & "        ")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTDSelected() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            Me.TDSelected = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Centered")
            __ctrl.ID = "TDSelected"
            ' The cell has no render delegate, so it renders its children in the order they are
            ' added here: whitespace, the checkbox, then whitespace.
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control2()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSelected()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl3)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSlider() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
            Me.LabelSlider = __ctrl
            __ctrl.SkinID = "LabelSliderName"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelSlider"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTDLabel() As HtmlTableCell
            Dim __ctrl As New HtmlTableCell("td")
            Me.TDLabel = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName Top")
            __ctrl.ID = "TDLabel"
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSlider()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            ' Replaces the cell's default child rendering so the label can be wrapped in an HTML
            ' label element.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderTDLabel))
            Return __ctrl
        End Function

        Private Sub __RenderTDLabel(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "            <label for=""")
            ' Slider1 is assigned later, in __BuildControlSlider1, but the whole tree is built
            ' before rendering starts, so it is set by the time this runs.
            __w.Write(Me.Slider1.ClientID)
            __w.Write(""">")
            ' Index 0 is LabelSlider, the only child added to this cell.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write("</label>" & vbCrLf & "        ")
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSliderValue() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
            Me.LabelSliderValue = __ctrl
            __ctrl.SkinID = "LabelSlider"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelSliderValue"
            ' With view state off, text set on the server is not kept across postbacks. It must be
            ' set again on each request.
            __ctrl.EnableViewState = False
            __ctrl.Text = ""
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSlider1() As RadSlider
            Dim __ctrl As New RadSlider()
            Me.Slider1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "Slider1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:inline-block")
            ' These name client-side script functions, which must exist on the page or the
            ' slider's client events fail.
            __ctrl.OnClientValueChanged = "GlobalSliderChanged"
            __ctrl.OnClientLoad = "GlobalSliderLoad"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_slider_ascx)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControlTDSelected()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControlTDLabel()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelSliderValue()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As RadSlider = Me.__BuildControlSlider1()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' When CanDisplay is False, nothing is written at all, not even the row tags.
            If Me.CanDisplay Then
                __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
                ' When EnableSelection is False, the checkbox cell is skipped, so the row has one
                ' fewer cell.
                If Me.EnableSelection Then
                    parameterContainer.Controls(0).RenderControl(__w)
                    __w.Write(vbCrLf & "        ")
                End If
                parameterContainer.Controls(1).RenderControl(__w)
                __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
                ' The value label and the slider are written one after the other inside the
                ' FieldValue cell.
                parameterContainer.Controls(2).RenderControl(__w)
                parameterContainer.Controls(3).RenderControl(__w)
                __w.Write(vbCrLf & "    </tr>" & vbCrLf)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Runs after the base initialization so the child tree exists before the later page
            ' lifecycle stages.
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
