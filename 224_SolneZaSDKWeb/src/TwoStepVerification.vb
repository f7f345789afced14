Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Public Class TwoStepVerification

#Region " Methods "

	Private Sub EnsureTwoStepVerificationKey()
		Dim user As User = Session.GetCurrentUser
		If user.CustomFields("_SolneZaTwoStepVerificationKey.") Is Nothing Then
			' Generate a key
			user.CustomFields("_SolneZaTwoStepVerificationKey.") = Guid.NewGuid.ToString.Replace("-", String.Empty) & Guid.NewGuid.ToString.Replace("-", String.Empty)
			user.SaveAppDataColumn()
		End If
	End Sub

	''' <summary>
	''' Gets whether the user has been verified
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function IsVerified() As Boolean
		' Ensure the user has a key
		EnsureTwoStepVerificationKey()

		' Get the current user
		Dim user As User = Session.GetCurrentUser

		' Get the MD5 hash of the user's key
		Dim md5Hash As String = MD5.GetMD5HashString(CStr(user.CustomFields("_SolneZaTwoStepVerificationKey.")))

		' get the user's cookie value
		Dim cookieValue As String = Utility.GetCookieValue(String.Format("_tca_tsv_{0}", CStr(user.CustomFields("_SolneZaTwoStepVerificationKey.")).Substring(0, 5)))

		' Compare the two
		If Not String.IsNullOrEmpty(cookieValue) AndAlso md5Hash = cookieValue Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Sends the verification
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function SendVerification() As Boolean
		' Ensure the user has a key
		EnsureTwoStepVerificationKey()

		' Get the current user
		Dim user As User = Session.GetCurrentUser

		' Compose the message
		Dim msg As New MailMessage
		msg.Subject = "Two-Step Verification"
		msg.TextBody = String.Format("Your verification code is: {0}", GenerateVerificationCode(6))
		msg.HtmlBody = msg.TextBody

		' Send the message
		user.SendMessage(msg)

		Return True
	End Function

	Private Shared Function GenerateVerificationCode(length As Integer) As String
		Dim digits As New System.Text.StringBuilder(length)
		Dim buffer(0) As Byte
		Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
			While digits.Length < length
				rng.GetBytes(buffer)
				' Discard values that would bias the digit distribution
				If buffer(0) < 250 Then
					digits.Append(CStr(buffer(0) Mod 10))
				End If
			End While
		End Using
		Return digits.ToString()
	End Function

#End Region

End Class
