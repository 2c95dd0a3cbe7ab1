'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.ToolboxItem(true)>  _
Public NotInheritable Class ReportTableAdapter11
    Inherits Global.System.ComponentModel.Component
    
    ''' <summary>
    ''' Created on first use by the Adapter property; it carries the table mapping and the insert,
    ''' update and delete commands for the bs table, while the select command is assigned separately
    ''' before each fill.
    ''' </summary>
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
    
    ''' <summary>
    ''' Shared by every command this class builds; it stays Nothing until GetConnection or
    ''' SetConnection supplies one.
    ''' </summary>
    Private _connection As Global.System.Data.SqlClient.SqlConnection
    
    ''' <summary>
    ''' Holds the select queries, built on first use by GetCommands; it has a single entry, so index
    ''' 0 is the only valid slot.
    ''' </summary>
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
    
    ''' <summary>
    ''' Read by Fill9 to decide whether rows already in the target table are removed before new rows
    ''' are loaded.
    ''' </summary>
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Defaults to clearing, so a repeated Fill9 into the same table replaces its rows rather
        ' than appending to them.
        Me.SetClearBeforeFill(true)
    End Sub
    
    ''' <summary>
    ''' Lazily builds the adapter, so the first touch of any command (even from SetConnection)
    ''' triggers InitAdapter and, through it, GetConnection.
    ''' </summary>
    Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
        Get
            ' The Nothing check makes the initialisation run once; later calls reuse the same
            ' adapter and its parameter objects.
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me._adapter
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the shared connection, creating it from the application settings on first use if no
    ''' connection was set.
    ''' </summary>
    Friend Function GetConnection() As Global.System.Data.SqlClient.SqlConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        Return Me._connection
    End Function
    
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlClient.SqlConnection)
        ' Stored before the adapter is touched on purpose: reading Adapter below may run
        ' InitAdapter, which calls GetConnection, and the new value must already be in place so
        ' the fresh commands pick it up instead of a settings-based connection.
        Me._connection = value
        ' Each of the three adapter commands is re-pointed only when it exists; after InitAdapter
        ' all three are present, so in practice every one is updated.
        If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
            Me.Adapter.InsertCommand.Connection = value
        End If
        If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
            Me.Adapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
            Me.Adapter.UpdateCommand.Connection = value
        End If
        ' GetCommands also builds the select command on first call, and that build reads
        ' GetConnection, which now returns the value just assigned.
        Dim i As Integer = 0
        Do While (i < Me.GetCommands.Length)
            ' Entries are checked for Nothing before use; with the single-entry array this loop
            ' runs once, for index 0.
            If (Not (Me.GetCommands(i)) Is Nothing) Then
                CType(Me.GetCommands(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    ''' <summary>
    ''' Lazy accessor for the select commands; callers index it directly, so any new query must be
    ''' added in InitCommandCollection at a matching index.
    ''' </summary>
    Protected Function GetCommands() As Global.System.Data.SqlClient.SqlCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
    ''' <summary>
    ''' Exposed as a getter and setter pair so callers can switch off clearing and accumulate rows
    ''' across fills.
    ''' </summary>
    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        Me._clearBeforeFill = value
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitAdapter()
        ' The adapter gets its mapping and write commands here, but no SelectCommand; Fill9 and
        ' GetData assign one each time they run.
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
        ' Source and target table names are both "bs", which is also the name UpdateDataSet passes
        ' to the adapter, so updates find this mapping.
        tableMapping.SourceTable = "bs"
        tableMapping.DataSetTable = "bs"
        ' Each column maps to a column of the same name, so the result and the table must share
        ' these six column names for values to land.
        tableMapping.ColumnMappings.Add("estt_id", "estt_id")
        tableMapping.ColumnMappings.Add("No", "No")
        tableMapping.ColumnMappings.Add("Voc_pth", "Voc_pth")
        tableMapping.ColumnMappings.Add("M_id", "M_id")
        tableMapping.ColumnMappings.Add("Price", "Price")
        tableMapping.ColumnMappings.Add("Description", "Description")
        Me._adapter.TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand
        Me._adapter.DeleteCommand.Connection = Me.GetConnection
        ' Optimistic concurrency: the row is deleted only if every column still holds the value
        ' read earlier; if another user changed it, zero rows are affected. Description is
        ' compared null-safely through the IsNull flag.
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [bs] WHERE (([estt_id] = @Original_estt_id) AND ([No] = @Original_No"& _ 
            ") AND ([Voc_pth] = @Original_Voc_pth) AND ([M_id] = @Original_M_id) AND ([Price]"& _ 
            " = @Original_Price) AND ((@IsNull_Description = "& _ 
            "1) AND ([Description] IS NULL) OR ([Description] = @Original_Description)))"
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        ' All delete parameters bind to the Original row version, so a modified row is matched by
        ' the values it had when loaded, not its edited ones.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_estt_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "estt_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_No", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "No", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Voc_pth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Voc_pth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_M_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "M_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Price is sent as a decimal with precision 18 and scale 1, the same settings used
        ' wherever Price appears in these commands.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Price", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "Price", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' The true argument marks this as a null-mapping parameter, so during an adapter update it
        ' receives 1 when the original Description is null and 0 otherwise, which drives the IS
        ' NULL branch of the WHERE clause.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Description", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand
        Me._adapter.InsertCommand.Connection = Me.GetConnection
        ' estt_id is left out of the column list, so the database must supply it, presumably as an
        ' identity or default value.
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [bs] ([No], [Voc_pth], [M_id], [Price], [Description]) VALU"& _ 
            "ES (@No, @Voc_pth, @M_id, @Price, @Description)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        ' Insert parameters use the Current row version, the values the row holds now.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@No", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "No", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Voc_pth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Voc_pth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@M_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "M_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Price", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "Price", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand
        Me._adapter.UpdateCommand.Connection = Me.GetConnection
        ' Sets the new values from the Current version and locates the row by all original values,
        ' the same concurrency rule as the delete command; a concurrent change makes it affect
        ' zero rows.
        Me._adapter.UpdateCommand.CommandText = "UPDATE [bs] SET [No] = @No, [Voc_pth] = @Voc_pth, [M_id] = @M_id, "& _ 
            "[Price] = @Price, [Description] = @Description WHERE (([estt_id] = @Original"& _ 
            "_estt_id) AND ([No] = @Original_No) AND ([Voc_pth] = @Original_Voc_pth) AND ([M"& _ 
            "_id] = @Original_M_id) AND ([Price] = @Original_"& _ 
            "Price) AND ((@IsNull_Description = 1) AND ([Description] IS NULL) OR ([Descripti"& _ 
            "on] = @Original_Description)))"
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        ' The order of parameters here fixes the indexes UpdateRecord writes to: 0 to 4 are new
        ' values, 5 to 11 the originals with the null flag at 10, and 12 the last entry.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@No", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "No", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Voc_pth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Voc_pth", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@M_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "M_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Price", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "Price", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_estt_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "estt_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_No", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "No", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Voc_pth", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Voc_pth", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_M_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "M_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Price", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 18, 1, "Price", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Description", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Unlike the others this one is bound to the Current version of estt_id with size 4;
        ' UpdateRecord fills it at index 12.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_estt_id1", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "estt_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlClient.SqlConnection
        ' The connection string is read from application settings once, when the connection is
        ' first created; later settings changes do not reach an existing connection.
        Me._connection.ConnectionString = My.MySettings.Default.DataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitCommandCollection()
        ' A one-element array, so the upper bound is 0.
        Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
        Me._commandCollection(0).Connection = Me.GetConnection
        ' Inner joins keep only bs rows that have a match in all four joined tables; a bs row
        ' with, for example, no matching voucher code or status is left out of the result. cc.No
        ' is returned under the alias Voc_Path.
        Me._commandCollection(0).CommandText = "SELECT   bs.estt_id, cc.No as Voc_Path, mh.M_id, mh.Reg_No, bs.es_id, bs.Price, b"& _ 
            "s.Description FROM     bs INNER JOIN             VoucherCode AS VC ON bs.No = V"& _ 
            "C.VoucherCode INNER JOIN                 Cycle_categories AS cc ON VC.Voc_pth "& _ 
            "= cc.es_id INNER JOIN                 Equip_Status ON bs.es_id = Equip_Status.es"& _ 
            "_id INNER JOIN                 Maintanance_Helper as mh ON bs.M_id = mh.M_id"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill9(ByVal dataTable As SELNEZO2007.Report_Dataset.GradesDataTable) As Integer
        ' The select command is reassigned on every call, so the adapter always reads with command
        ' 0 regardless of what ran before.
        Me.Adapter.SelectCommand = Me.GetCommands(0)
        ' With the default of true, the table is emptied first; set false and rows from this fill
        ' are added to those already there.
        If (Me.GetClearBeforeFill = true) Then
            dataTable.Clear
        End If
        ' The returned number is the count of rows the adapter loaded, for example 0 when the
        ' joins match nothing.
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As SELNEZO2007.Report_Dataset.GradesDataTable
        ' Always fills a brand-new table, so the clear-before-fill setting has no effect here.
        Me.Adapter.SelectCommand = Me.GetCommands(0)
        Dim dataTable As SELNEZO2007.Report_Dataset.GradesDataTable = New SELNEZO2007.Report_Dataset.GradesDataTable
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateTable(ByVal dataTable As SELNEZO2007.Report_Dataset.GradesDataTable) As Integer
        ' Sends every added, modified and deleted row of the table through the insert, update and
        ' delete commands built in InitAdapter and returns the total rows affected.
        Return Me.Adapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateDataSet(ByVal dataSet As SELNEZO2007.Report_Dataset) As Integer
        ' Passes "bs" as the source table name so the adapter uses the table mapping registered in
        ' InitAdapter.
        Return Me.Adapter.Update(dataSet, "bs")
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        ' Wraps the single row in a one-element array to reuse the array overload of the adapter's
        ' Update.
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        ' Each row is sent with the command matching its state; unchanged rows are skipped and add
        ' nothing to the returned count.
        Return Me.Adapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Function Delete(ByVal Original_estt_id As Integer, ByVal Original_No As String, ByVal Original_Voc_pth As Integer, ByVal Original_M_id As Integer, ByVal Original_Price As Decimal, ByVal Original_Description As String) As Integer
        ' These values go straight into the shared delete command, bypassing the adapter's
        ' row-version binding; the indexes must follow the parameter order set in InitAdapter.
        Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_estt_id,Integer)
        ' No is required: a Nothing value raises ArgumentNullException before any parameter is
        ' changed or the database is contacted.
        If (Original_No Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_No")
        Else
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_No,String)
        End If
        Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Voc_pth,Integer)
        Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_M_id,Integer)
        Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_Price,Decimal)
        ' Example: with Description Nothing, the flag is 1 and the value DBNull, so the WHERE
        ' clause matches rows whose Description IS NULL; with "abc", the flag is 0 and only rows
        ' whose Description equals "abc" match.
        If (Original_Description Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_Description,String)
        End If
        ' The state is recorded before opening so the Finally block can return the connection to
        ' the state the caller left it in.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
        ' Tests the Open bit rather than equality, so any state without that bit leads to an Open
        ' call here.
        If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.DeleteCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' Only a connection that was Closed on entry is closed again; one the caller had
            ' opened stays open for their further use.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Function Insert(ByVal No As String, ByVal Voc_pth As Integer, ByVal M_id As Integer, ByVal Price As Decimal, ByVal Description As String) As Integer
        ' Same argument rule as Delete: a Nothing No is rejected, while a Nothing Description is
        ' written as a database NULL.
        If (No Is Nothing) Then
            Throw New Global.System.ArgumentNullException("No")
        Else
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(No,String)
        End If
        Me.Adapter.InsertCommand.Parameters(1).Value = CType(Voc_pth,Integer)
        Me.Adapter.InsertCommand.Parameters(2).Value = CType(M_id,Integer)
        Me.Adapter.InsertCommand.Parameters(3).Value = CType(Price,Decimal)
        If (Description Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(Description,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
        If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.InsertCommand.Connection.Open
        End If
        Try 
            ' Returns the affected-row count reported by the database, normally 1 for one inserted
            ' row.
            Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateRecord(ByVal No As String, ByVal Voc_pth As Integer, ByVal M_id As Integer, ByVal Price As Decimal, ByVal Description As String, ByVal Original_estt_id As Integer, ByVal Original_No As String, ByVal Original_Voc_pth As Integer, ByVal Original_M_id As Integer, ByVal Original_Price As Decimal, ByVal Original_Description As String, ByVal Original_estt_id1 As Integer) As Integer
        ' New values go to indexes 0 to 4 and originals to 5 to 12, following the order in which
        ' InitAdapter added the update parameters.
        If (No Is Nothing) Then
            Throw New Global.System.ArgumentNullException("No")
        Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(No,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Voc_pth,Integer)
        Me.Adapter.UpdateCommand.Parameters(2).Value = CType(M_id,Integer)
        Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Price,Decimal)
        If (Description Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Description,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_estt_id,Integer)
        ' Both the new and original No must be non-Nothing; either one being Nothing throws before
        ' the command runs.
        If (Original_No Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_No")
        Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_No,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Voc_pth,Integer)
        Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Original_M_id,Integer)
        Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Original_Price,Decimal)
        ' Same null-safe pairing as in Delete, at indexes 10 and 11: flag 1 with DBNull matches a
        ' NULL Description, flag 0 with the text matches that exact value.
        If (Original_Description Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_Description,String)
        End If
        ' Index 12 is the last parameter, bound here from its own argument.
        Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_estt_id1,Integer)
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
        If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.UpdateCommand.Connection.Open
        End If
        Try 
            ' A result of 0 means no row still held all the given original values, so nothing was
            ' changed.
            Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateRecordCompact(ByVal No As String, ByVal Voc_pth As Integer, ByVal M_id As Integer, ByVal Price As Decimal, ByVal Description As String, ByVal Original_estt_id As Integer, ByVal Original_No As String, ByVal Original_Voc_pth As Integer, ByVal Original_M_id As Integer, ByVal Original_Price As Decimal, ByVal Original_Description As String) As Integer
        ' Supplies Original_estt_id for both the original key argument and the final
        ' Original_estt_id1 argument, so callers pass the key only once.
        Return Me.UpdateRecord(No, Voc_pth, M_id, Price, Description, Original_estt_id, Original_No, Original_Voc_pth, Original_M_id, Original_Price, Original_Description, Original_estt_id)
    End Function
End Class
