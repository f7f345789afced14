' Builds the control tree for an upload dialog page: a head with a title and an optional
' animated-bar style, and a form with three file inputs, a result label for each, an error label,
' an upload button and two kinds of progress indicator. FrameworkInitialize calls
' BuildControlTree, which calls the Build functions in document order. Each function stores the
' control it makes in a page field before returning it. Literal markup and server controls are
' added to a parent in strict order, so the sequence of AddLiteral and AddParsed calls is the
' rendered HTML. Table tags opened in one literal are closed in a later one.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class public_filesystem_upload_aspx
    Inherits Monitor.Web.Base.Upload

    ''' <summary>
    ''' Whitespace only; it indents the next control inside a cell without closing any tag.
    ''' </summary>
    Private Const RowSpacerEnd As String = vbCrLf & "                "

    ''' <summary>
    ''' Closes the current table cell and opens a FieldValue cell in the same row, so each file row
    ''' ends up with three cells: name, input and result.
    ''' </summary>
    Private Const NextCell As String = vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                "

    ''' <summary>
    ''' Closes the current cell and row, then opens a new row and its FieldName cell. It is used
    ''' between file rows, but not after the last one, whose row is closed by a separate literal.
    ''' </summary>
    Private Const NextFileRow As String = vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                "

    ''' <summary>
    ''' Built once per application domain and shared by all requests. The first list item is the
    ''' grey background. Every later item is a skewed stripe 7% wide with a 5% right margin. Each
    ''' stripe animates from left -10% to 3% every 0.5s and repeats, so the stripes appear to drift
    ''' without end. The list is 200% wide and the container hides overflow, so stripes outside the
    ''' 450px box are clipped.
    ''' </summary>
    Private Shared ReadOnly InfiniteProgressBarCss As String = String.Join(vbCrLf, New String() {
        "",
        "            @import url(https://fonts.googleapis.com/css?family=Open+Sans:700);",
        "",
        "            /*** set body ***/",
        "",
        "            body {",
        "              background: #333;",
        "              height: 100%;",
        "              width: 100%;",
        "            }",
        "",
        "            /*** set title ***/",
        "            h3 {",
        "              font-family: ""Open sans"";",
        "              color: #fff;",
        "              font-size: 200%;",
        "              text-align: center;",
        "              text-shadow: 2px 1px 6px #111;",
        "            }",
        "",
        "            div#infiniteProgressBar {",
        "              width: 450px;",
        "              position: relative;",
        "              margin: 0 auto;",
        "            }",
        "",
        "            div.impress{",
        "              position: absolute;",
        "              width: 450px;",
        "              height: 20px;",
        "              background: #4c4c4c;",
        "              background: -moz-linear-gradient(top,  #4c4c4c 0%, #333333 100%);",
        "              background: -webkit-gradient(linear, left top, left bottom, color-stop(0%,#4c4c4c), color-stop(100%,#333333));",
        "              background: -webkit-linear-gradient(top,  #4c4c4c 0%,#333333 100%);",
        "              background: -o-linear-gradient(top,  #4c4c4c " & vbTab & "0%,#333333 100%);",
        vbTab & "            background: -ms-linear-gradient(top,  #4c4c4c " & vbTab & "0%,#333333 100%);",
        vbTab & "            background: linear-gradient(to bottom,  #4c4c4c 0%,#333333 100%);",
        vbTab & "            filter: progid:DXImageTransform.Microsoft.gradient( startColorstr='#4c4c4c', endColorstr='#333333',GradientType=0 );",
        vbTab & "            box-shadow: inset 0 -2px 10px #222;",
        "              border: 1px solid #222;",
        "              opacity: 0.4;",
        "              border-radius: 3px;",
        "              -moz-border-radius: 3px;",
        "              -webkit-border-radius: 3px;",
        "            }",
        "",
        "            /*** set div as container ***/",
        "            div.container {",
        "              position: relative;",
        "              top: 1px; left: 1px;",
        "              width: 450px;",
        "              height: 20px;",
        "              overflow: hidden;",
        "              z-index: 10000;",
        "              box-shadow: inset 0px 1px 3px #ddd;",
        "            }",
        "",
        "            div.container:before {",
        "              position: absolute;",
        "              content: "" "";",
        "              width: 100%;",
        "              height: 50%;",
        "              background-color: #fff;",
        "              opacity: 0.2;",
        "            }",
        "",
        "            /*** start ul config ***/",
        "",
        "            ul {",
        "              position: relative;",
        "              width: 200%;",
        "              height: 20px;",
        "              margin: 0;",
        "              padding: 0;",
        "              list-style: none;",
        "              z-index: -1;",
        "            }",
        "",
        "            /*** set li:first-child as our background  ***/",
        "",
        "            ul li:first-child {",
        "               position: absolute;",
        "               width: 100%;",
        "               height: 100%;",
        "               background-color: #aaaaaa;",
        "               transform: none;",
        "               -moz-transform: none;",
        "               -webkit-transform: none;",
        "            }",
        "",
        "            /*** set other li's as loading bars ***/",
        "",
        "            ul li:nth-child(n+2) {",
        "               position: relative;",
        "               width: 7%;",
        "               height: 100%;",
        "               transform: skewX(-45deg);",
        "               -moz-transform: skewX(-45deg);",
        "               -webkit-transform: skewX(-45deg);",
        "               background-color: #888;",
        "               margin-right: 5%;",
        "               display: inline-block;",
        "               animation: loading 0.5s infinite linear;",
        "               -moz-animation: loading 0.5s infinite linear;",
        "               -webkit-animation: loading 0.5s infinite linear;",
        "               -o-animation: loading 0.5s infinite linear;",
        "            }",
        "",
        "            /*** setup our animation ***/",
        "",
        "            @keyframes loading {",
        "            from {left:-10%;}",
        "            to {left:3%;}",
        "            }",
        "",
        "            @-moz-keyframes loading {",
        "            from {left:-10%;}",
        "            to {left:3%;}",
        "            }",
        "",
        "            @-webkit-keyframes loading {",
        "            from {left:-10%;}",
        "            to {left:3%;}",
        "            }",
        "",
        "            @-o-keyframes loading {",
        "            from {left:-10%;}",
        "            to {left:3%;}",
        "            }",
        "    "})

    ''' <summary>
    ''' Runs before FrameworkInitialize. It sets the virtual path the page reports and the request
    ''' timeout.
    ''' </summary>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Public/FileSystem/Upload.aspx"
        ' ScriptTimeout is in seconds, so this lets a long upload request run far past the default
        ' limit.
        Server.ScriptTimeout = 30000000

    End Sub

    ''' <summary>
    ''' Casts the context profile. It throws if the profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers such as Page_Load by method name, so
    ''' any page events must be hooked up explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Throws InvalidCastException if the running application instance is not global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' The base class initializes first, then the whole tree is built, so every control and field
    ''' exists before the Init phase.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub

    ''' <summary>
    ''' Goes through IParserAccessor so a child is added the same way parsed markup would add it,
    ''' whatever the parent's type.
    ''' </summary>
    Private Shared Sub AddParsed(parent As Control, child As Object)
        DirectCast(parent, IParserAccessor).AddParsedSubObject(child)
    End Sub

    ''' <summary>
    ''' Wraps plain text as a LiteralControl, which renders the text as is, without encoding.
    ''' </summary>
    Private Shared Sub AddLiteral(parent As Control, text As String)
        AddParsed(parent, New LiteralControl(text))
    End Sub

    ''' <summary>
    ''' Page settings are applied before any child is added. View state is always encrypted, and
    ''' scroll position is restored after a postback.
    ''' </summary>
    Private Sub BuildControlTree(page As public_filesystem_upload_aspx)
        page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        page.MaintainScrollPositionOnPostBack = True
        ' Culture is set up before controls are created, so anything that reads the culture while
        ' building sees the page's setting.
        Me.InitializeCulture()

        ' The doctype and the opening html tag come first. The head, body and form follow in
        ' render order, and the final literal closes body and html.
        AddLiteral(page, vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html>" & vbCrLf)
        AddParsed(page, BuildHead())
        AddLiteral(page, vbCrLf & "<body class=""DialogMainBody"">" & vbCrLf & "    ")
        AddParsed(page, BuildUploadForm())
        AddLiteral(page, vbCrLf & "</body>" & vbCrLf & "</html>")
    End Sub

    ''' <summary>
    ''' Produces a server-side head control titled "Upload" that holds the progress-bar style
    ''' element.
    ''' </summary>
    Private Function BuildHead() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"

        Dim pageTitle As New HtmlTitle()
        AddLiteral(pageTitle, "Upload")
        AddParsed(head, pageTitle)

        AddParsed(head, BuildInfiniteProgressBarStyle())
        Return head
    End Function

    ''' <summary>
    ''' The style element starts invisible, so its CSS is sent only if something sets Visible to
    ''' True later in the request. This matches the infinite progress bar div, which also starts
    ''' invisible.
    ''' </summary>
    Private Function BuildInfiniteProgressBarStyle() As HtmlGenericControl
        Dim style As New HtmlGenericControl("style")
        infiniteProgressBarStyle = style
        DirectCast(style, IAttributeAccessor).SetAttribute("type", "text/css")
        style.ID = "infiniteProgressBarStyle"
        style.Visible = False
        AddLiteral(style, InfiniteProgressBarCss)
        Return style
    End Function

    ''' <summary>
    ''' Shared helper for every label on the page.
    ''' </summary>
    Private Function BuildLabel(id As String, cssClass As String) As Label
        Dim lbl As New Label()
        ' The skin is applied before CssClass is set, so the explicit class given here overrides
        ' any class that the skin supplies.
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = id
        lbl.CssClass = cssClass
        Return lbl
    End Function

    ''' <summary>
    ''' Makes a NeatUpload file input with a fixed CSS class. Its skin is applied first for the same
    ''' override order as the labels.
    ''' </summary>
    Private Function BuildInputFile(id As String) As Brettle.Web.NeatUpload.InputFile
        Dim input As New Brettle.Web.NeatUpload.InputFile()
        input.ApplyStyleSheetSkin(Me)
        input.ID = id
        input.CssClass = "SolneZa_Upload"
        Return input
    End Function

    ''' <summary>
    ''' A hidden server row whose single cell spans all three columns and shows the "Upload To:"
    ''' caption next to a path label that starts empty.
    ''' </summary>
    Private Function BuildTr1() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Tr1 = row
        row.ID = "Tr1"
        ' Invisible rows render nothing at all, so the table shows this row only if Visible is
        ' turned on elsewhere.
        row.Visible = False

        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ColSpan = 3

        AddLiteral(cell, RowSpacerEnd)
        LabelUploadTo = BuildLabel("LabelUploadTo", "Label")
        LabelUploadTo.Text = "Upload To:"
        AddParsed(cell, LabelUploadTo)
        AddLiteral(cell, RowSpacerEnd)
        LabelUploadPath = BuildLabel("LabelUploadPath", "Label")
        LabelUploadPath.Text = ""
        AddParsed(cell, LabelUploadPath)
        AddLiteral(cell, vbCrLf & "            ")

        ' The cell goes through Cells.Add rather than AddParsed, because an HtmlTableRow only
        ' accepts table cells as children.
        row.Cells.Add(cell)
        Return row
    End Function

    ''' <summary>
    ''' Builds the button that starts the upload postback.
    ''' </summary>
    Private Function BuildUploadButton() As Button
        Dim btn As New Button()
        ButtonUpload = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "ButtonUpload"
        btn.Text = "Upload"
        btn.CssClass = "Button NormalButton"
        ' Runs in the browser before submitting. The infinite bar element is missing from the HTML
        ' when that control is invisible, so the script checks for it before showing it. The
        ' script also switches the cursors and replaces the button text with dots. It finds
        ' elements by their server IDs, which works because no naming container wraps them here,
        ' so renaming ButtonUpload or uploadForm breaks this script.
        btn.OnClientClick = "ipb=document.getElementById('infiniteProgressBar'); if(ipb){ipb.style.visibility='visible';};document.getElementById('uploadForm').style.cursor='progress';document.getElementById('ButtonUpload').value='. . .';document.getElementById('ButtonUpload').style.cursor='progress';"
        Return btn
    End Function

    ''' <summary>
    ''' Makes the NeatUpload progress display, shown inline within the page.
    ''' </summary>
    Private Function BuildProgressBar() As Brettle.Web.NeatUpload.ProgressBar
        Dim bar As New Brettle.Web.NeatUpload.ProgressBar()
        progressBar = bar
        bar.ApplyStyleSheetSkin(Me)
        bar.ID = "progressBar"
        bar.Inline = True
        ' Ties the progress display to clicks on the control with ID ButtonUpload, so this value
        ' must match the button's ID.
        bar.Triggers = "ButtonUpload"
        ' The progress display loads its status from this app-relative page.
        bar.Url = "~/NeatUpload/Progress.aspx"
        Return bar
    End Function

    ''' <summary>
    ''' The animated fallback bar. Its six list items match the CSS: one background item and five
    ''' stripes.
    ''' </summary>
    Private Function BuildInfiniteProgressBar() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        infiniteProgressBar = div
        div.ID = "infiniteProgressBar"
        ' Server-side visibility decides whether the div is rendered at all.
        div.Visible = False
        ' Even when rendered, the div stays hidden until the button's client script sets its
        ' visibility to visible.
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "visibility:hidden;")
        AddLiteral(div, vbCrLf & "        <div class=""impress"">" & vbCrLf &
            "        </div>" & vbCrLf &
            "        <div class=""container"">" & vbCrLf &
            "            <ul>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "                <li></li>" & vbCrLf &
            "            </ul>" & vbCrLf &
            "        </div>" & vbCrLf &
            "    ")
        Return div
    End Function

    ''' <summary>
    ''' Builds the single form: a three-column table, then the NeatUpload progress bar, then the
    ''' infinite bar, all in that order.
    ''' </summary>
    Private Function BuildUploadForm() As HtmlForm
        Dim form As New HtmlForm()
        uploadForm = form
        form.ID = "uploadForm"

        ' Opens the table and adds a full-width spacer row. The table stays open across several
        ' later literals and is closed only after the upload button row.
        AddLiteral(form, vbCrLf & "    <table cellspacing=""0"" cellpadding=""0"" border=""0"" width=""100%"" class=""Table"">" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td class=""SolneZa_VerticalSpacer"" colspan=""3"">" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        ")
        AddParsed(form, BuildTr1())
        AddLiteral(form, vbCrLf & "        <tr>" & vbCrLf &
            "            <td class=""SolneZa_VerticalSpacer"" colspan=""3"">" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td class=""FieldName"">" & vbCrLf &
            "                ")

        ' File row 1: its caption, input and result label are separated by NextCell, which fills
        ' the three columns.
        LabelFile1 = BuildLabel("LabelFile1", "Label")
        LabelFile1.Text = "File 1:"
        AddParsed(form, LabelFile1)
        AddLiteral(form, NextCell)
        inputFile1 = BuildInputFile("inputFile1")
        AddParsed(form, inputFile1)
        AddLiteral(form, NextCell)
        LabelUploadResult1 = BuildLabel("LabelUploadResult1", "Label")
        AddParsed(form, LabelUploadResult1)
        ' Starts row 2 in the same cell layout. Row 3 repeats the pattern but ends with its own
        ' closing literal.
        AddLiteral(form, NextFileRow)

        LabelFile2 = BuildLabel("LabelFile2", "Label")
        LabelFile2.Text = "File 2:"
        AddParsed(form, LabelFile2)
        AddLiteral(form, NextCell)
        inputFile2 = BuildInputFile("inputFile2")
        AddParsed(form, inputFile2)
        AddLiteral(form, NextCell)
        LabelUploadResult2 = BuildLabel("LabelUploadResult2", "Label")
        AddParsed(form, LabelUploadResult2)
        AddLiteral(form, NextFileRow)

        LabelFile3 = BuildLabel("LabelFile3", "Label")
        LabelFile3.Text = "File 3:"
        AddParsed(form, LabelFile3)
        AddLiteral(form, NextCell)
        inputFile3 = BuildInputFile("inputFile3")
        AddParsed(form, inputFile3)
        AddLiteral(form, NextCell)
        LabelUploadResult3 = BuildLabel("LabelUploadResult3", "Label")
        AddParsed(form, LabelUploadResult3)

        ' Closes the third file row and opens a spacer row that holds the error label.
        AddLiteral(form, vbCrLf & "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td class=""SolneZa_VerticalSpacer"" colspan=""3"">" & vbCrLf &
            "                ")
        ' The error label starts with the LabelOff class and no text.
        LabelErrorMessage = BuildLabel("LabelErrorMessage", "LabelOff")
        AddParsed(form, LabelErrorMessage)
        AddLiteral(form, vbCrLf & "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td class=""Centered"" colspan=""3"">" & vbCrLf &
            "                ")
        AddParsed(form, BuildUploadButton())
        AddLiteral(form, vbCrLf & "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td class=""SolneZa_VerticalSpacer"" colspan=""3"">" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "    </table>" & vbCrLf &
            "    ")
        ' Both progress indicators sit after the table but inside the form, so the client script
        ' and the NeatUpload trigger can reach them.
        AddParsed(form, BuildProgressBar())
        AddLiteral(form, vbCrLf & "    ")
        AddParsed(form, BuildInfiniteProgressBar())
        AddLiteral(form, vbCrLf & "    ")
        Return form
    End Function

End Class
End Namespace
