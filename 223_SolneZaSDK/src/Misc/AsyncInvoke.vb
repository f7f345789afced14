Imports System.Reflection
Imports System.Runtime.Remoting.Messaging

Namespace Misc
	Public Class AsyncInvoke

		Public Delegate Sub DynamicCallBack(ByVal returnValue As Object, ByVal exception As System.Exception)
		Public Delegate Function DynamicInvoke(ByVal obj As Object, ByVal method As MethodInfo, ByVal args() As Object) As Object

		Private Shared Function BeginInvoke(ByVal obj As Object, ByVal method As MethodInfo, ByVal callBack As DynamicCallBack, ByVal args() As Object) As IAsyncResult
			Return New DynamicInvoke(AddressOf Invoke).BeginInvoke(obj, method, args, AddressOf EndInvoke, callBack)
		End Function

		Private Shared Function Invoke(ByVal obj As Object, ByVal method As MethodInfo, ByVal args() As Object) As Object
			Return method.Invoke(obj, args)
		End Function

		Private Shared Sub EndInvoke(ByVal ar As IAsyncResult)
			Dim result As AsyncResult = ar
			Dim callBack As DynamicCallBack = result.AsyncState
			Dim invoker As DynamicInvoke = result.AsyncDelegate
			Dim returnValue As Object = Nothing

			If Not callBack Is Nothing Then
				Dim failure As System.Exception = Nothing
				Try
					returnValue = invoker.EndInvoke(result)
				Catch ex As System.Exception
					failure = ex
				End Try
				callBack.Invoke(returnValue, failure)
			End If
		End Sub

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="obj">The object</param>
		''' <param name="method">The method to invoke</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal obj As Object, ByVal method As String) As IAsyncResult
			Return Invoke(obj, method, Nothing, Nothing)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="obj">The object</param>
		''' <param name="method">The method to invoke</param>
		''' <param name="args">The core arguments</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal obj As Object, ByVal method As String, ParamArray args() As Object) As IAsyncResult
			Return Invoke(obj, method, Nothing, args)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="obj">The object</param>
		''' <param name="method">The method to invoke</param>
		''' <param name="callBack">The callback routine when the method completes</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal obj As Object, ByVal method As String, ByVal callBack As DynamicCallBack) As IAsyncResult
			Return Invoke(obj, method, callBack, Nothing)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="method">The method to invoke</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal method As [Delegate]) As IAsyncResult
			Return BeginInvoke(method.Target, method.Method, Nothing, Nothing)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="method">The method to invoke</param>
		''' <param name="args">Method arguments</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal method As [Delegate], ByVal ParamArray args() As Object) As IAsyncResult
			Return BeginInvoke(method.Target, method.Method, Nothing, args)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="method">The method to invoke</param>
		''' <param name="callBack">The callback routine when the method completes</param>
		''' <param name="args">Method arguments</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal method As [Delegate], ByVal callBack As DynamicCallBack, ByVal ParamArray args() As Object) As IAsyncResult
			Return BeginInvoke(method.Target, method.Method, callBack, args)
		End Function

		''' <summary>
		''' Executes a method Asynchronously on a given object.
		''' </summary>
		''' <param name="obj">The object</param>
		''' <param name="method">The method to invoke</param>
		''' <param name="callBack">The callback routine when the method completes</param>
		''' <param name="args">The core arguments</param>
		''' <returns>IAsyncResult</returns>
		Public Shared Function Invoke(ByVal obj As Object, ByVal method As String, ByVal callBack As DynamicCallBack, ByVal ParamArray args() As Object) As IAsyncResult

			If obj Is Nothing Then
				Throw New ArgumentNullException("obj")
			End If

			If method Is Nothing Then
				Throw New ArgumentNullException("method")
			End If

			Dim types() As System.Type = Nothing
			Dim targetMethod As MethodInfo = Nothing
			Try
				targetMethod = obj.GetType().GetMethod(method)
			Catch ex As AmbiguousMatchException
				targetMethod = Nothing
			End Try

			If targetMethod Is Nothing Then

				If args Is Nothing = False Then
					For Each arg As Object In args
						If types Is Nothing Then
							ReDim types(0)
						Else
							ReDim Preserve types(types.Length)
						End If

						If arg Is Nothing Then
							types(types.Length - 1) = Nothing
						Else
							types(types.Length - 1) = arg.GetType()
						End If
					Next
				End If
				targetMethod = obj.GetType().GetMethod(method, If(types, System.Type.EmptyTypes))

			End If

			If targetMethod Is Nothing Then
				Throw New ArgumentException(String.Format("method '{0}' was not found on this object. Try using the Type overloads", method))
			End If

			Return BeginInvoke(obj, targetMethod, callBack, args)

		End Function


	End Class
End Namespace
