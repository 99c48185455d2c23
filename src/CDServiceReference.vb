Imports System.ServiceModel
Imports System.Threading

Namespace CDServiceReference

	''' <summary>
	''' The category description web service: its endpoint is the client entry in App.config.
	''' </summary>
	<ServiceContract()>
	Public Interface ICDService

		<OperationContract()>
		Function GetCategoryDescription(ByVal code As String) As String

	End Interface

	Public Class CDServiceClient
		Inherits ClientBase(Of ICDService)
		Implements ICDService

		Public Function GetCategoryDescription(ByVal code As String) As String Implements ICDService.GetCategoryDescription
			' Mono's HTTP channel posts its completions to the caller's SynchronizationContext: on the
			' window's thread, which waits here, the call would hang until it times out. Call without it.
			Dim context = SynchronizationContext.Current
			SynchronizationContext.SetSynchronizationContext(Nothing)
			Try
				Return Me.Channel.GetCategoryDescription(code)
			Finally
				SynchronizationContext.SetSynchronizationContext(context)
			End Try
		End Function

	End Class

End Namespace
