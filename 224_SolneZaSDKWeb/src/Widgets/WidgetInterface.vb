' Describes a widget by its module, user control and widget identifiers, a Telerik RadDock, an XML
' configuration and a read-only panel, and raises SaveSettings through its nested delegate.
Imports Telerik.Web.UI
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Database

Namespace Widgets

    ''' <summary>
    ''' Represents a widget
    ''' </summary>
    Public Interface WidgetInterface

        Property WidgetModuleId As String

        Property WidgetUserControlId As Integer

        Property WidgetId As Integer

        Property Dock As RadDock

        Property Configuration As XmlField

        ReadOnly Property XmlHttpPanel As XmlHttpPanel

        Delegate Sub SaveSettingsEventHandler(sender As Object, e As SaveSettingsEventArgs)

        Event SaveSettings As SaveSettingsEventHandler

    End Interface

End Namespace
