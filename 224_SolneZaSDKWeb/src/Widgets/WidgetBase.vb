Imports System.ComponentModel
Imports Telerik.Web.UI
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Web.UI
Imports System.Web.UI

Namespace Widgets

#Region " WidgetBase Class "

''' <summary>
''' Base user control for widgets, holding the IDs, configuration, dock and panel that the host
''' assigns through WidgetInterface, and relaying dock and settings events to listeners.
''' </summary>
Public Class WidgetBase
    Inherits SolneZa.SDK.Web.UI.UserControl
    Implements SolneZa.SDK.Web.Widgets.WidgetInterface

    Private mXmlHttpPanel As SolneZa.SDK.Web.UI.XmlHttpPanel
    Private mWidgetModuleId As String
    Private mWidgetUserControlId As Integer
    Private mWidgetConfiguration As Database.XmlField
    Private mWidgetId As Integer
    ''' <summary>
    ''' Declared WithEvents, so assigning Dock unhooks the previous dock and hooks mDock_Command to
    ''' the new one.
    ''' </summary>
    Private WithEvents mDock As Telerik.Web.UI.RadDock

#Region " Properties "

    Public Property Configuration() As Database.XmlField Implements WidgetInterface.Configuration
        Get
            Return mWidgetConfiguration
        End Get
        Set(ByVal value As Database.XmlField)
            mWidgetConfiguration = value
        End Set
    End Property

    Public Property Dock As Telerik.Web.UI.RadDock Implements SolneZa.SDK.Web.Widgets.WidgetInterface.Dock
        Get
            Return mDock
        End Get
        Set(ByVal value As Telerik.Web.UI.RadDock)
            mDock = value
        End Set
    End Property

    ''' <summary>
    ''' VB lets only the declaring class raise an event, so derived widgets call this to raise
    ''' SaveSettings.
    ''' </summary>
    Protected Sub TriggerSaveSettings(ByVal sender As Object, ByVal e As SolneZa.SDK.Web.Widgets.SaveSettingsEventArgs)
        RaiseEvent SaveSettings(sender, e)
    End Sub

    Public Event SaveSettings(ByVal sender As Object, ByVal e As SolneZa.SDK.Web.Widgets.SaveSettingsEventArgs) Implements SolneZa.SDK.Web.Widgets.WidgetInterface.SaveSettings

    ''' <summary>
    ''' The ID properties only store values; none of them is validated.
    ''' </summary>
    Public Property WidgetId() As Integer Implements SolneZa.SDK.Web.Widgets.WidgetInterface.WidgetId
        Get
            Return mWidgetId
        End Get
        Set(ByVal value As Integer)
            mWidgetId = value
        End Set
    End Property

    Public Property WidgetModuleId() As String Implements SolneZa.SDK.Web.Widgets.WidgetInterface.WidgetModuleId
        Get
            Return mWidgetModuleId
        End Get
        Set(value As String)
            mWidgetModuleId = value
        End Set
    End Property

    Public Property WidgetUserControlId() As Integer Implements SolneZa.SDK.Web.Widgets.WidgetInterface.WidgetUserControlId
        Get
            Return mWidgetUserControlId
        End Get
        Set(value As Integer)
            mWidgetUserControlId = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards the dock's Command event as Dock_Command; nothing is raised while Dock is
    ''' unassigned.
    ''' </summary>
    Private Sub mDock_Command(ByVal sender As Object, ByVal e As Telerik.Web.UI.DockCommandEventArgs) Handles mDock.Command
        RaiseEvent Dock_Command(sender, e)
    End Sub

    Public Event Dock_Command(ByVal sender As Object, ByVal e As Telerik.Web.UI.DockCommandEventArgs)

#End Region

#Region " XmlHttpPanel "

    Public ReadOnly Property XmlHttpPanel() As SolneZa.SDK.Web.UI.XmlHttpPanel Implements WidgetInterface.XmlHttpPanel
        Get
            Return mXmlHttpPanel
        End Get
    End Property

    ''' <summary>
    ''' Protected, so only a derived widget can supply the panel that XmlHttpPanel exposes
    ''' read-only.
    ''' </summary>
    Protected Sub SetXmlHttpPanel(ByVal xmlHttpPanel As SolneZa.SDK.Web.UI.XmlHttpPanel)
        mXmlHttpPanel = xmlHttpPanel
    End Sub

#End Region

End Class

#End Region

End Namespace
