' The rules that the search rests on, in DirectorySearch; tests/App.config lists the extensions
' ".doc, .TXT," with a trailing comma.
Public Class DirectorySearchTests

	''' <summary>
	''' The folder name is fixed so that the constructor can find and wipe what an earlier run left
	''' behind.
	''' </summary>
	Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "RenleVex.DirectorySearchTests")

	''' <summary>
	''' xUnit makes a new instance for each test, so every test starts from a freshly built tree.
	''' </summary>
	Public Sub New()
		If Directory.Exists(root) Then Directory.Delete(root, True)
		' Each name tests one rule: "b.Txt" differs in case from ".TXT", "c.doc.txt" matches only
		' on its last extension, "g.docx" and "d.pdf" end with no listed entry, the folder
		' "notes.doc" must not count as a file, and "f.doc" lies two levels down.
		For Each file As String In {"a.doc", "b.Txt", "c.doc.txt", "d.pdf", "g.docx", "notes.doc/e.bin", "sub/deeper/f.doc"}
			Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(root, file)))
			System.IO.File.WriteAllText(Path.Combine(root, file), "")
		Next
	End Sub

	''' <summary>
	''' The names are sorted so that the asserts do not depend on the order in which the search adds
	''' rows.
	''' </summary>
	Private Function Names(ByVal table As Data.DataTable) As String()
		Return (From row As Data.DataRow In table.Rows Select name = CStr(row("FileName")) Order By name).ToArray()
	End Function

	<Fact>
	Public Sub Search_MatchesTheEndOfTheNameWithAListedEntry_InEverySubfolder_OneRowAFile()
		' The second folder lies inside the first.
		Dim search As New DirectorySearch
		' The spaces around the folder entries are there to be trimmed. The empty entry after the
		' trailing comma in the extension list must match nothing, or "d.pdf" would be listed.
		Dim table = search.GetFilesFromMultipleDirectories({" " & root, root & "/sub "}, "*")

		Assert.Equal({"a.doc", "b.Txt", "c.doc.txt", "f.doc"}, Names(table))
		Dim found = table.Select("FileName = 'f.doc'")(0)
		Assert.Equal(Path.Combine(root, "sub/deeper/f.doc"), found("FilePath"))
		Assert.Equal(".doc", found("FileType"))

		' A second search on the same instance lists its own files alone.
		Assert.Equal({"f.doc"}, Names(search.GetFilesFromMultipleDirectories({root & "/sub"}, "*")))
	End Sub

	<Fact>
	Public Sub Search_OfAMissingFolder_ThrowsWithTheMessageOfEachLevel()
		Dim ex = Assert.Throws(Of DirectorySearch.DirectorySearchException)(
			Function() New DirectorySearch().GetFilesFromMultipleDirectories({root, root & "/missing"}, "*"))

		' The message nests the outer and inner failure texts in that order.
		Assert.StartsWith("Directory Search Exception: Get Files From Multiple Directories Failed: " &
			"Directory Search Exception: Search Directory Failed: ", ex.Message)
		Assert.Contains(root & "/missing", ex.Message)
	End Sub

	<Fact>
	Public Sub Search_WithNothingForFoldersOrTerm_SearchesNothing()
		Dim search As New DirectorySearch
		' A Nothing argument makes the multi-folder search return Nothing instead of an empty
		' table, and SearchDirectory with Nothing adds no rows.
		Assert.Null(search.GetFilesFromMultipleDirectories(Nothing, "*"))
		Assert.Null(search.GetFilesFromMultipleDirectories({root}, Nothing))
		search.SearchDirectory(Nothing, "*")
		search.SearchDirectory(root, Nothing)
		Assert.Equal(0, search.FileTable.Rows.Count)
	End Sub

End Class
