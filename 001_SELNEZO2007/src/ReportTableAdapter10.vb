' Reads and writes the GPA_Class table of Report_Dataset on SQL Server. On first use it builds its
' connection, a single select command, and an adapter holding insert, update and delete commands.
' The connection string comes from the application settings, and SetConnection re-points every
' command at a replacement connection. Fill8 and GetData load rows through the select command. The
' UpdateTable, UpdateDataSet, UpdateRow and UpdateRows methods push row changes through the
' adapter, while Delete, Insert, UpdateRecord and UpdateRecordByKey fill those same commands'
' parameters by position and run them directly.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public NotInheritable Class ReportTableAdapter10
    Inherits Global.System.ComponentModel.Component
    
    ''' <summary>
    ''' Created on the first read of Adapter. It holds the table mapping and the insert, update and
    ''' delete commands; the select command is attached only when a fill runs.
    ''' </summary>
    Private WithEvents _adapter As SqlDataAdapter
    
    ''' <summary>
    ''' Created by GetConnection from the settings string unless SetConnection supplies one first.
    ''' Every command built in this class uses it.
    ''' </summary>
    Private _connection As SqlConnection
    
    ''' <summary>
    ''' A one-element array holding the select query, built on demand by GetCommands.
    ''' </summary>
    Private _commandCollection() As SqlCommand
    
    ''' <summary>
    ''' When true, Fill8 empties the target table before loading it.
    ''' </summary>
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Defaulting to true makes Fill8 replace existing rows rather than add to them, unless a
        ' caller turns this off.
        Me.SetClearBeforeFill(true)
    End Sub
    
    ''' <summary>
    ''' The first read builds the adapter and its commands, which also forces the connection to be
    ''' created, so callers never see a null adapter.
    ''' </summary>
    Private ReadOnly Property Adapter() As SqlDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me._adapter
        End Get
    End Property
    
    ''' <summary>
    ''' Creates the connection on first request from My.MySettings.Default.DataConnectionString. The
    ''' connection is not opened here.
    ''' </summary>
    Friend Function GetConnection() As SqlConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        Return Me._connection
    End Function
    
    ''' <summary>
    ''' Stores the new connection first. If reading Adapter or GetCommands below triggers their lazy
    ''' build, the newly built commands already pick up this connection.
    ''' </summary>
    Friend Sub SetConnection(ByVal value As SqlConnection)
        Me._connection = value
        ' Commands that already exist are bound to the old connection and must be switched one at
        ' a time.
        If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
            Me.Adapter.InsertCommand.Connection = value
        End If
        If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
            Me.Adapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
            Me.Adapter.UpdateCommand.Connection = value
        End If
        ' Walks every select command as well and skips empty slots.
        Dim i As Integer = 0
        Do While (i < Me.GetCommands().Length)
            If (Not (Me.GetCommands()(i)) Is Nothing) Then
                CType(Me.GetCommands()(i),SqlCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    ''' <summary>
    ''' Returns the lazily built array of select commands. Index 0 is the only query.
    ''' </summary>
    Protected Function GetCommands() As SqlCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me._clearBeforeFill = value
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitAdapter()
        Me._adapter = New SqlDataAdapter
        ' Maps the source table onto the dataset table and each of the five columns onto a column
        ' of the same name. This is how Fill and Update line up database rows with
        ' GPA_ClassDataTable.
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
        tableMapping.SourceTable = StringTable.jo(707857592)
        tableMapping.DataSetTable = StringTable.jo(707903362)
        tableMapping.ColumnMappings.Add(StringTable.jo(707887499), StringTable.jo(707887499))
        tableMapping.ColumnMappings.Add(StringTable.jo(707899831), StringTable.jo(707899831))
        tableMapping.ColumnMappings.Add(StringTable.jo(707869523), StringTable.jo(707869523))
        tableMapping.ColumnMappings.Add(StringTable.jo(707899883), StringTable.jo(707899883))
        tableMapping.ColumnMappings.Add(StringTable.jo(707887738), StringTable.jo(707887738))
        Me._adapter.TableMappings.Add(tableMapping)
        ' Delete parameters, in order: the original ClientId, ClientName, Number and RUC, then an
        ' Int flag, then the original Address. The flag's sourceColumnNullMapping argument is
        ' true, so during Adapter.Update ADO.NET sets it to 1 when the row's original Address is
        ' DBNull and to 0 otherwise.
        Me._adapter.DeleteCommand = New SqlCommand
        Me._adapter.DeleteCommand.Connection = Me.GetConnection()
        Me._adapter.DeleteCommand.CommandText = StringTable.jo(707857588)
        Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857391), System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887499), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857399), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707899831), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Both Decimal columns are sent with precision 18 and scale 1.
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857171), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707869523), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857215), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707899883), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857243), System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857248), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Insert binds the current values of ClientName, Number, RUC and Address; ClientId has no
        ' parameter here.
        Me._adapter.InsertCommand = New SqlCommand
        Me._adapter.InsertCommand.Connection = Me.GetConnection()
        Me._adapter.InsertCommand.CommandText = StringTable.jo(707857035)
        Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856792), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707899831), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856813), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707869523), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856830), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707899883), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856835), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' Update parameters, in order: 0–3 are the current non-id values, 4–9 are the same
        ' original values and null flag as the delete command, and 10 is the current ClientId.
        Me._adapter.UpdateCommand = New SqlCommand
        Me._adapter.UpdateCommand.Connection = Me.GetConnection()
        Me._adapter.UpdateCommand.CommandText = StringTable.jo(707856851)
        Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856792), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707899831), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856813), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707869523), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856830), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707899883), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856835), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857391), System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887499), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857399), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707899831), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857171), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707869523), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857215), System.Data.SqlDbType.Decimal, 0, System.Data.ParameterDirection.Input, 18, 1, StringTable.jo(707899883), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857243), System.Data.SqlDbType.Int, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707857248), System.Data.SqlDbType.NVarChar, 0, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' This is the only parameter given an explicit size; 4 is the byte width of Int.
        Me._adapter.UpdateCommand.Parameters.Add(New SqlParameter(StringTable.jo(707856342), System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887499), System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitConnection()
        ' The connection is created closed. The command methods below open it only for the
        ' duration of a call.
        Me._connection = New SqlConnection
        Me._connection.ConnectionString = My.MySettings.Default.DataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitCommandCollection()
        ' A one-slot array: index 0 is the only query, and both Fill8 and GetData use it.
        Me._commandCollection = New SqlCommand(0) {}
        Me._commandCollection(0) = New SqlCommand
        Me._commandCollection(0).Connection = Me.GetConnection()
        Me._commandCollection(0).CommandText = StringTable.jo(707856359)
        Me._commandCollection(0).CommandType = System.Data.CommandType.Text
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function Fill8(ByVal dataTable As SELNEZO2007.Report_Dataset.GPA_ClassDataTable) As Integer
        ' Attaches the select command on every call, because InitAdapter never sets SelectCommand.
        Me.Adapter.SelectCommand = Me.GetCommands()(0)
        ' Example: a table holding 3 rows, filled from a query that returns 5, ends with 5 rows
        ' when the flag is true. When the flag is false, the old rows stay and Fill's own rules
        ' decide how the new rows combine with them.
        If (Me.GetClearBeforeFill() = true) Then
            dataTable.Clear
        End If
        ' Fill opens and closes a closed connection by itself. It returns the number of rows it
        ' added or refreshed.
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Function GetData() As SELNEZO2007.Report_Dataset.GPA_ClassDataTable
        ' Unlike Fill8, this always starts from a new empty table, so the clear flag does not
        ' apply.
        Me.Adapter.SelectCommand = Me.GetCommands()(0)
        Dim dataTable As SELNEZO2007.Report_Dataset.GPA_ClassDataTable = New SELNEZO2007.Report_Dataset.GPA_ClassDataTable
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateTable(ByVal dataTable As SELNEZO2007.Report_Dataset.GPA_ClassDataTable) As Integer
        ' Adapter.Update checks each row's RowState and runs the insert, update or delete command
        ' for it, returning the total rows affected. Unchanged rows are skipped.
        Return Me.Adapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateDataSet(ByVal dataSet As SELNEZO2007.Report_Dataset) As Integer
        ' Uses the same table name as the mapping's DataSetTable, so the adapter updates the
        ' mapped table inside the dataset.
        Return Me.Adapter.Update(dataSet, StringTable.jo(707903362))
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        ' Wraps the single row in an array to reuse the array overload of Update.
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function
    
    ''' <summary>
    ''' Runs the delete command directly with caller-supplied original values, without using a
    ''' DataTable. A null Original_ClientName throws ArgumentNullException before anything runs. A
    ''' null Original_Address is sent as flag 1 with DBNull; for example, "X" is sent as flag 0 with
    ''' "X".
    ''' </summary>
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function Delete(ByVal Original_ClientId As Integer, ByVal Original_ClientName As String, ByVal Original_Number As Decimal, ByVal Original_RUC As Decimal, ByVal Original_Address As String) As Integer
        Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_ClientId,Integer)
        If (Original_ClientName Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707856206))
        Else
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_ClientName,String)
        End If
        Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Number,Decimal)
        Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_RUC,Decimal)
        If (Original_Address Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_Address,String)
        End If
        ' Remembers whether the connection was closed, so the Finally block closes it only in that
        ' case. A connection the caller opened beforehand stays open afterwards.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
        ' Masks the state with Open, so any state that includes the Open bit counts as already
        ' open.
        If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.DeleteCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    ''' <summary>
    ''' Inserts one row from explicit values. ClientName is required, and a null Address is stored
    ''' as DBNull.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function Insert(ByVal ClientName As String, ByVal Number As Decimal, ByVal RUC As Decimal, ByVal Address As String) As Integer
        If (ClientName Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707899831))
        Else
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(ClientName,String)
        End If
        Me.Adapter.InsertCommand.Parameters(1).Value = CType(Number,Decimal)
        Me.Adapter.InsertCommand.Parameters(2).Value = CType(RUC,Decimal)
        If (Address Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Address,String)
        End If
        ' Uses the same pattern as Delete: open the connection if needed, and close it afterwards
        ' only if it started closed.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
        If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.InsertCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    ''' <summary>
    ''' Sets all eleven update parameters by position. A null ClientName or Original_ClientName
    ''' throws before the command runs. A null Address becomes DBNull, and a null Original_Address
    ''' becomes flag 1 with DBNull, as in Delete.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRecord(ByVal ClientName As String, ByVal Number As Decimal, ByVal RUC As Decimal, ByVal Address As String, ByVal Original_ClientId As Integer, ByVal Original_ClientName As String, ByVal Original_Number As Decimal, ByVal Original_RUC As Decimal, ByVal Original_Address As String, ByVal ClientId As Integer) As Integer
        If (ClientName Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707899831))
        Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(ClientName,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Number,Decimal)
        Me.Adapter.UpdateCommand.Parameters(2).Value = CType(RUC,Decimal)
        If (Address Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Address,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Original_ClientId,Integer)
        If (Original_ClientName Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707856206))
        Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_ClientName,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_Number,Decimal)
        Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_RUC,Decimal)
        If (Original_Address Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_Address,String)
        End If
        ' Position 10 carries the new ClientId, which may differ from Original_ClientId at
        ' position 4.
        Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ClientId,Integer)
        ' Same connection handling as Delete and Insert.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
        If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.UpdateCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    ''' <summary>
    ''' Passes Original_ClientId as both the original and the new ClientId, so the id stays the same
    ''' while the other columns change.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Function UpdateRecordByKey(ByVal ClientName As String, ByVal Number As Decimal, ByVal RUC As Decimal, ByVal Address As String, ByVal Original_ClientId As Integer, ByVal Original_ClientName As String, ByVal Original_Number As Decimal, ByVal Original_RUC As Decimal, ByVal Original_Address As String) As Integer
        Return Me.UpdateRecord(ClientName, Number, RUC, Address, Original_ClientId, Original_ClientName, Original_Number, Original_RUC, Original_Address, Original_ClientId)
    End Function
End Class
