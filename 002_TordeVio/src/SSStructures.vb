' Declares plain value types shared across the program: progress-bar bounds, paging limits, error
' status and search results.
Imports System.Data.SqlServerCe

Public Structure ProgressBarSettings
    Public Max As Integer
    Public Min As Integer
    Public StepValue As Integer
End Structure

''' <summary>
''' Being a Structure, each read gives a copy, so changes must be assigned back to take effect.
''' </summary>
Public Structure SSResultLimitValues
    Public StartRow As Integer
    Public RecordSize As Integer
    Public SourceTable As String
End Structure

Public Structure SSErrors
    Public HasErrors As Boolean
    Public Description As String
    Public Message As String
End Structure

Public Structure SSFind
    Public RowNumbers As List(Of Integer)
    Public Rows As List(Of DataRow)
    Public ReturnValue As String
End Structure
