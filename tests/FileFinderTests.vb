Imports System.Configuration
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The jobs as a user runs them: FileFinder and its dialogs, joined as the program joins them.
' tests/App.config lists /tmp/RenleVex.Tests/one and two, and the extensions ".doc, .TXT,"; the
' category service stand-in (stubs/CDService) is running.
Public Class FileFinderTests

	''' <summary>
	''' The tree is rebuilt under the two folders that tests/App.config lists, so that every test
	''' sees the same files.
	''' </summary>
	Public Sub New()
		If Directory.Exists("/tmp/RenleVex.Tests") Then Directory.Delete("/tmp/RenleVex.Tests", True)
		' Only the first two names both contain "report" and end with a listed extension:
		' "notes_report.pdf" has the wrong extension, and "budget.doc" lacks the term.
		For Each file As String In {"one/123A_report.doc", "one/deep/er/1234x_report.txt", "two/notes_report.pdf", "two/budget.doc"}
			Directory.CreateDirectory(Path.GetDirectoryName("/tmp/RenleVex.Tests/" & file))
			System.IO.File.WriteAllText("/tmp/RenleVex.Tests/" & file, "")
		Next
	End Sub

	''' <summary>
	''' Show raises the form's Load event before the search button is clicked, as it would for a
	''' user.
	''' </summary>
	Private Function Search(ByVal term As String) As FileFinder
		Dim finder As New FileFinder
		finder.Show()
		finder.txt_SearchTerm.Text = term
		finder.btn_Search.PerformClick()
		Return finder
	End Function

	''' <summary>
	''' Rows are ordered by the file name cell so that columns read from separate calls line up row
	''' for row.
	''' </summary>
	Private Function Column(ByVal finder As FileFinder, ByVal name As String) As String()
		Return (From row As DataGridViewRow In finder.gv_Files.Rows
				Order By row.Cells("FileNameDataGridViewTextBoxColumn").Value
				Select CStr(row.Cells(name).Value)).ToArray()
	End Function

	<Fact>
	Public Sub Start_OpensFileFinderAsTheMainWindow()
		Dim app As New RenleVex.My.MyApplication
		Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
		' OnCreateMainForm and the MainForm property are not public, so the test reaches them
		' through reflection, as the framework does at startup.
		app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
		Dim main = CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app), Form)

		Assert.IsType(Of FileFinder)(main)
		Assert.Equal("RenleVex", main.Text)
	End Sub

	<Fact>
	Public Sub Search_ListsMatchingFilesUnderEachFolder_AndAnEmptyTermSearchesNothing()
		' An empty term returns no rows, yet the status label is still filled with the elapsed
		' time.
		Dim finder = Search("")
		Assert.Equal(0, finder.gv_Files.Rows.Count)
		Assert.StartsWith("Completed in ", finder.ToolStripStatusLabel1.Text)

		finder = Search("report")
		Assert.Equal({"1234x_report.txt", "123A_report.doc"}, Column(finder, "FileNameDataGridViewTextBoxColumn"))
		' Sorted by name, "1234x_report.txt" comes before "123A_report.doc" because '4' sorts
		' before 'A', so the types read ".txt" and then ".doc".
		Assert.Equal({".txt", ".doc"}, Column(finder, "FileTypeDataGridViewTextBoxColumn"))
		Assert.Matches("^Completed in [0-9.]+ milliseconds$", finder.ToolStripStatusLabel1.Text)
	End Sub

	<Fact>
	Public Sub Description_ComesFromTheCategoryService_ForNamesThatFitTheCodePattern()
		Dim finder = Search("report")
		Assert.Equal({"", "Accounts: quarterly reports"}, Column(finder, "Description"))
	End Sub

	<Fact>
	Public Sub Link_FillsTheHtmlAndFileLinksOfTheRow()
		Dim finder = Search("123A")
		' The term "123A" leaves a single row, so row 0 is that file; the protected OnCellClick is
		' invoked as a real click on the Link column would invoke it.
		GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic) _
			.Invoke(finder.gv_Files, {New DataGridViewCellEventArgs(finder.Link.Index, 0)})

		Assert.Equal("<a href=""/tmp/RenleVex.Tests/one/123A_report.doc"">123A_report.doc</a>", finder.txt_html.Text)
		Assert.Equal("file:///tmp/RenleVex.Tests/one/123A_report.doc", finder.txt_file.Text)
	End Sub

	' Opens the dialog from FileFinder's menu, edits its text box, clicks the button, and returns
	' the value then on disk, leaving the config file as it was.
	Private Function EditSetting(ByVal menuItem As ToolStripMenuItem, ByVal dialog As Func(Of Form), ByVal key As String, ByVal button As String) As String
		' This is the file that OpenExeConfiguration reads and writes. Its text is kept so that
		' the Finally block can put it back even when an assert fails.
		Dim configFile = Assembly.GetEntryAssembly().Location & ".config"
		Dim before = System.IO.File.ReadAllText(configFile)
		Try
			menuItem.PerformClick()
			' The dialog is fetched only after the menu click, so it is the instance that the
			' click opened.
			Dim form = dialog()
			Dim text = CType(form.Controls("TextBox1"), TextBox)
			Assert.Equal(ConfigurationManager.AppSettings(key), text.Text)
			text.Text = "/changed"
			CType(form.Controls.Find(button, True)(0), Button).PerformClick()
			' The value is read again from the file on disk, which proves that OK saved it and
			' Cancel did not.
			Return ConfigurationManager.OpenExeConfiguration(Assembly.GetEntryAssembly().Location).AppSettings.Settings(key).Value
		Finally
			System.IO.File.WriteAllText(configFile, before)
		End Try
	End Function

	<Fact>
	Public Sub FileExtensions_UpdateSavesTheSetting_CancelLeavesIt()
		Dim finder As New FileFinder
		finder.Show()
		Dim dialog = Function() CType(RenleVex.My.MyProject.Forms.FileExtensionManagerDialog, Form)
		Assert.Equal("/changed", EditSetting(finder.FileExtensionsToolStripMenuItem, dialog, "fileExts", "OK_Button"))
		' The previous call restored the file, so Cancel must leave the original value from
		' tests/App.config.
		Assert.Equal(".doc, .TXT,", EditSetting(finder.FileExtensionsToolStripMenuItem, dialog, "fileExts", "Cancel_Button"))
	End Sub

	<Fact>
	Public Sub SearchDirectories_UpdateSavesTheSetting_CancelLeavesIt()
		Dim finder As New FileFinder
		finder.Show()
		Dim dialog = Function() CType(RenleVex.My.MyProject.Forms.SearchDirectoryManagerDialog, Form)
		' The listed value is captured first because it is whatever tests/App.config holds, and
		' Cancel must leave that value in place.
		Dim listed = ConfigurationManager.AppSettings("SearchDirList")
		Assert.Equal("/changed", EditSetting(finder.SearchDirectoriesToolStripMenuItem, dialog, "SearchDirList", "OK_Button"))
		Assert.Equal(listed, EditSetting(finder.SearchDirectoriesToolStripMenuItem, dialog, "SearchDirList", "Cancel_Button"))
	End Sub

End Class
