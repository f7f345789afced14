' Declares the controls of a user control that shows a hosted service's FTP, server and
' fast-download links, its status, process ID and start time. Each access item pairs a placeholder
' with a caption label and a hyperlink, and WithEvents lets handlers bind to these fields through
' Handles clauses.
Imports Web.GameHosting
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Net
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports SolneZa.GameHosting.SDK.Objects

Partial Class ServiceInformation
    Inherits SolneZa.SDK.Web.UI.UserControl


    ''' <summary>
    ''' The placeholder wraps the FTP label and link, so its Visible setting shows or hides both
    ''' together.
    ''' </summary>
    Protected WithEvents PlaceHolderFtpAccess As SolneZa.SDK.Web.UI.PlaceHolder

    Protected WithEvents LabelFtp As SolneZa.SDK.Web.UI.Label

    Protected WithEvents HyperLinkFtpDisplay As SolneZa.SDK.Web.UI.HyperLink

    Protected WithEvents PlaceHolderServer As SolneZa.SDK.Web.UI.PlaceHolder

    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label

    Protected WithEvents HyperLinkServer As SolneZa.SDK.Web.UI.HyperLink

    Protected WithEvents PlaceHolderFastDownloadAccess As SolneZa.SDK.Web.UI.PlaceHolder

    Protected WithEvents LabelFastDownload As SolneZa.SDK.Web.UI.Label

    Protected WithEvents HyperLinkFastDownloadDisplay As SolneZa.SDK.Web.UI.HyperLink

    Protected WithEvents LabelServiceStatus As SolneZa.SDK.Web.UI.Label

    Protected WithEvents LabelServiceStatusDisplay As SolneZa.SDK.Web.UI.Label

    Protected WithEvents LabelServicePid As SolneZa.SDK.Web.UI.Label

    ''' <summary>
    ''' This is a table row rather than a label, so the start-time caption and value can be hidden
    ''' as one unit.
    ''' </summary>
    Protected WithEvents TRStartedOn As System.Web.UI.HtmlControls.HtmlTableRow

    Protected WithEvents LabelStartedOn As SolneZa.SDK.Web.UI.Label

    Protected WithEvents LabelStartedOnDisplay As SolneZa.SDK.Web.UI.Label

End Class
