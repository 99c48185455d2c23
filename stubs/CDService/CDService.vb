' Stand-in for the category description service that RenleVex's CDServiceClient calls: a console
' program hosting GetCategoryDescription over BasicHttpBinding at the address in App.config, which
' answers from categories.txt ("code,description" a line) and gives "" for a code it doesn't hold.
Imports System.Configuration
Imports System.IO
Imports System.ServiceModel
Imports System.Threading

<ServiceContract()>
Public Interface ICDService

	<OperationContract()>
	Function GetCategoryDescription(ByVal code As String) As String

End Interface

Public Class CategoryDescriptionService
	Implements ICDService

	Public Function GetCategoryDescription(ByVal code As String) As String Implements ICDService.GetCategoryDescription
		For Each line As String In File.ReadLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "categories.txt"))
			Dim parts = line.Split(New Char() {","c}, 2)
			If parts.Length = 2 AndAlso parts(0).Trim() = code Then
				Return parts(1).Trim()
			End If
		Next
		Return ""
	End Function

End Class

Module Program

	Sub Main()
		Dim address = ConfigurationManager.AppSettings("address")
		Dim host As New ServiceHost(GetType(CategoryDescriptionService))
		host.AddServiceEndpoint(GetType(ICDService), New BasicHttpBinding(), address)
		host.Open()
		Console.WriteLine("CDService stand-in listening at " & address)
		Thread.Sleep(Timeout.Infinite)
	End Sub

End Module
