Imports System.IO
Imports RenleVex.Files

Imports System.Configuration
Imports System.Collections.Specialized

Public Class DirectorySearch

	''' <summary>
	''' Rows build up across every SearchDirectory call, including each recursive one;
	''' GetFilesFromMultipleDirectories clears them before each search.
	''' </summary>
	Public FileTable As New FilesTableDataTable

	Public Sub SearchDirectory(ByVal directory As String, ByVal searchTerm As String)
		'' perform a recursive search of a directory, any matched items are placed in
		'' the listbox
		If Not directory Is Nothing And Not searchTerm Is Nothing Then
			Try
				'' Refresh app config file
				System.Configuration.ConfigurationManager.RefreshSection("appSettings")

				'' Retrieve file ext values from app config file
				Dim appsettings As NameValueCollection
				appsettings = ConfigurationManager.AppSettings()
				' Entries are split on commas only; spaces around each entry are trimmed when
				' compared, and an empty entry matches nothing. If the fileExts key is absent, Split
				' throws and the search fails with DirectorySearchException.
				Dim fileExts = appsettings.Item("fileExts").Split(",")

				'' iterate through the directories
				For Each file As String In IO.Directory.GetFiles(directory, searchTerm)

					For Each ext As String In fileExts
						' The lower-cased path must end with the entry. A path ending with two
						' listed entries gets one row per entry.
						If ext.Trim <> "" And file.ToLower.EndsWith(ext.Trim.ToLower) Then
							Dim row As FilesTableRow = FileTable.NewRow()
							row.FileName = Path.GetFileName(file)
							row.FilePath = file
							row.FileType = Path.GetExtension(file)
							row.Description = Me.GetNameDescription(row.FileName.Trim)
							FileTable.Rows.Add(row)
						End If
					Next
				Next

				For Each folder As String In IO.Directory.GetDirectories(directory)
					' A failure in a subfolder is wrapped again at each level above it, so the
					' message prefix repeats once per depth.
					SearchDirectory(folder, searchTerm)
				Next
			Catch ex As UnauthorizedAccessException
				'' a folder the user cannot read is skipped
			Catch ex As Exception
				Throw New DirectorySearchException("Search Directory Failed: " + ex.Message)
			End Try

		End If

	End Sub

	Public Function GetFilesFromMultipleDirectories(ByVal directories() As String, ByVal searchTerm As String) As FilesTableDataTable
		'' Take the provided directory search string array and separate into a string array,
		'' then call the recursive search for each directory

		If Not directories Is Nothing And Not searchTerm Is Nothing Then
			Try
				Me.FileTable.Clear()
				'' Execute the search recursivley for each directory
				For Each dir As String In directories
					Me.SearchDirectory(dir.Trim, searchTerm)
				Next

				'' Return the table of results
				Return Me.FileTableAdapter(Me.FileTable.DefaultView.ToTable(True, New String() {"FileName", "FilePath", "FileType", "Description"}))
			Catch ex As Exception
				Throw New DirectorySearchException("Get Files From Multiple Directories Failed: " + ex.Message)
			End Try

		End If

		' Reached only when directories or searchTerm is Nothing.
		Return Nothing

	End Function


	Private Function FileTableAdapter(ByVal genericTable As DataTable) As FilesTableDataTable
		'' A helper method to convert the .net generic DataTable into the custom Files.FileTable
		'' This method is necessary since generic DataRows cannot be dragged nor dropped from the
		'' UI onto the OWT

		Dim adaptedTable As New FilesTableDataTable

		Try
			For Each row As DataRow In genericTable.Rows
				Dim newFileTableRow As FilesTableRow = adaptedTable.NewRow()
				newFileTableRow.FileName = row.Item("FileName")
				newFileTableRow.FilePath = row.Item("FilePath")
				newFileTableRow.FileType = row.Item("FileType")
				newFileTableRow.Description = row.Item("Description")
				adaptedTable.Rows.Add(newFileTableRow)
			Next

		Catch ex As Exception
			Throw New DirectorySearchException("FileTableAdapter Failed: " + ex.Message)
		End Try

		Return adaptedTable

	End Function

	''' <summary>
	''' Asks the service only when the first three characters parse as an integer and the first four
	''' do not. For example, "123A.doc" sends "123A", while "1234x.doc" returns "". Any exception,
	''' including one from the service, also yields "".
	''' </summary>
	Private Function GetNameDescription(ByVal name As String) As String
		'' Get the category description for a particular name

		If name.Length() > 4 Then

			Try
				Dim v As Integer = CInt(name.Remove(3))
				Try
					Dim u As Integer = CInt(name.Remove(4))
				Catch ex As Exception
					Dim service As New CDServiceReference.CDServiceClient
					Dim description As String
					service.Open()
					description = service.GetCategoryDescription(name.Remove(4))
					service.Close()

					Return description

				End Try

			Catch ex As Exception

			End Try

		End If

		Return ""

	End Function

	Public Class DirectorySearchException
		Inherits Exception
		'' Mimic a Custom Exception for my Directory Search class

		Private msg As String

		Public Sub New(ByVal message As String)
			msg = message
		End Sub

		Public Overrides ReadOnly Property Message As String
			Get
				' Base Exception is built without a message, so only this override carries the
				' text.
				Return "Directory Search Exception: " + msg
			End Get
		End Property

	End Class

End Class
