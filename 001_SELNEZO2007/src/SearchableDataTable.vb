' Adds to DataTable a linear search that returns, for the first row whose code column equals a
' value, another column's text and that row's index.
Imports SELNEZO2007.Main

Public NotInheritable Class SearchableDataTable
    Inherits DataTable

    Public Sub New(ByVal TableName As String)
        MyBase.TableName = TableName
    End Sub

    Public Sub New()
        'Call the base class constructor
        MyBase.New()
    End Sub

    Public Function FindRowByColumn(ByVal Colcode As String, ByVal Colttl As String, ByVal Codval As String) As LookupResult
        Dim Recs As Int64 = 0
        Try
            While Recs < Me.Rows.Count
                ' The first match ends the scan, and DBNull cells are skipped before the
                ' comparison.
                If Not IsDBNull(Me.Rows(Recs)(Colcode)) AndAlso Me.Rows(Recs)(Colcode) = Codval Then
                    FindRowByColumn.Label = CStr(Me.Rows(Recs)(Colttl))
                    FindRowByColumn.Ticks = Recs
                    Exit Function
                End If
                Recs += 1
            End While
            'No Record Found
            FindRowByColumn.Ticks = -1
            FindRowByColumn.Label = String.Empty

        Catch
            ' Any exception, such as an unknown column name, gives the same not-found result:
            ' Ticks -1 and an empty Label.
            FindRowByColumn.Ticks = -1
            FindRowByColumn.Label = String.Empty
        End Try
    End Function

End Class
