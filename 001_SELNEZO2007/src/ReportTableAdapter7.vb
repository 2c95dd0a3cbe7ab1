'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.ComponentModel.DataObjectAttribute(true)>  _
Public NotInheritable Class ReportTableAdapter7
    Inherits Global.System.ComponentModel.Component
    
    ''' <summary>
    ''' Built on first read of the Adapter property rather than in the constructor, so the three
    ''' write commands and their parameter lists exist only once something needs them.
    ''' </summary>
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
    
    ''' <summary>
    ''' Created lazily from the application settings by InitConnection unless a caller assigns one
    ''' first through the Connection property; every command built here points at this same object.
    ''' </summary>
    Private _connection As Global.System.Data.SqlClient.SqlConnection
    
    ''' <summary>
    ''' Holds the read commands used by Fill and GetData; InitCommandCollection fills it on first
    ''' access with a single SELECT at index 0.
    ''' </summary>
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
    
    ''' <summary>
    ''' Read by Fill only: when True the target table is emptied before rows are loaded, so repeated
    ''' fills replace rather than append.
    ''' </summary>
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Defaults to clearing, so a Fill on a table that already holds rows yields just the
        ' database rows unless the caller sets this to False first.
        Me.ClearBeforeFill = true
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
        Get
            ' Lazy creation: InitAdapter itself reads Me.Connection, so the connection is also
            ' created, from settings, the first time the adapter is built.
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me._adapter
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
        Get
            ' Without an assigned connection, the first read creates one from the
            ' DataConnectionString setting; later reads return that same instance.
            If (Me._connection Is Nothing) Then
                Me.InitConnection
            End If
            Return Me._connection
        End Get
        Set
            ' The field is stored before Adapter is touched because InitAdapter, if it runs now,
            ' reads Me.Connection and so already picks up the new value.
            Me._connection = value
            ' Reading Adapter here may build the adapter and its commands; each write command that
            ' exists is then moved onto the new connection so that none keeps using the old one.
            If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                Me.Adapter.InsertCommand.Connection = value
            End If
            If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                Me.Adapter.DeleteCommand.Connection = value
            End If
            If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                Me.Adapter.UpdateCommand.Connection = value
            End If
            ' Also repoints the SELECT command; reading CommandCollection builds it if needed, and
            ' the null check skips any slot left empty.
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                If (Not (Me.CommandCollection(i)) Is Nothing) Then
                    CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                End If
                i = (i + 1)
            Loop
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
        Get
            ' Built on first use so that the SELECT picks up whatever connection is current at
            ' that moment.
            If (Me._commandCollection Is Nothing) Then
                Me.InitCommandCollection
            End If
            Return Me._commandCollection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set
            Me._clearBeforeFill = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitAdapter()
        ' Sets up a table mapping plus DELETE, INSERT and UPDATE commands whose parameters are
        ' bound to DataTable columns, so Adapter.Update can read each changed row's values without
        ' the explicit Insert/Update/Delete methods below.
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
        ' Maps the adapter's default result name "Table" to the data set table "ch"; each column
        ' is mapped to the same name, so renaming a column on either side needs its entry changed
        ' here.
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "ch"
        tableMapping.ColumnMappings.Add("CourtHouseCode", "CourtHouseCode")
        tableMapping.ColumnMappings.Add("CourtHouseName", "CourtHouseName")
        tableMapping.ColumnMappings.Add("Address", "Address")
        tableMapping.ColumnMappings.Add("YearID", "YearID")
        tableMapping.ColumnMappings.Add("MonthID", "MonthID")
        tableMapping.ColumnMappings.Add("ReportDate", "ReportDate")
        tableMapping.ColumnMappings.Add("MonthName", "MonthName")
        tableMapping.ColumnMappings.Add("sql_userid", "sql_userid")
        tableMapping.ColumnMappings.Add("pc_userid", "pc_userid")
        tableMapping.ColumnMappings.Add("ts", "ts")
        ' Registered on the adapter so that table and column names are translated when rows move
        ' between the database and the data set.
        Me._adapter.TableMappings.Add(tableMapping)
        ' The DELETE removes a row only if every column still holds its originally read value, so
        ' a row changed by someone else since the read is left alone and zero rows are reported.
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.DeleteCommand.Connection = Me.Connection
        ' For CourtHouseName, Address, MonthName, sql_userid and pc_userid, the match uses a flag:
        ' flag 1 with a NULL column matches, otherwise the column must equal the original. For
        ' YearID, MonthID and ReportDate, the text compares the original value directly with IS
        ' NULL instead. CourtHouseCode and ts need plain equality.
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [dbo].[MRe_CourtHouse] WHERE (([CourtHouseCode] = @Original_CourtHou"& _ 
            "seCode) AND ((@IsNull_CourtHouseName = 1 AND [CourtHouseName] IS NULL) OR ([Cour"& _ 
            "tHouseName] = @Original_CourtHouseName)) AND ((@IsNull_Address = 1 AND [Address]"& _ 
            " IS NULL) OR ([Address] = @Original_Address)) AND (([YearID] = @Original_YearID)"& _ 
            " OR ([YearID] IS NULL AND @Original_YearID IS NULL)) AND (([MonthID] = @Original"& _ 
            "_MonthID) OR ([MonthID] IS NULL AND @Original_MonthID IS NULL)) AND ((@IsNull_Mo"& _ 
            "nthName = 1 AND [MonthName] IS NULL) OR ([MonthName] = @Original_MonthName)) AND"& _ 
            " (([ReportDate] = @Original_ReportDate) OR ([ReportDate] IS NULL AND @Original_R"& _ 
            "eportDate IS NULL)) AND ((@IsNull_sql_userid = 1 AND [sql_userid] IS NULL) OR (["& _ 
            "sql_userid] = @Original_sql_userid)) AND ((@IsNull_pc_userid = 1 AND [pc_userid]"& _ 
            " IS NULL) OR ([pc_userid] = @Original_pc_userid)) AND ([ts] = @Original_ts))"
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        ' Parameters are matched by name in the SQL, but the Delete method below fills them by
        ' position, so this order (0 to 16) must stay in step with the indices used there.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CourtHouseCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CourtHouseName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Address", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_YearID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "YearID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' The True argument sets SourceColumnNullMapping, so during Adapter.Update this parameter
        ' is set to 1 when the row's original MonthID is null and 0 otherwise, instead of carrying
        ' the value itself.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MonthName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MonthName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sql_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sql_userid", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "pc_userid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Its source column is "ts" with the flag mapping on, so during Adapter.Update this flag
        ' follows whether the original ts is null; the Delete method also sets it, at index 13,
        ' from Original_ts.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ts", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' The two flags for CourtHouseName and Address come last, at indices 15 and 16, even
        ' though their columns come first in the SQL; Delete writes them at those positions.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CourtHouseName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Address", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        ' The INSERT writes all ten columns, taking values from each row's Current version during
        ' Adapter.Update.
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.InsertCommand.Connection = Me.Connection
        ' The column list and VALUES list must stay in the same order; a column added to the table
        ' needs a matching entry in both lists and in the parameters below.
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [dbo].[MRe_CourtHouse] ([CourtHouseCode], [CourtHouseName], [Address]"& _ 
            ", [YearID], [MonthID], [MonthName], [ReportDate], [sql_userid], [pc_userid], [ts]"& _ 
            ") VALUES (@CourtHouseCode, @CourtHouseName, @Address, @YearID, @MonthID, @MonthN"& _ 
            "ame, @ReportDate, @sql_userid, @pc_userid, @ts)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        ' Positions 0 to 9 here are the slots the Insert method writes into, so reordering these
        ' lines changes which value lands in which column.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CourtHouseCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CourtHouseName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YearID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "YearID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MonthName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sql_userid", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "pc_userid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ts", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' The UPDATE sets every column to its current value, but only where the row still matches
        ' its original values, using the same WHERE as the DELETE.
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.UpdateCommand.Connection = Me.Connection
        ' Because CourtHouseCode is in the SET list too, an update can change the key; the WHERE
        ' still finds the row by @Original_CourtHouseCode.
        Me._adapter.UpdateCommand.CommandText = "UPDATE [dbo].[MRe_CourtHouse] SET [CourtHouseCode] = @CourtHouseCode, [CourtHouse"& _ 
            "Name] = @CourtHouseName, [Address] = @Address, [YearID] = @YearID, [MonthID] = @"& _ 
            "MonthID, [MonthName] = @MonthName, [ReportDate] = @ReportDate, [sql_userid] = @s"& _ 
            "ql_userid, [pc_userid] = @pc_userid, [ts] = @ts WHERE (([CourtHouseCode] = @Orig"& _ 
            "inal_CourtHouseCode) AND ((@IsNull_CourtHouseName = 1 AND [CourtHouseName] IS NUL"& _ 
            "L) OR ([CourtHouseName] = @Original_CourtHouseName)) AND ((@IsNull_Address = 1 AN"& _ 
            "D [Address] IS NULL) OR ([Address] = @Original_Address)) AND (([YearID] = @Origi"& _ 
            "nal_YearID) OR ([YearID] IS NULL AND @Original_YearID IS NULL)) AND (([MonthID] "& _ 
            "= @Original_MonthID) OR ([MonthID] IS NULL AND @Original_MonthID IS NULL)) AND (("& _ 
            "@IsNull_MonthName = 1 AND [MonthName] IS NULL) OR ([MonthName] = @Original_Mont"& _ 
            "hName)) AND (([ReportDate] = @Original_ReportDate) OR ([ReportDate] IS NULL AND "& _ 
            "@Original_ReportDate IS NULL)) AND ((@IsNull_sql_userid = 1 AND [sql_userid] IS "& _ 
            "NULL) OR ([sql_userid] = @Original_sql_userid)) AND ((@IsNull_pc_userid = 1 AND ["& _ 
            "pc_userid] IS NULL) OR ([pc_userid] = @Original_pc_userid)) AND ([ts] = @Origina"& _ 
            "l_ts))"
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        ' Indices 0 to 9 carry the new values (Current version) and indices 10 to 26 the originals
        ' and null flags (Original version); the parameterised Update method relies on this
        ' layout.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CourtHouseCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CourtHouseName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Address", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YearID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "YearID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MonthName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sql_userid", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "pc_userid", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ts", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' From here on, each parameter reads the row's Original version, so a row edited in memory
        ' is still found by the values it had when it was loaded.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CourtHouseCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_CourtHouseName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Address", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_YearID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "YearID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 14, a null flag filled automatically by Adapter.Update through
        ' SourceColumnNullMapping; the explicit Update method writes 0 or 1 here itself.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MonthID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ReportDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ReportDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_MonthName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_MonthName", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "MonthName", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sql_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sql_userid", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sql_userid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "pc_userid", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 23; like index 13 in the DELETE, its source column is "ts", so the flag follows
        ' whether the original ts is null.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_pc_userid", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ts", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ts", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Indices 25 and 26 hold the CourtHouseName and Address flags; the explicit Update method
        ' sets both to 0, since it rejects null originals for those two columns.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_CourtHouseName", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CourtHouseName", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Address", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Address", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlClient.SqlConnection()
        ' The connection string comes from the application settings, so switching database means
        ' changing the setting, not this code; the connection is not opened here.
        Me._connection.ConnectionString = My.MySettings.Default.DataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitCommandCollection()
        ' In Visual Basic the bound 0 is the upper index, so this array has exactly one slot.
        Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(0).Connection = Me.Connection
        ' Reads every row of MRe_CourtHouse with no WHERE clause, so Fill and GetData always load
        ' the whole table.
        Me._commandCollection(0).CommandText = "SELECT CourtHouseCode, CourtHouseName, Address, YearID, MonthID, MonthName, Repor"& _ 
            "tDate, sql_userid, pc_userid, ts FROM dbo.MRe_CourtHouse"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill(ByVal dataTable As SELNEZO2007.Report_Dataset.SchoolUnitsDataTable) As Integer
        ' The SELECT command is assigned on every call, so the adapter always reads with the
        ' command at index 0.
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        ' With ClearBeforeFill False, loaded rows are merged into what the table already holds.
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        ' The adapter opens a closed connection and closes it again after reading; the returned
        ' count is the number of rows it added or refreshed.
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As SELNEZO2007.Report_Dataset.SchoolUnitsDataTable
        ' Unlike Fill, this always starts from a fresh empty table, so ClearBeforeFill plays no
        ' part here.
        Me.Adapter.SelectCommand = Me.CommandCollection(0)
        Dim dataTable As SELNEZO2007.Report_Dataset.SchoolUnitsDataTable = New SELNEZO2007.Report_Dataset.SchoolUnitsDataTable()
        ' The row count from Fill is discarded; callers can read it from the returned table's
        ' Rows.Count.
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataTable As SELNEZO2007.Report_Dataset.SchoolUnitsDataTable) As Integer
        ' The adapter walks the table's rows and sends each added, modified or deleted row through
        ' the matching command. A row whose UPDATE or DELETE affects zero rows, because its
        ' originals no longer match, raises DBConcurrencyException. The result is the number of
        ' rows saved.
        Return Me.Adapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataSet As SELNEZO2007.Report_Dataset) As Integer
        ' Only the data set's table for source name "ch" is sent; other tables in the data set are
        ' left untouched.
        Return Me.Adapter.Update(dataSet, "ch")
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
        ' Wraps the single row in a one-element array so that it goes through the same row-array
        ' path as the overload below.
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        ' Each row is handled according to its RowState; unchanged rows are skipped and do not
        ' count toward the result.
        Return Me.Adapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Function Delete(ByVal Original_CourtHouseCode As String, ByVal Original_CourtHouseName As String, ByVal Original_Address As String, ByVal Original_YearID As Integer, ByVal Original_MonthID As Global.System.Nullable(Of Integer), ByVal Original_ReportDate As Global.System.Nullable(Of Integer), ByVal Original_MonthName As String, ByVal Original_sql_userid As String, ByVal Original_pc_userid As Integer, ByVal Original_ts As String) As Integer
        ' CourtHouseCode, CourtHouseName and Address may not be Nothing: each throws before the
        ' command runs, so no partial delete is possible from a bad argument.
        If (Original_CourtHouseCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_CourtHouseCode")
        Else
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_CourtHouseCode,String)
        End If
        If (Original_CourtHouseName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_CourtHouseName")
        Else
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_CourtHouseName,String)
            ' Index 15 is the CourtHouseName null flag; it is always 0 here, since a Nothing
            ' original was rejected just above, so the match needs [CourtHouseName] to equal the
            ' given value.
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
        End If
        If (Original_Address Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Address")
        Else
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_Address,String)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
        End If
        ' YearID is a plain Integer, so it is always sent as a value; rows whose YearID is NULL
        ' can only match through the IS NULL branch, which needs this parameter to be NULL.
        Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_YearID,Integer)
        ' A Nullable argument without a value sets the flag at index 4 to 1 and sends DBNull. The
        ' SQL then matches on [MonthID] IS NULL AND @Original_MonthID IS NULL. With MonthID = 3,
        ' the flag is 0 and only rows with [MonthID] = 3 match.
        If (Original_MonthID.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_MonthID.Value,Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (Original_ReportDate.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_ReportDate.Value,Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
        End If
        ' For string columns Nothing means "originally NULL". For example, Original_MonthName =
        ' Nothing sets index 8 to 1 and index 9 to DBNull, so only rows whose MonthName IS NULL
        ' are deleted.
        If (Original_MonthName Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_MonthName,String)
        End If
        If (Original_sql_userid Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_sql_userid,String)
        End If
        ' Index 12 receives Original_pc_userid; being an Integer, it is always a value and never
        ' DBNull.
        Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_pc_userid,Integer)
        ' Indices 13 and 14 are both set from Original_ts: Nothing gives flag 1 and DBNull,
        ' otherwise flag 0 and the string.
        If (Original_ts Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_ts,String)
        End If
        ' The state is captured before opening so that the Finally block can restore it: a
        ' connection the caller had open stays open afterwards.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
        ' Tests the Open bit of the state flags; any state without that bit, such as Closed, leads
        ' to an Open call here.
        If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.DeleteCommand.Connection.Open
        End If
        ' ExecuteNonQuery returns the number of rows deleted; 0 means no row still held all the
        ' original values given.
        Try 
            Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' Closes only a connection that this method opened, even when ExecuteNonQuery throws.
            ' If the caller opened it first, it is left open for their next command.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Function Insert(ByVal CourtHouseCode As String, ByVal CourtHouseName As String, ByVal Address As String, ByVal YearID As Integer, ByVal MonthID As Global.System.Nullable(Of Integer), ByVal ReportDate As Global.System.Nullable(Of Integer), ByVal MonthName As String, ByVal sql_userid As String, ByVal pc_userid As Integer, ByVal ts As String) As Integer
        ' Same null rules as Delete: the three required strings throw ArgumentNullException, and
        ' the remaining string and Nullable arguments become DBNull when empty.
        If (CourtHouseCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("CourtHouseCode")
        Else
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(CourtHouseCode,String)
        End If
        If (CourtHouseName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("CourtHouseName")
        Else
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(CourtHouseName,String)
        End If
        If (Address Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Address")
        Else
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(Address,String)
        End If
        ' Index 3, YearID, and index 8, pc_userid, are Integer arguments, so an insert always
        ' supplies values for them.
        Me.Adapter.InsertCommand.Parameters(3).Value = CType(YearID,Integer)
        ' A Nullable with no value is sent as DBNull, so MonthID = Nothing stores NULL, while
        ' MonthID = 5 stores 5.
        If (MonthID.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(MonthID.Value,Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (ReportDate.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(ReportDate.Value,Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        ' Nothing stores NULL, but an empty string is sent as it is and stored as an empty value
        ' rather than NULL.
        If (MonthName Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(MonthName,String)
        End If
        If (sql_userid Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(sql_userid,String)
        End If
        ' Index 8 receives pc_userid, the slot matching the ninth name in the INSERT column list.
        Me.Adapter.InsertCommand.Parameters(8).Value = CType(pc_userid,Integer)
        If (ts Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(ts,String)
        End If
        ' Same open-if-closed, close-if-we-opened pattern as Delete; the result is the number of
        ' inserted rows as reported by ExecuteNonQuery.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
        If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.InsertCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' Runs even if the INSERT fails, so a connection opened just for this call is never
            ' left open.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function Update(ByVal CourtHouseCode As String, ByVal CourtHouseName As String, ByVal Address As String, ByVal YearID As Integer, ByVal MonthID As Global.System.Nullable(Of Integer), ByVal ReportDate As Global.System.Nullable(Of Integer), ByVal MonthName As String, ByVal sql_userid As String, ByVal pc_userid As Integer, ByVal ts As String, ByVal Original_CourtHouseCode As String, ByVal Original_CourtHouseName As String, ByVal Original_Address As String, ByVal Original_YearID As Integer, ByVal Original_MonthID As Global.System.Nullable(Of Integer), ByVal Original_ReportDate As Global.System.Nullable(Of Integer), ByVal Original_MonthName As String, ByVal Original_sql_userid As String, ByVal Original_pc_userid As Integer, ByVal Original_ts As String) As Integer
        ' Indices 0 to 9 receive the new values, validated and null-converted exactly as in
        ' Insert, before any original value is checked, so an exception for a null original leaves
        ' these slots already overwritten.
        If (CourtHouseCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("CourtHouseCode")
        Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CourtHouseCode,String)
        End If
        If (CourtHouseName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("CourtHouseName")
        Else
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(CourtHouseName,String)
        End If
        If (Address Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Address")
        Else
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Address,String)
        End If
        ' YearID goes to index 3 as a plain value, matching the SET [YearID] = @YearID clause.
        Me.Adapter.UpdateCommand.Parameters(3).Value = CType(YearID,Integer)
        If (MonthID.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(MonthID.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (ReportDate.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(ReportDate.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (MonthName Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(MonthName,String)
        End If
        If (sql_userid Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(sql_userid,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(8).Value = CType(pc_userid,Integer)
        ' A Nothing ts stores NULL in [ts] while the row's original ts is still used for matching
        ' below.
        If (ts Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ts,String)
        End If
        ' The original values go into slots 10–26, for the WHERE match.
        If (Original_CourtHouseCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_CourtHouseCode")
        Else
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Original_CourtHouseCode,String)
        End If
        If (Original_CourtHouseName Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_CourtHouseName")
        Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_CourtHouseName,String)
            ' Index 25 is the CourtHouseName flag, forced to 0 because a Nothing original was
            ' rejected above.
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
        End If
        If (Original_Address Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Address")
        Else
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_Address,String)
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
        End If
        Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_YearID,Integer)
        ' Index 14 is the MonthID flag and index 15 its value; a missing original sends DBNull so
        ' the IS NULL branch of the WHERE can match.
        If (Original_MonthID.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_MonthID.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
        End If
        If (Original_ReportDate.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Original_ReportDate.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
        End If
        ' For MonthName, a Nothing original sets flag 1 at index 18, so the WHERE accepts only
        ' rows whose MonthName IS NULL.
        If (Original_MonthName Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Original_MonthName,String)
        End If
        If (Original_sql_userid Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Original_sql_userid,String)
        End If
        ' Index 22 always gets Original_pc_userid as an integer, so no NULL branch can be chosen
        ' for it from this method.
        Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_pc_userid,Integer)
        ' Indices 23 and 24 follow Original_ts, flag then value, the same as indices 13 and 14 in
        ' Delete.
        If (Original_ts Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ts,String)
        End If
        ' Same connection handling as Insert and Delete; the return value is the number of rows
        ' changed, and 0 means the original values no longer matched any row.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
        If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.Adapter.UpdateCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' Restores the caller's state: a connection that began Closed is closed again, whether
            ' the UPDATE succeeded or threw.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.Adapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function Update(ByVal CourtHouseName As String, ByVal Address As String, ByVal YearID As Integer, ByVal MonthID As Global.System.Nullable(Of Integer), ByVal ReportDate As Global.System.Nullable(Of Integer), ByVal MonthName As String, ByVal sql_userid As String, ByVal pc_userid As Integer, ByVal ts As String, ByVal Original_CourtHouseCode As String, ByVal Original_CourtHouseName As String, ByVal Original_Address As String, ByVal Original_YearID As Integer, ByVal Original_MonthID As Global.System.Nullable(Of Integer), ByVal Original_ReportDate As Global.System.Nullable(Of Integer), ByVal Original_MonthName As String, ByVal Original_sql_userid As String, ByVal Original_pc_userid As Integer, ByVal Original_ts As String) As Integer
        ' Passes Original_CourtHouseCode as both the new and the original code, so the row keeps
        ' its key while the other nine columns are updated; all null checks and the WHERE match
        ' happen in the full overload.
        Return Me.Update(Original_CourtHouseCode, CourtHouseName, Address, YearID, MonthID, ReportDate, MonthName, sql_userid, pc_userid, ts, Original_CourtHouseCode, Original_CourtHouseName, Original_Address, Original_YearID, Original_MonthID, Original_ReportDate, Original_MonthName, Original_sql_userid, Original_pc_userid, Original_ts)
    End Function
End Class
