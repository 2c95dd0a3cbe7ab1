Public NotInheritable Class SchemaLoadedDataSet
    Inherits Global.System.Data.DataSet

	Public Sub New(ByVal schemaPath As String)
		MyBase.New
		' An empty path skips schema loading, leaving the data set without tables.
		If schemaPath <> String.Empty Then
			Try
				Me.ReadXmlSchema(schemaPath)
			Catch ex As Exception
				MessageDialogs.Show("Fatal Error", 0, 0, False, DialogResult.OK)
				My.Forms.SelnezoSplash.Fatal = True
				Application.Exit()
			End Try
		End If
	End Sub

End Class
