''' <summary>
''' The typed DataSet behind the results grid: one table, FilesTable, a row for each file found.
''' </summary>
Partial Public Class Files
	Inherits DataSet

	''' <summary>
	''' Every Files instance holds exactly one table, named FilesTable, so callers can look it up by
	''' name right after construction.
	''' </summary>
	Public Sub New()
		Me.DataSetName = "Files"
		Me.Tables.Add(New FilesTableDataTable)
	End Sub

	Public Class FilesTableDataTable
		Inherits DataTable

		Public Sub New()
			MyBase.New("FilesTable")
			' With AutoIncrement set, each added row gets the next FileID by itself, counting up
			' by one from the DataTable default seed of zero.
			With Me.Columns.Add("FileID", GetType(Integer))
				.AutoIncrement = True
			End With
			Me.Columns.Add("FileName", GetType(String))
			Me.Columns.Add("FilePath", GetType(String))
			Me.Columns.Add("FileType", GetType(String))
			Me.Columns.Add("Description", GetType(String))
		End Sub

		''' <summary>
		''' The cast always succeeds because NewRowFromBuilder below builds every row of this table
		''' as a FilesTableRow.
		''' </summary>
		Public Shadows Function NewRow() As FilesTableRow
			Return CType(MyBase.NewRow(), FilesTableRow)
		End Function

		Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
			Return New FilesTableRow(builder)
		End Function

		''' <summary>
		''' DataTable uses this type when it makes arrays of rows, so it has to agree with
		''' NewRowFromBuilder.
		''' </summary>
		Protected Overrides Function GetRowType() As Type
			Return GetType(FilesTableRow)
		End Function

	End Class

	Public Class FilesTableRow
		Inherits DataRow

		Friend Sub New(ByVal builder As DataRowBuilder)
			MyBase.New(builder)
		End Sub

		''' <summary>
		''' Each getter applies CStr to the stored value, so a column must be set before it is read:
		''' a new row holds DBNull.Value there, which CStr cannot convert.
		''' </summary>
		Public Property FileName As String
			Get
				Return CStr(Me("FileName"))
			End Get
			Set(ByVal value As String)
				Me("FileName") = value
			End Set
		End Property

		Public Property FilePath As String
			Get
				Return CStr(Me("FilePath"))
			End Get
			Set(ByVal value As String)
				Me("FilePath") = value
			End Set
		End Property

		Public Property FileType As String
			Get
				Return CStr(Me("FileType"))
			End Get
			Set(ByVal value As String)
				Me("FileType") = value
			End Set
		End Property

		Public Property Description As String
			Get
				Return CStr(Me("Description"))
			End Get
			Set(ByVal value As String)
				Me("Description") = value
			End Set
		End Property

	End Class

End Class
