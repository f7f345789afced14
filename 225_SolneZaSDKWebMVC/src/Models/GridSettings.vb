Imports Kendo.Mvc.UI

Namespace Models

    ''' <summary>
    ''' Grid Configuration
    ''' </summary>
    Public Class GridSettings

        ''' <summary>
        ''' Constructor
        ''' </summary>
        Public Sub New()
            ' Name starts as an empty string rather than Nothing, so string operations on it do
            ' not fail before it is set.
            Me.Name = ""
            ' The New button starts hidden; NewText and NewIcon only hold its defaults until a
            ' caller sets EnableNew to True.
            Me.EnableNew = False
            Me.NewText = "New"
            Me.NewIcon = String.Empty
            ' The toolbar buttons and grid features below start enabled; callers switch off what a
            ' page does not need.
            Me.EnableRefresh = True
            Me.EnableExport = True
            Me.EnableReOrder = True
            Me.EnableSettings = True
            Me.EnableGroup = True
            Me.EnableSort = True
            Me.EnableFilter = True
            Me.EnableKeyboard = True
            Me.EnableScriptEvents = True
            Me.EnablePaging = True
            Me.EnableResize = True
            ' Both scroll options start off while paging starts on; turning on EnableScrollVirtual
            ' alone leaves EnableScroll False.
            Me.EnableScroll = False
            Me.EnableScrollVirtual = False
            ' Selection starts off, but mode and type are still preset to Single and Row, so
            ' setting only EnableSelection keeps single-row values in place.
            Me.EnableSelection = False
            Me.SelectionMode = GridSelectionMode.Single
            Me.SelectionType = GridSelectionType.Row
            ' A new list per instance, so links can be added straight away without a null check
            ' and are never shared between grids.
            Me.CustomOptionLinks = New List(Of GridSettingCustomLink)
        End Sub

        ''' <summary>
        ''' Get or set the CustomOptionLinks
        ''' </summary>
        Public Property CustomOptionLinks As List(Of GridSettingCustomLink)

        ''' <summary>
        ''' Get or set a value that indicates the Name
        ''' </summary>
        Public Property Name As String

        ''' <summary>
        ''' Get or set a value that indicates if New Button is visible
        ''' </summary>
        Public Property EnableNew As Boolean

        ''' <summary>
        ''' Get or set a value that indicates new button text
        ''' </summary>
        Public Property NewText As String

        ''' <summary>
        ''' Get or set a value that indicates new icon 
        ''' </summary>
        Public Property NewIcon As String

        ''' <summary>
        ''' Get or set a value that indicates if refresh button is visible
        ''' </summary>
        Public Property EnableRefresh As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if export button is visible
        ''' </summary>
        Public Property EnableExport As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the reorder button is visible
        ''' </summary>
        Public Property EnableReOrder As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the settings button is visible
        ''' </summary>
        Public Property EnableSettings As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the grouping is enabled
        ''' </summary>
        Public Property EnableGroup As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the sort is enabled
        ''' </summary>
        Public Property EnableSort As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the filter is enabled
        ''' </summary>
        Public Property EnableFilter As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the keyboard is enabled
        ''' </summary>
        Public Property EnableKeyboard As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the script events are enabled
        ''' </summary>
        Public Property EnableScriptEvents As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the paging is enabled
        ''' </summary>
        Public Property EnablePaging As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the resize is enabled
        ''' </summary>
        Public Property EnableResize As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the Scroll is enabled
        ''' </summary>
        Public Property EnableScroll As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the Scroll Virtual is enabled
        ''' </summary>
        Public Property EnableScrollVirtual As Boolean

        ''' <summary>
        ''' Get or set a value that indicates if the Selection is enabled
        ''' </summary>
        Public Property EnableSelection As Boolean

        ''' <summary>
        ''' Get or set a value that indicates the Selection Mode
        ''' </summary>
        Public Property SelectionMode As GridSelectionMode

        ''' <summary>
        ''' Get or set a value that indicates the Selection Type
        ''' </summary>
        Public Property SelectionType As GridSelectionType

    End Class

End Namespace
