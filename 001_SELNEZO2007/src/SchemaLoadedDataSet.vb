''' <summary>
''' A DataSet whose tables and columns are read from an XML schema file when it is built, and which
''' answers lookups by copying one named table into a SearchableDataTable and searching that copy.
''' If loading the schema fails, the constructor shows an error dialog, sets Fatal on the main form
''' and asks the application to exit. Every other public function passes its four arguments
''' unchanged to FindRowByColumn.
''' </summary>
Public NotInheritable Class SchemaLoadedDataSet
    Inherits Global.System.Data.DataSet

	Public Sub New(ByVal schemaPath As String)
		MyBase.New
		' An empty path skips schema loading, leaving the data set without tables.
		If schemaPath <> String.Empty Then
			Try
				' ReadXmlSchema brings in structure only, not rows, so lookups find nothing until
				' rows are added to these tables elsewhere.
				Me.ReadXmlSchema(schemaPath)
			Catch ex As Exception
				' Any exception from the read ends up here, whether the file is missing or the
				' schema cannot be parsed.
				MessageDialogs.Show("Fatal Error", 0, 0, False, DialogResult.OK)
				My.Forms.Main.Fatal = True
				' Application.Exit does not throw, so the constructor still returns, and the
				' caller gets a data set holding whatever the read left behind.
				Application.Exit()
			End Try
		End If
	End Sub

	''' <summary>
	''' Looks Codval up in the Colcode column of the named table by running SearchableDataTable's
	''' FindRowByColumn over a copy of it: Ticks is the first matching row's index (-1 when none)
	''' and Label that row's Colttl text. The other names below are the same lookup.
	''' </summary>
	Public Function FindRowByColumn(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		' A fresh table is built on each call, so a search never changes the stored table, but
		' every lookup pays for copying all of its rows.
		Dim Table As New SearchableDataTable(TableName)
		Table.Merge(Me.Tables(TableName))
		' With Colcode values "A", "B", "B" and Codval "B", the first match wins and Ticks is 1.
		Return Table.FindRowByColumn(Colcode, Colttl, Codval)
	End Function

	''' <summary>
	''' This function and every one below call FindRowByColumn with the same arguments, so a change
	''' there changes all of them alike.
	''' </summary>
	Public Function Find(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function FindRow(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function FindValue(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function Search(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function Search_Table(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function CheckSchedule(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function cx(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function ReturnRow(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function GetAuthorizerData(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function FindFirstResultValueByColumnName(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function LookupRow(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function SearchRow(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function SearchTable(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	Public Function GiveValue(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

	''' <summary>
	''' Like the others, it adds no checks of its own, so a missing table behaves exactly as it does
	''' in FindRowByColumn.
	''' </summary>
	Public Function CheckConflict(ByVal TableName As String, ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As Main.LookupResult
		Return FindRowByColumn(TableName, Colcode, Colttl, Codval)
	End Function

End Class
