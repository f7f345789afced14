Imports System.Reflection
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace UI
	Public Class AdvancedDropDownList
		Inherits RadComboBox

#Region " Constructors "

		Public Sub New()

		End Sub

#End Region

#Region " Properties "

		''' <summary>
		''' Type of enumeration for entries.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property EnumType As String
			Get
				If ViewState("EnumType") Is Nothing Then
					Return String.Empty
				Else
					Return ViewState("EnumType").ToString
				End If
			End Get
			Set(value As String)
				ViewState("EnumType") = value
			End Set
		End Property

		''' <summary>
		''' Assembly that contains the enumeration.
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property EnumAssembly As String
			Get
				If ViewState("EnumAssembly") Is Nothing Then
					Return String.Empty
				Else
					Return ViewState("EnumAssembly").ToString
				End If
			End Get
			Set(value As String)
				ViewState("EnumAssembly") = value
			End Set
		End Property

#End Region

#Region " Methods "

		Private Sub AdvancedDropDownList_DataBound(sender As Object, e As EventArgs) Handles MyBase.DataBound
			If EnumType <> String.Empty And EnumAssembly <> String.Empty Then
				' Do the work.
				TranslateFromStructure()
			End If
		End Sub

		Public Sub TranslateFromStructure()
			' Get the enumeration instance from the core.
			Dim e As [Enum] = CType(Activator.CreateInstance(EnumAssembly, EnumType).Unwrap, System.Enum)

			' Make sure we got a valid instance.
			If Not e Is Nothing Then
				' Loop throgh the drop down and correct the texts.
				For Each li As System.Web.UI.WebControls.ListItem In Items
					If Not li.Value Is Nothing AndAlso Not li.Value.Equals(String.Empty) Then
						li.Text = e.GetType.ToString & "." & li.Value
					End If
				Next
			End If
		End Sub

		Private Sub AdvancedDropDownList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
			' We do this to work around a telerik bug.
			EnableEmbeddedScripts = False
		End Sub

		Public Overloads Overrides Sub Focus()
			If Utility.IsAjaxPostBack Then
				Utility.AddClientScript("document.getElementById('" & ClientID & "_Input').focus();", True, True, True, True)
			Else
				MyBase.Focus()
			End If
		End Sub

#End Region

	End Class
End Namespace
