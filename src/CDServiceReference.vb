Imports System.ServiceModel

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
			Return Me.Channel.GetCategoryDescription(code)
		End Function

	End Class

End Namespace
