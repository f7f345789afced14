Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.DynamicForms
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.UI

Namespace DynamicForms

    ''' <summary>
    ''' Provides an interface to interact with a form viewer
    ''' </summary>
    Public Interface FormViewerInterface
        ''' <summary>
        ''' Determines whether a variable can be selected
        ''' </summary>
        Property EnableSelection As Boolean

        ''' <summary>
        ''' The parent user control the form is in
        ''' </summary>
        Property ParentUserControl As UI.UserControl

        Property Message As Message

        ''' <summary>
        ''' The three overloads share their first four parameters; each longer one appends template
        ''' and comment type arguments, then selected variables.
        ''' </summary>
        Sub SetFormDataSource(ByVal defaultVariables As ObjectList, ByVal customVariables As ObjectList, ByVal values As XmlField, ByVal source As Object)
        Sub SetFormDataSource(ByVal defaultVariables As ObjectList, ByVal customVariables As ObjectList, ByVal values As XmlField, ByVal source As Object, ByVal template As String, ByVal currentTemplate As String, ByVal commentTypes As CommentTypes)
        Sub SetFormDataSource(ByVal defaultVariables As ObjectList, ByVal customVariables As ObjectList, ByVal values As XmlField, ByVal source As Object, ByVal template As String, ByVal currentTemplate As String, ByVal commentTypes As CommentTypes, ByVal selectedVariables() As String)

    End Interface

    ''' <summary>
    ''' Each member has an explicit number, so the integer values stay the same even if members are
    ''' reordered.
    ''' </summary>
    Public Enum ItemFileSourceFormat
        FileName = 0
        FileNameNoExtension = 1
        RelativeFilePath = 2
        RelativeFilePathNoExtension = 3
        FullFilePath = 4
        FullFilePathNoExtension = 5
    End Enum

    Public Enum ItemFileSystemSourceType
        Files = 0
        Directories = 1
    End Enum

    ''' <summary>
    ''' FileSystem pairs with the file format and source type enums above.
    ''' </summary>
    Public Enum ItemDataSource
        CustomList = 0
        FileSystem = 1
    End Enum

    ''' <summary>
    ''' Provides an interface to interact with a form item's popup editor
    ''' </summary>
    Public Interface IItemConfig
        Property ParentPanel As Panel

        ''' <summary>
        ''' Editor settings cross this interface only as a string, and each implementation defines
        ''' its format.
        ''' </summary>
        Function GetConfig() As String

        Sub SetConfig(ByVal config As String)

    End Interface

End Namespace
