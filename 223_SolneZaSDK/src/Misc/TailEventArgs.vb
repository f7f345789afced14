' Carries one piece of tailed text for display in a web page. The constructor shapes that text
' with HTML encoding, an optional "<br />" line break, and a script call to DoScroll when the
' piece is a flush. Flush tells the receiver that the piece ends a batch.
Imports System.Web

Namespace Misc
Public Class TailEventArgs
    Inherits EventArgs

    Public Const NewLineScript As String = "<script type=""text/javascript"">DoScroll()</script>"
    Public Const NewLineHtml As String = "<br />"

    Public Sub New(ByVal newContent As String)
        ' Shorthand for an encoded line with a line break and the scroll script: "a<b" becomes
        ' "a&lt;b<br />" followed by the script.
        Me.New(newContent, True, True, True, False)
    End Sub

    Public Sub New(ByVal newContent As String, ByVal encode As Boolean, ByVal appendNewLineHtml As Boolean, ByVal flush As Boolean, ByVal pre As Boolean)
        Me.Flush = flush
        ' Without appendNewLineHtml, the encode flag alone decides whether the text is encoded.
        ' With appendNewLineHtml set, the text is always encoded below, whatever encode says.
        If encode AndAlso Not appendNewLineHtml Then
            Me.NewContent = HttpUtility.HtmlEncode(newContent)
        Else
            Me.NewContent = newContent
        End If
        If appendNewLineHtml Then
            If flush Then
                If pre Then
                    ' An empty line becomes a single line feed, so it still takes up a line in
                    ' preformatted output.
                    If String.IsNullOrEmpty(Me.NewContent) = True Then
                        Me.NewContent = vbLf
                    End If
                    Me.NewContent = String.Format("{0}{1}", HttpUtility.HtmlEncode(Me.NewContent), NewLineScript)
                Else
                    Me.NewContent = String.Format("{0}{1}{2}", HttpUtility.HtmlEncode(Me.NewContent), NewLineHtml, NewLineScript)
                End If
            Else
                If pre Then
                    If String.IsNullOrEmpty(Me.NewContent) = True Then
                        Me.NewContent = vbLf
                    End If
                    Me.NewContent = String.Format("{0}", HttpUtility.HtmlEncode(Me.NewContent))
                Else
                    Me.NewContent = String.Format("{0}{1}", HttpUtility.HtmlEncode(Me.NewContent), NewLineHtml)
                End If

            End If
        End If
    End Sub

    Public ReadOnly Property NewContent As String

    Public ReadOnly Property Flush As Boolean
End Class
End Namespace
