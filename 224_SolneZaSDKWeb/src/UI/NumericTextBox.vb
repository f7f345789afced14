' Extends the Telerik numeric text box with an integer reading of its text, a fallback that reads
' EmptyMessage as a number, a range check on assignment, and optional first-load focus. Focus
' switches to a registered script during Ajax postbacks, and Load turns off the embedded scripts
' and includes three script files.
Option Explicit On
Option Strict On
Imports Telerik.Web.UI
Imports System.Web.UI

Namespace UI

    Public Class NumericTextBox
        Inherits RadNumericTextBox

        Public ReadOnly Property IntegerValue As Integer
            Get
                ' Writes the trimmed text back to Text. Non-numeric text gives 0, and CInt rounds
                ' half to even, so "2.5" gives 2 and "3.5" gives 4.
                Text = Text.Trim()
                Return If(IsNumeric(Text), CInt(CDbl(Text)), 0)
            End Get
        End Property

        Public Property DefaultFocus As Boolean
            ' Containing page will tell this control where to set the focus when the page loads.
            Get
                If ViewState("DefaultFocus") Is Nothing Then Return False
                Return CBool(ViewState("DefaultFocus"))
            End Get
            Set(value As Boolean)
                ViewState("DefaultFocus") = value
            End Set
        End Property

        Public Overrides Property Value As Double?
            Get
                ' With no entered value and a numeric EmptyMessage such as "0", the getter returns
                ' that number instead of Nothing.
                If IsNothing(MyBase.Value) AndAlso IsNumeric(EmptyMessage) Then
                    Return CDbl(EmptyMessage)
                Else
                    Return MyBase.Value
                End If
            End Get
            Set
                ' Values outside MinValue to MaxValue are dropped without an error. A Nothing
                ' value is not assigned either, because the lifted comparison is not True.
                If Value >= MinValue AndAlso Value <= MaxValue Then MyBase.Value = Value
            End Set
        End Property

        Public Overrides Sub Focus()
            If Not Enabled Then
                Return
            Else
                ' During an Ajax postback the focus call is sent as a startup script through
                ' ScriptManager, keyed by ClientID.
                If Utility.IsAjaxPostBack Then
                    Dim sb As String = String.Format("document.getElementById('{0}').focus();", ClientID)
                    ScriptManager.RegisterStartupScript(Page, Page.GetType(), ClientID & "Focus", sb, True)
                    Return
                End If
                MyBase.Focus()
            End If
        End Sub

        Private Sub NumericTextBox_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' Focuses only on the first, non-postback load, and only when the box is enabled,
            ' editable, visible and marked with DefaultFocus.
            If Enabled And Not [ReadOnly] And Visible And DefaultFocus And Not Page.IsPostBack Then Focus()
            EnableEmbeddedScripts = False
            NumericTextBox.RegisterScripts()
        End Sub

        Public Shared Sub RegisterScripts()
            Utility.Page.IncludeScript("~/js/jquery.numeric.js")
            Utility.Page.IncludeScript("~/js/maskedInput.js")
            Utility.Page.IncludeScript("~/js/tc.input.fields.js")
        End Sub
    End Class
End Namespace
