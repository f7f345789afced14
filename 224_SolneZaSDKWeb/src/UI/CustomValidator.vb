Imports SolneZa.SDK
Imports System.Web

Namespace UI

	Public Class CustomValidator
		Inherits System.Web.UI.WebControls.CustomValidator


#Region "Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

#End Region

#Region "Methods"

		''' <summary>
		''' Under Mono, Chrome with a major version of 0 or above 8 is forced to uplevel, for
		''' example 120 returns True. Chrome 8 and every other browser fall back to the base
		''' decision.
		''' </summary>
		Protected Overrides Function DetermineRenderUplevel() As Boolean
			If SolneZa.SDK.Utility.IsMonoEnvironment Then
				'Temp fix for Problem-Report: 00-0FB-D422
				'Validator is detected as Down-Level if Chrome's User-Agent string is seen as Mobile
				If HttpContext.Current.Request.Browser.Browser = "Chrome" And (HttpContext.Current.Request.Browser.MajorVersion = 0 Or HttpContext.Current.Request.Browser.MajorVersion > 8) Then
					Return True
				Else
					Return MyBase.DetermineRenderUplevel
				End If
			Else
				Return MyBase.DetermineRenderUplevel
			End If
		End Function

		Private Sub CustomValidator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
			' With a mobile theme, client script and focus-on-error are turned off, so validation
			' happens only on the server.
			If Theme.IsMobile = True Then
				EnableClientScript = False
				SetFocusOnError = False
			End If
		End Sub

#End Region

	End Class

End Namespace
