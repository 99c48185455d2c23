' A Windows Forms window that searches the directories listed in the comma-separated SearchDirList
' app setting for file names containing the typed term and binds the results to a grid. Clicking a
' grid cell in the Open column starts the file through a file URI. Clicking a cell in the Link
' column fills two text boxes with an HTML anchor and a file URI, both built from the row's
' FilePath and FileName cells.
Imports System.Configuration

Public Class FileFinder

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btn_Search_Click(sender As Object, e As EventArgs) Handles btn_Search.Click
        ' The cursor is reset after the Try, so it returns to an arrow even when an error is
        ' caught and shown.
        Cursor = Cursors.WaitCursor
        ToolStripStatusLabel1.Text = "Searching"
        Dim startTime As DateTime = DateTime.Now
        If txt_SearchTerm.Text <> "" Then

            Try
                Dim settings As Specialized.NameValueCollection = ConfigurationManager.AppSettings


                ' If the setting is missing, Split fails and the Catch reports it. Entries are not
                ' trimmed, so "C:\a, C:\b" passes " C:\b".
                Dim SearchDirectoryArray As String() = settings("SearchDirList").Split(","c)


                Dim ds As New DirectorySearch
                Dim bs As New BindingSource()
                ' The term "report" becomes the pattern "*report*", so it matches anywhere in the
                ' name.
                bs.DataSource = ds.GetFilesFromMultipleDirectories(SearchDirectoryArray, "*" & txt_SearchTerm.Text & "*")

                ' When nothing comes back, the grid keeps the previous results.
                If bs.DataSource IsNot Nothing Then
                    Me.gv_Files.DataSource = bs
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        Cursor = Cursors.Arrow
        Dim elapsedTime As TimeSpan = DateTime.Now - startTime
        If elapsedTime.TotalMilliseconds < 10000 Then
            ToolStripStatusLabel1.Text = String.Format("Completed in {0} milliseconds", elapsedTime.TotalMilliseconds)
        Else
            ToolStripStatusLabel1.Text = "Completed in... Well, lets just be thankful that is over"
        End If

    End Sub

    Private Sub gv_Files_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gv_Files.CellClick
        Try
            ' Clicks on row or column headers give an index of -1 and are ignored.
            If e.ColumnIndex > -1 And e.RowIndex > -1 Then

                Select Case Me.gv_Files.Columns(e.ColumnIndex).Name
                    Case "Open"

                        Dim row As DataGridViewRow = Me.gv_Files.Rows(e.RowIndex)

                        Dim URILink As String = "file://" & row.Cells(FilePathDataGridViewTextBoxColumn.Index).Value.ToString().Replace("\\", "/").Replace("\", "/")
                        System.Diagnostics.Process.Start(URILink)


                    Case "Link"

                        Dim row As DataGridViewRow = Me.gv_Files.Rows(e.RowIndex)
                        ' This branch replaces only single backslashes, so "\\srv\a.txt" becomes
                        ' "//srv/a.txt" in the anchor.
                        txt_html.Text = "<a href=" & Chr(34) & row.Cells(FilePathDataGridViewTextBoxColumn.Index).Value.ToString().Replace("\", "/") & Chr(34) & ">" & row.Cells(FileNameDataGridViewTextBoxColumn.Index).Value.ToString() & "</a>"
                        txt_file.Text = "file://" & row.Cells(FilePathDataGridViewTextBoxColumn.Index).Value.ToString().Replace("\", "/")
                End Select
            End If
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub FileExtensionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileExtensionsToolStripMenuItem.Click
        ' Show is modeless, so the search window stays usable while the dialog is open.
        My.Forms.FileExtensionManagerDialog.Show()
    End Sub

    Private Sub SearchDirectoriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchDirectoriesToolStripMenuItem.Click
        My.Forms.SearchDirectoryManagerDialog.Show()
    End Sub
End Class
