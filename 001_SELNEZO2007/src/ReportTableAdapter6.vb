'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")>  _
Public NotInheritable Class ReportTableAdapter6
    Inherits Global.System.ComponentModel.Component
    
    ''' <summary>
    ''' The adapter, connection and command array are all built on first use. Constructing this
    ''' component therefore opens nothing and reads no settings.
    ''' </summary>
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
    
    ''' <summary>
    ''' Holds the one connection that every command of this adapter shares. It stays Nothing until
    ''' GetConnection builds one from settings or SetConnection supplies one. After that,
    ''' GetConnection returns this same instance, and any command built afterwards is bound to it.
    ''' </summary>
    Private _connection As Global.System.Data.SqlClient.SqlConnection
    
    ''' <summary>
    ''' Holds the query commands. InitCommandCollection creates it with exactly one element, the
    ''' select. It stays Nothing until GetCommands is first called, so a fill or SetConnection is
    ''' what causes it to be built.
    ''' </summary>
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
    
    ''' <summary>
    ''' When False, FillTable adds loaded rows to those already present. Where the table has a
    ''' primary key, a row with a matching key is refreshed in place instead of duplicated.
    ''' </summary>
    Private _clearBeforeFill As Boolean
    
    ''' <summary>
    ''' The DebuggerNonUserCode attribute, carried by this and most other members here, marks the
    ''' code as non-user code. A debugger running with Just My Code therefore steps over it instead
    ''' of into it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' Clearing before each fill is the default, so calling FillTable again replaces the loaded
        ' rows rather than adding a second copy.
        Me.SetClearBeforeFill(true)
    End Sub
    
    ''' <summary>
    ''' Building the adapter also builds its delete, insert and update commands and, through
    ''' GetConnection, the default connection if none was set.
    ''' </summary>
    Private Function GetAdapter() As Global.System.Data.SqlClient.SqlDataAdapter
        ' The Nothing test makes InitAdapter run once per instance. The same adapter and its three
        ' commands are then reused by every later call. Parameter values written by DeleteRecord,
        ' InsertRecord or UpdateRecord therefore stay on those commands after the call returns,
        ' until the next call overwrites them.
        If (Me._adapter Is Nothing) Then
            Me.InitAdapter
        End If
        Return Me._adapter
    End Function
    
    ''' <summary>
    ''' Visible to any code in the same assembly. A caller can take the connection from here, open
    ''' it, and then call several of the methods below. Each of them checks the connection state and
    ''' leaves an already open connection open, so all the calls share one open session.
    ''' </summary>
    Friend Function GetConnection() As Global.System.Data.SqlClient.SqlConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        ' After SetConnection this returns the caller's connection. GetAdapter and GetCommands
        ' bind their commands through this method, so whichever connection is in the field when
        ' they are first built is the one those commands start with.
        Return Me._connection
    End Function
    
    ''' <summary>
    ''' Puts every command on the one connection passed in. A caller that opens it once before
    ''' several calls then has them all run on that open connection. Calling GetAdapter and
    ''' GetCommands here builds any commands not yet built.
    ''' </summary>
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlClient.SqlConnection)
        ' The field is assigned before GetAdapter is first called. InitAdapter reads it through
        ' GetConnection, so commands built from here on take this connection instead of creating
        ' one from settings.
        Me._connection = value
        ' GetAdapter is called again for each test. If the adapter did not exist yet, building it
        ' here already binds its commands to value through GetConnection. In that case these
        ' assignments repeat that binding; they only change something when the adapter was built
        ' earlier against another connection. A command that is Nothing is skipped.
        If (Not (Me.GetAdapter.InsertCommand) Is Nothing) Then
            Me.GetAdapter.InsertCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.DeleteCommand) Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.UpdateCommand) Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Connection = value
        End If
        ' The loop bound is read through GetCommands on every pass. The first call builds the
        ' array with its single select command, already bound to value through GetConnection, so
        ' with the current array the body runs once.
        Dim i As Integer = 0
        Do While (i < Me.GetCommands().Length)
            ' Guards each slot separately, so an array slot left empty would be skipped rather
            ' than raise NullReferenceException.
            If (Not (Me.GetCommands()(i)) Is Nothing) Then
                CType(Me.GetCommands()(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    ''' <summary>
    ''' The array holds the select query at index 0, which FillTable and GetData install as the
    ''' adapter's SelectCommand before each load.
    ''' </summary>
    Protected Function GetCommands() As Global.System.Data.SqlClient.SqlCommand()
        ' Builds the array on first request. Later requests return the same array, so changes made
        ' to its commands, such as a new connection, persist for the life of the instance.
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
    ''' <summary>
    ''' The flag is read only by FillTable. GetData always fills a freshly created table, so the
    ''' setting makes no difference there.
    ''' </summary>
    Public Function GetClearBeforeFill() As Boolean
        Return Me._clearBeforeFill
    End Function
    
    Public Sub SetClearBeforeFill(ByVal value As Boolean)
        ' Takes effect from the next FillTable call. Rows already in a table are not touched by
        ' changing it.
        Me._clearBeforeFill = value
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitAdapter()
        ' The new adapter gets table mappings plus delete, insert and update commands below, but
        ' no SelectCommand. FillTable and GetData assign one from GetCommands before each Fill.
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
        ' Fill returns rows under the source name "Table", and this mapping sends them to the
        ' dataset table "Grn". Each column maps to the same name, so renaming a column in the
        ' dataset table requires changing the second argument to match.
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Grn"
        tableMapping.ColumnMappings.Add("JDocDetailID", "JDocDetailID")
        tableMapping.ColumnMappings.Add("ItemCode", "ItemCode")
        tableMapping.ColumnMappings.Add("ItemCodeEdr", "ItemCodeEdr")
        tableMapping.ColumnMappings.Add("ItemDescEdr", "ItemDescEdr")
        tableMapping.ColumnMappings.Add("Description", "Description")
        tableMapping.ColumnMappings.Add("UomCode", "UomCode")
        tableMapping.ColumnMappings.Add("UomID", "UomID")
        tableMapping.ColumnMappings.Add("JCardID", "JCardID")
        tableMapping.ColumnMappings.Add("QtyKcft", "QtyKcft")
        tableMapping.ColumnMappings.Add("Qty", "Qty")
        tableMapping.ColumnMappings.Add("Amount", "Amount")
        tableMapping.ColumnMappings.Add("RecdDate", "RecdDate")
        tableMapping.ColumnMappings.Add("TrailerRegNo", "TrailerRegNo")
        tableMapping.ColumnMappings.Add("SealNos", "SealNos")
        tableMapping.ColumnMappings.Add("InvoiceNo", "InvoiceNo")
        tableMapping.ColumnMappings.Add("InvoiceDate", "InvoiceDate")
        tableMapping.ColumnMappings.Add("JDocID", "JDocID")
        Me._adapter.TableMappings.Add(tableMapping)
        ' The delete removes a row only when every column still holds the value loaded into the
        ' DataRow. If another user changed any column, the WHERE clause matches nothing and 0 rows
        ' are affected. Through Update the adapter then raises DBConcurrencyException, while
        ' DeleteRecord simply returns 0.
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand
        ' GetConnection builds the shared connection if needed. The delete, insert, update and
        ' select commands therefore all hold the same connection object rather than one each.
        Me._adapter.DeleteCommand.Connection = Me.GetConnection
        ' Nullable columns are matched through an IsNull flag because [Col] = NULL is never true
        ' in SQL. Flag 1 with a null original matches through the IS NULL branch, and flag 0
        ' forces the equality test. Columns compared with plain equality are the ones DeleteRecord
        ' and UpdateRecord refuse as null.
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Grn] WHERE (([JDocDetailID] = @Original_JDocDetailID) AND ([ItemCo"& _ 
            "de] = @Original_ItemCode) AND ([ItemCodeEdr] = @Original_ItemCodeEdr) AND ([Item"& _ 
            "DescEdr] = @Original_ItemDescEdr) AND ([Description] = @Original_Description) A"& _ 
            "ND ((@IsNull_UomCode = 1 AND [UomCode] IS NULL) OR ([UomCode] = @Original_UomCod"& _ 
            "e)) AND ((@IsNull_UomID = 1 AND [UomID] IS NULL) OR ([UomID] = @Original_UomID))"& _ 
            " AND ((@IsNull_JCardID = 1 AND [JCardID] IS NULL) OR ([JCardID] = @Original_JCar"& _ 
            "dID)) AND ((@IsNull_QtyKcft = 1 AND [QtyKcft] IS NULL) OR ([QtyKcft] = @Original"& _ 
            "_QtyKcft)) AND ((@IsNull_Qty = 1 AND [Qty] IS NULL) OR ([Qty] = @Original_Qty)) "& _ 
            "AND ([Amount] = @Original_Amount) AND ([RecdDate] = @Original_RecdDate) AND ([Tr"& _ 
            "ailerRegNo] = @Original_TrailerRegNo) AND ([SealNos] = @Original_SealNos) AND (("& _ 
            "@IsNull_InvoiceNo = 1 AND [InvoiceNo] IS NULL) OR ([InvoiceNo] = @Original_Invoi"& _ 
            "ceNo)) AND ((@IsNull_InvoiceDate = 1 AND [InvoiceDate] IS NULL) OR ([InvoiceDate"& _ 
            "] = @Original_InvoiceDate)) AND ((@IsNull_JDocID = 1 AND [JDocID] IS NULL) OR (["& _ 
            "JDocID] = @Original_JDocID)))"
        ' CommandType.Text runs the string above as a parameterized statement. SqlClient binds
        ' parameters by their @name, so the SQL itself does not depend on the order of the Add
        ' calls. Only the index-based code in DeleteRecord and UpdateRecord does.
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        ' DeleteRecord sets these parameters by position, indices 0 to 24, in the order they are
        ' added here. Inserting, removing or reordering an Add shifts every later index. Each
        ' IsNull parameter sits directly before the value parameter for the same column.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JDocDetailID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' A size of 0 leaves the length unfixed, so SqlClient sizes the NVarChar parameter from
        ' each value it is given. ItemCode has no IsNull companion because it is one of the
        ' columns compared with plain equality.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemCodeEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCodeEdr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemDescEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemDescEdr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' The True argument (SourceColumnNullMapping) makes the adapter, during Update, set this
        ' parameter to 1 when the original value is null and 0 otherwise. DeleteRecord and
        ' UpdateRecord set the same flags by hand.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        ' Index 6, paired with the flag at index 5. When the flag is 1, this parameter carries
        ' DBNull, the equality branch yields no match, and the IS NULL branch alone decides.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 11, the flag for QtyKcft. Its value parameter at index 12 follows.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_QtyKcft", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyKcft", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        ' Declared as decimal(3,2): three digits with two after the point, so a value such as 4.75
        ' fits. The insert and update parameters for QtyKcft declare the same precision and scale.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyKcft", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 3, 2, "QtyKcft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 13, the flag for Qty. Its companion below is declared NVarChar, so DeleteRecord
        ' passes the original Qty as a string.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Amount, RecdDate, TrailerRegNo and SealNos, at indices 15 to 18, have no IsNull flag.
        ' Under the default ANSI null comparison, a stored row whose value in one of these columns
        ' is NULL cannot satisfy the equality, so neither the delete nor the update can reach such
        ' a row.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Amount", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RecdDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecdDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TrailerRegNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TrailerRegNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SealNos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SealNos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Indices 19 to 24 hold three more flag-and-value pairs, for InvoiceNo, InvoiceDate and
        ' JDocID. The stored value in each of these columns is allowed to be NULL and still match.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_InvoiceNo", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_InvoiceDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_JDocID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        ' Index 24, the last delete parameter. On every call that does not throw, DeleteRecord
        ' writes each index from 0 up to here.
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JDocID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' JDocDetailID is not in the column list, so the table itself must supply it for new rows.
        ' Parameters 0 to 15 follow the column order here and read the row's Current version.
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand
        ' Same shared connection as the delete command.
        Me._adapter.InsertCommand.Connection = Me.GetConnection
        ' The statement has no trailing SELECT and no output parameter. After an insert through
        ' Update, the DataRow's JDocDetailID therefore keeps whatever value it held locally, and
        ' the key the table assigns is not read back.
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [Grn] ([ItemCode], [ItemCodeEdr], [ItemDescEdr], [Description], [UomC"& _ 
            "ode], [UomID], [JCardID], [QtyKcft], [Qty], [Amount], [RecdDate], [TrailerRegNo]"& _ 
            ", [SealNos], [InvoiceNo], [InvoiceDate], [JDocID]) VALUES (@ItemCode, @ItemCodeE"& _ 
            "dr, @ItemDescEdr, @Description, @UomCode, @UomID, @JCardID, @QtyKcft, @Qty, @Amo"& _ 
            "unt, @RecdDate, @TrailerRegNo, @SealNos, @InvoiceNo, @InvoiceDate, @JDocID)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        ' Index 0. Insert parameters read the Current version, which is the value last set in the
        ' row.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemCodeEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCodeEdr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemDescEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemDescEdr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' Unlike the delete and update commands, the insert has no IsNull flags. A null Current
        ' value is sent as DBNull and stored as NULL.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' Index 7, declared as decimal(3,2) like the other QtyKcft parameters.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyKcft", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 3, 2, "QtyKcft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amount", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RecdDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecdDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TrailerRegNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TrailerRegNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SealNos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SealNos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' Index 15, the last insert parameter, matching the last column in the INSERT list.
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JDocID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' The update uses the same all-columns match as the delete. JDocDetailID is not in the SET
        ' list, so an update never changes the key.
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand
        ' Same shared connection again. SetConnection replaces it on all three commands together.
        Me._adapter.UpdateCommand.Connection = Me.GetConnection
        ' The trailing SELECT reads the row back by key after the update. With the command's
        ' default UpdatedRowSource, the adapter copies those values into the DataRow, so the row
        ' reflects what the server stored. ExecuteNonQuery counts only rows touched by the UPDATE,
        ' not rows returned by the SELECT.
        Me._adapter.UpdateCommand.CommandText = "UPDATE [Grn] SET [ItemCode] = @ItemCode, [ItemCodeEdr] = @ItemCodeEdr, [ItemDescE"& _ 
            "dr] = @ItemDescEdr, [Description] = @Description, [UomCode] = @UomCode, [UomID] "& _ 
            "= @UomID, [JCardID] = @JCardID, [QtyKcft] = @QtyKcft, [Qty] = @Qty, [Amount] = @"& _ 
            "Amount, [RecdDate] = @RecdDate, [TrailerRegNo] = @TrailerRegNo, [SealNos] = @Sea"& _ 
            "lNos, [InvoiceNo] = @InvoiceNo, [InvoiceDate] = @InvoiceDate, [JDocID] = @JDocID"& _ 
            " WHERE (([JDocDetailID] = @Original_JDocDetailID) AND ([ItemCode] = @Original_It"& _ 
            "emCode) AND ([ItemCodeEdr] = @Original_ItemCodeEdr) AND ([ItemDescEdr] = @Origin"& _ 
            "al_ItemDescEdr) AND ([Description] = @Original_Description) AND ((@IsNull_UomCod"& _ 
            "e = 1 AND [UomCode] IS NULL) OR ([UomCode] = @Original_UomCode)) AND ((@IsNull_U"& _ 
            "omID = 1 AND [UomID] IS NULL) OR ([UomID] = @Original_UomID)) AND ((@IsNull_JCar"& _ 
            "dID = 1 AND [JCardID] IS NULL) OR ([JCardID] = @Original_JCardID)) AND ((@IsNull"& _ 
            "_QtyKcft = 1 AND [QtyKcft] IS NULL) OR ([QtyKcft] = @Original_QtyKcft)) AND ((@I"& _ 
            "sNull_Qty = 1 AND [Qty] IS NULL) OR ([Qty] = @Original_Qty)) AND ([Amount] = @Or"& _ 
            "iginal_Amount) AND ([RecdDate] = @Original_RecdDate) AND ([TrailerRegNo] = @Orig"& _ 
            "inal_TrailerRegNo) AND ([SealNos] = @Original_SealNos) AND ((@IsNull_InvoiceNo ="& _ 
            " 1 AND [InvoiceNo] IS NULL) OR ([InvoiceNo] = @Original_InvoiceNo)) AND ((@IsNul"& _ 
            "l_InvoiceDate = 1 AND [InvoiceDate] IS NULL) OR ([InvoiceDate] = @Original_Invoi"& _ 
            "ceDate)) AND ((@IsNull_JDocID = 1 AND [JDocID] IS NULL) OR ([JDocID] = @Original"& _ 
            "_JDocID))); SELECT JDocDetailID, ItemCode, ItemCodeEdr, ItemDescEdr, Description"& _ 
            ", UomCode, UomID, JCardID, QtyKcft, Qty, Amount, RecdDate, TrailerRegNo, SealNos"& _ 
            ", InvoiceNo, InvoiceDate, JDocID FROM Grn WHERE (JDocDetailID = @JDocDetailID)"
        ' As with the delete, the batch is sent as text with named parameters. Both statements in
        ' it draw on the one parameter collection.
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        ' Indices 0 to 15 carry the new values from the Current row version. Indices 16 to 40
        ' carry the originals for the WHERE clause, and 41 carries the key for the trailing
        ' SELECT. UpdateRecord depends on this exact order.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemCodeEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCodeEdr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ItemDescEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemDescEdr", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@QtyKcft", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 3, 2, "QtyKcft", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qty", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Amount", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RecdDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecdDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TrailerRegNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TrailerRegNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SealNos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SealNos", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@InvoiceDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JDocID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        ' Index 16, the first original value. From here through index 40, every Add mirrors the
        ' delete command's list in the same order.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JDocDetailID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocDetailID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 17. The originals of ItemCode through Description sit at 17 to 20 and have no
        ' flags.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemCodeEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemCodeEdr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ItemDescEdr", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ItemDescEdr", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Description", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Description", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 21. SourceColumnNullMapping is set, so during Update the adapter fills this flag
        ' according to whether the original UomCode is null.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UomCode", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_UomID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "UomID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JCardID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JCardID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_QtyKcft", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtyKcft", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_QtyKcft", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 3, 2, "QtyKcft", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Qty", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Qty", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Qty", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' Index 31 begins the four required originals, Amount through SealNos, at indices 31 to
        ' 34.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Amount", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Amount", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_RecdDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RecdDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_TrailerRegNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TrailerRegNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_SealNos", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "SealNos", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_InvoiceNo", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_InvoiceDate", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_InvoiceDate", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "InvoiceDate", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_JDocID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        ' Index 40, the last original value. The key for the read-back SELECT follows at index 41.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_JDocID", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        ' This parameter reads the Current version of the key. The SET list never changes
        ' JDocDetailID, so it equals the original and the SELECT returns the row just updated.
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@JDocDetailID", Global.System.Data.SqlDbType.BigInt, 8, Global.System.Data.ParameterDirection.Input, 0, 0, "JDocDetailID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitConnection()
        ' The connection is created closed. Each method below opens it only when it needs to run a
        ' command.
        Me._connection = New Global.System.Data.SqlClient.SqlConnection
        ' The connection string comes from application settings under DataConnectionString. It
        ' applies to every instance not given a connection through SetConnection.
        Me._connection.ConnectionString = My.MySettings.Default.DataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitCommandCollection()
        ' In VB the number in the array declaration is the upper index, so (0) creates exactly one
        ' slot.
        Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
        ' Bound to the shared connection now. SetConnection later rebinds it together with the
        ' adapter's commands.
        Me._commandCollection(0).Connection = Me.GetConnection
        ' The query has no WHERE clause, so every fill loads the whole Grn table. It selects
        ' seventeen columns whose names match the column mappings in InitAdapter, and that match
        ' is how each result column reaches its DataTable column.
        Me._commandCollection(0).CommandText = "SELECT JDocDetailID, ItemCode, ItemCodeEdr, ItemDescEdr, Description, UomCode, U"& _ 
            "omID, JCardID, QtyKcft, Qty, Amount, RecdDate, TrailerRegNo, SealNos, InvoiceNo,"& _ 
            " InvoiceDate, JDocID FROM Grn"
        ' A plain text query that takes no parameters.
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    ''' <summary>
    ''' DataObjectMethod with Fill and True marks this as the default fill method that design-time
    ''' data source tools offer for this adapter.
    ''' </summary>
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function FillTable(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.StudentSubjectsColumns) As Integer
        ' Set on every call because InitAdapter never assigns a SelectCommand; without this line
        ' Fill would have no command to run.
        Me.GetAdapter.SelectCommand = Me.GetCommands()(0)
        ' Clear discards every row in the table, including rows with unsaved edits, inserts or
        ' deletes. A caller with pending changes loses them unless they are saved through an
        ' Update method first.
        If (Me.GetClearBeforeFill = true) Then
            dataTable.Clear
        End If
        ' Fill opens the connection if it is closed and returns it to its previous state
        ' afterwards. The result is the number of rows added to or refreshed in the table. For
        ' example, with clearing on and 40 rows in Grn, the call returns 40.
        Dim returnValue As Integer = Me.GetAdapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Function GetData() As Global.SELNEZO2007.Report_Dataset.StudentSubjectsColumns
        ' The same SelectCommand assignment as in FillTable, needed for the same reason.
        Me.GetAdapter.SelectCommand = Me.GetCommands()(0)
        ' A new, empty table is created for each call, so rows from earlier calls are never mixed
        ' in. The caller owns the returned table.
        Dim dataTable As Global.SELNEZO2007.Report_Dataset.StudentSubjectsColumns = New Global.SELNEZO2007.Report_Dataset.StudentSubjectsColumns
        ' The row count that Fill returns is not passed on. Callers can read it from the returned
        ' table's rows.
        Me.GetAdapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function UpdateTable(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.StudentSubjectsColumns) As Integer
        ' Update sends each row according to its state: Added rows through InsertCommand, Modified
        ' rows through UpdateCommand and Deleted rows through DeleteCommand. It returns the total
        ' number of rows affected. Each row that succeeds has its changes accepted, so its current
        ' values become the originals for the next update. By default, a row that affects nothing
        ' raises DBConcurrencyException, and rows handled before it stay saved.
        Return Me.GetAdapter.Update(dataTable)
    End Function
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function UpdateDataSet(ByVal dataSet As Global.SELNEZO2007.Report_Dataset) As Integer
        ' "Grn" selects the table through the mapping set in InitAdapter; other tables in dataSet
        ' are not touched.
        Return Me.GetAdapter.Update(dataSet, "Grn")
    End Function
    
    ''' <summary>
    ''' A Modified row goes through UpdateCommand, whose trailing SELECT also refreshes dataRow from
    ''' the server. An Added row is inserted without read-back. A Deleted row is removed only if its
    ''' original values still match the stored row.
    ''' </summary>
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        ' Wraps the single row in an array. An Unchanged row sends no command and the call returns
        ' 0.
        Return Me.GetAdapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        ' Rows are sent in array order, each through the command that matches its state. An empty
        ' array sends nothing and returns 0.
        Return Me.GetAdapter.Update(dataRows)
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function DeleteRecord(ByVal Original_JDocDetailID As Long, ByVal Original_ItemCode As String, ByVal Original_ItemCodeEdr As String, ByVal Original_ItemDescEdr As String, ByVal Original_Description As String, ByVal Original_UomCode As Global.System.Nullable(Of Integer), ByVal Original_UomID As Global.System.Nullable(Of Integer), ByVal Original_JCardID As Global.System.Nullable(Of Integer), ByVal Original_QtyKcft As Global.System.Nullable(Of Decimal), ByVal Original_Qty As String, ByVal Original_Amount As String, ByVal Original_RecdDate As String, ByVal Original_TrailerRegNo As String, ByVal Original_SealNos As String, ByVal Original_InvoiceNo As String, ByVal Original_InvoiceDate As String, ByVal Original_JDocID As String) As Integer
        ' The key is a Long and cannot be Nothing, so it is written without a check and is always
        ' compared by equality.
        Me.GetAdapter.DeleteCommand.Parameters(0).Value = CType(Original_JDocDetailID,Long)
        ' Required strings throw ArgumentNullException before the command runs. Indices set
        ' earlier in the same call stay on the shared command, but every call that does not throw
        ' writes all of indices 0 to 24 again, so values left from a failed call never reach the
        ' server.
        If (Original_ItemCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemCode")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(1).Value = CType(Original_ItemCode,String)
        End If
        If (Original_ItemCodeEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemCodeEdr")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(2).Value = CType(Original_ItemCodeEdr,String)
        End If
        If (Original_ItemDescEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemDescEdr")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(3).Value = CType(Original_ItemDescEdr,String)
        End If
        If (Original_Description Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Description")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(4).Value = CType(Original_Description,String)
        End If
        ' HasValue False sends flag 1 with DBNull, which matches only a row whose UomCode is NULL.
        If (Original_UomCode.HasValue = true) Then
            ' Example: Original_UomCode = 5 gives flag 0 and value 5. The clause then reduces to
            ' [UomCode] = 5, so a row whose UomCode is NULL does not match.
            Me.GetAdapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(6).Value = CType(Original_UomCode.Value,Integer)
        Else
            Me.GetAdapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
        End If
        ' The same flag-and-value pattern, here for UomID at indices 7 and 8.
        If (Original_UomID.HasValue = true) Then
            Me.GetAdapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(8).Value = CType(Original_UomID.Value,Integer)
        Else
            Me.GetAdapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
        End If
        ' JCardID uses indices 9 and 10 in the same way.
        If (Original_JCardID.HasValue = true) Then
            Me.GetAdapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(10).Value = CType(Original_JCardID.Value,Integer)
        Else
            Me.GetAdapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
        End If
        ' QtyKcft uses indices 11 and 12. The Decimal value is sent under the decimal(3,2)
        ' declaration given in InitAdapter.
        If (Original_QtyKcft.HasValue = true) Then
            Me.GetAdapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(12).Value = CType(Original_QtyKcft.Value,Decimal)
        Else
            Me.GetAdapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
        End If
        ' A Nothing Qty means the stored Qty must be NULL for the row to match; an empty string
        ' would have to match an empty value.
        If (Original_Qty Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(14).Value = CType(Original_Qty,String)
        End If
        ' Amount through SealNos must be supplied, because the WHERE clause has no null branch for
        ' them. Nothing is rejected here instead of being sent as a value that could never match.
        If (Original_Amount Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Amount")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(15).Value = CType(Original_Amount,String)
        End If
        If (Original_RecdDate Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_RecdDate")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(16).Value = CType(Original_RecdDate,String)
        End If
        If (Original_TrailerRegNo Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_TrailerRegNo")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(17).Value = CType(Original_TrailerRegNo,String)
        End If
        If (Original_SealNos Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_SealNos")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(18).Value = CType(Original_SealNos,String)
        End If
        ' InvoiceNo, InvoiceDate and JDocID follow the Qty pattern. Nothing sets the flag to 1 and
        ' requires the stored value to be NULL.
        If (Original_InvoiceNo Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(19).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(20).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(19).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(20).Value = CType(Original_InvoiceNo,String)
        End If
        If (Original_InvoiceDate Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(21).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(22).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(21).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(22).Value = CType(Original_InvoiceDate,String)
        End If
        If (Original_JDocID Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(23).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(24).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(23).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(24).Value = CType(Original_JDocID,String)
        End If
        ' The state is captured before opening so the Finally closes only a connection this method
        ' opened. A connection the caller opened beforehand is handed back still open.
        ' ConnectionState is a flags value, hence the And test.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.DeleteCommand.Connection.State
        If ((Me.GetAdapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            ' Open can throw, for example on an unreachable server. That happens before the Try,
            ' so the Finally does not run and there is nothing to close.
            Me.GetAdapter.DeleteCommand.Connection.Open
        End If
        Try 
            ' The result is the number of rows the DELETE removed. It is 0 when no row matches
            ' every original value, and above 0 when matching rows were removed.
            Dim returnValue As Integer = Me.GetAdapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            ' This also runs when ExecuteNonQuery throws, so a failed delete never leaves open a
            ' connection it opened itself.
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Function InsertRecord(ByVal ItemCode As String, ByVal ItemCodeEdr As String, ByVal ItemDescEdr As String, ByVal Description As String, ByVal UomCode As Global.System.Nullable(Of Integer), ByVal UomID As Global.System.Nullable(Of Integer), ByVal JCardID As Global.System.Nullable(Of Integer), ByVal QtyKcft As Global.System.Nullable(Of Decimal), ByVal Qty As String, ByVal Amount As String, ByVal RecdDate As String, ByVal TrailerRegNo As String, ByVal SealNos As String, ByVal InvoiceNo As String, ByVal InvoiceDate As String, ByVal JDocID As String) As Integer
        ' This follows the same required-field rule as the delete. ItemCode, ItemCodeEdr,
        ' ItemDescEdr, Description, Amount, RecdDate, TrailerRegNo and SealNos throw
        ' ArgumentNullException on Nothing, while the other columns become NULL.
        If (ItemCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemCode")
        Else
            Me.GetAdapter.InsertCommand.Parameters(0).Value = CType(ItemCode,String)
        End If
        If (ItemCodeEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemCodeEdr")
        Else
            Me.GetAdapter.InsertCommand.Parameters(1).Value = CType(ItemCodeEdr,String)
        End If
        If (ItemDescEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemDescEdr")
        Else
            Me.GetAdapter.InsertCommand.Parameters(2).Value = CType(ItemDescEdr,String)
        End If
        If (Description Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Description")
        Else
            Me.GetAdapter.InsertCommand.Parameters(3).Value = CType(Description,String)
        End If
        ' A nullable argument without a value is sent as DBNull and stored as NULL.
        If (UomCode.HasValue = true) Then
            ' UomCode.Value is read only inside the HasValue branch. Reading Value on an empty
            ' Nullable would throw InvalidOperationException.
            Me.GetAdapter.InsertCommand.Parameters(4).Value = CType(UomCode.Value,Integer)
        Else
            Me.GetAdapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (UomID.HasValue = true) Then
            Me.GetAdapter.InsertCommand.Parameters(5).Value = CType(UomID.Value,Integer)
        Else
            Me.GetAdapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (JCardID.HasValue = true) Then
            Me.GetAdapter.InsertCommand.Parameters(6).Value = CType(JCardID.Value,Integer)
        Else
            Me.GetAdapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
        End If
        If (QtyKcft.HasValue = true) Then
            Me.GetAdapter.InsertCommand.Parameters(7).Value = CType(QtyKcft.Value,Decimal)
        Else
            Me.GetAdapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
        End If
        ' Qty is a string, so Nothing rather than HasValue marks a missing value. An empty string
        ' is stored as an empty string, not as NULL.
        If (Qty Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(8).Value = CType(Qty,String)
        End If
        ' Amount through SealNos are required here as well, matching the columns that the delete
        ' and update compare without a null branch.
        If (Amount Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Amount")
        Else
            Me.GetAdapter.InsertCommand.Parameters(9).Value = CType(Amount,String)
        End If
        If (RecdDate Is Nothing) Then
            Throw New Global.System.ArgumentNullException("RecdDate")
        Else
            Me.GetAdapter.InsertCommand.Parameters(10).Value = CType(RecdDate,String)
        End If
        If (TrailerRegNo Is Nothing) Then
            Throw New Global.System.ArgumentNullException("TrailerRegNo")
        Else
            Me.GetAdapter.InsertCommand.Parameters(11).Value = CType(TrailerRegNo,String)
        End If
        If (SealNos Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SealNos")
        Else
            Me.GetAdapter.InsertCommand.Parameters(12).Value = CType(SealNos,String)
        End If
        ' InvoiceNo, InvoiceDate and JDocID are optional. Nothing stores NULL.
        If (InvoiceNo Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(13).Value = CType(InvoiceNo,String)
        End If
        If (InvoiceDate Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(14).Value = CType(InvoiceDate,String)
        End If
        If (JDocID Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(15).Value = CType(JDocID,String)
        End If
        ' The same open-if-needed, close-only-what-was-opened handling as in DeleteRecord.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.InsertCommand.Connection.State
        If ((Me.GetAdapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            ' Opened outside the Try, so a failed open leaves nothing to clean up.
            Me.GetAdapter.InsertCommand.Connection.Open
        End If
        Try 
            ' Normally returns 1 for the inserted row. The generated JDocDetailID is not returned,
            ' so a caller that needs it has to query for the row separately.
            Dim returnValue As Integer = Me.GetAdapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRecord(ByVal ItemCode As String, ByVal ItemCodeEdr As String, ByVal ItemDescEdr As String, ByVal Description As String, ByVal UomCode As Global.System.Nullable(Of Integer), ByVal UomID As Global.System.Nullable(Of Integer), ByVal JCardID As Global.System.Nullable(Of Integer), ByVal QtyKcft As Global.System.Nullable(Of Decimal), ByVal Qty As String, ByVal Amount As String, ByVal RecdDate As String, ByVal TrailerRegNo As String, ByVal SealNos As String, ByVal InvoiceNo As String, ByVal InvoiceDate As String, ByVal JDocID As String, ByVal Original_JDocDetailID As Long, ByVal Original_ItemCode As String, ByVal Original_ItemCodeEdr As String, ByVal Original_ItemDescEdr As String, ByVal Original_Description As String, ByVal Original_UomCode As Global.System.Nullable(Of Integer), ByVal Original_UomID As Global.System.Nullable(Of Integer), ByVal Original_JCardID As Global.System.Nullable(Of Integer), ByVal Original_QtyKcft As Global.System.Nullable(Of Decimal), ByVal Original_Qty As String, ByVal Original_Amount As String, ByVal Original_RecdDate As String, ByVal Original_TrailerRegNo As String, ByVal Original_SealNos As String, ByVal Original_InvoiceNo As String, ByVal Original_InvoiceDate As String, ByVal Original_JDocID As String, ByVal JDocDetailID As Long) As Integer
        ' New values, at indices 0 to 15, follow the same required and optional rules as in
        ' InsertRecord. A required value that is Nothing throws before any original is checked.
        If (ItemCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(0).Value = CType(ItemCode,String)
        End If
        If (ItemCodeEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemCodeEdr")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(1).Value = CType(ItemCodeEdr,String)
        End If
        If (ItemDescEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("ItemDescEdr")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(2).Value = CType(ItemDescEdr,String)
        End If
        If (Description Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Description")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(3).Value = CType(Description,String)
        End If
        ' New nullable values have no flag, because SET can assign NULL directly.
        If (UomCode.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(4).Value = CType(UomCode.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (UomID.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(5).Value = CType(UomID.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (JCardID.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(6).Value = CType(JCardID.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
        End If
        If (QtyKcft.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(7).Value = CType(QtyKcft.Value,Decimal)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
        End If
        If (Qty Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(8).Value = CType(Qty,String)
        End If
        If (Amount Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Amount")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(9).Value = CType(Amount,String)
        End If
        If (RecdDate Is Nothing) Then
            Throw New Global.System.ArgumentNullException("RecdDate")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(10).Value = CType(RecdDate,String)
        End If
        If (TrailerRegNo Is Nothing) Then
            Throw New Global.System.ArgumentNullException("TrailerRegNo")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(11).Value = CType(TrailerRegNo,String)
        End If
        If (SealNos Is Nothing) Then
            Throw New Global.System.ArgumentNullException("SealNos")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(12).Value = CType(SealNos,String)
        End If
        If (InvoiceNo Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(13).Value = CType(InvoiceNo,String)
        End If
        If (InvoiceDate Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(14).Value = CType(InvoiceDate,String)
        End If
        If (JDocID Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(15).Value = CType(JDocID,String)
        End If
        ' The original values start here. Indices 16 to 40 mirror DeleteRecord's 0 to 24 shifted
        ' by 16; for example, the UomCode IsNull flag is 5 there and 21 here.
        Me.GetAdapter.UpdateCommand.Parameters(16).Value = CType(Original_JDocDetailID,Long)
        ' The required originals are checked exactly as in DeleteRecord. A Nothing here throws
        ' after the new values have already been written to the shared command.
        If (Original_ItemCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(17).Value = CType(Original_ItemCode,String)
        End If
        If (Original_ItemCodeEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemCodeEdr")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(18).Value = CType(Original_ItemCodeEdr,String)
        End If
        If (Original_ItemDescEdr Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_ItemDescEdr")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(19).Value = CType(Original_ItemDescEdr,String)
        End If
        If (Original_Description Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Description")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(20).Value = CType(Original_Description,String)
        End If
        ' Example: Original_UomCode = Nothing with UomCode = 3 sets index 21 to 1 and index 22 to
        ' DBNull. The row is then updated to UomCode 3 only if its stored UomCode is still NULL.
        If (Original_UomCode.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(22).Value = CType(Original_UomCode.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
        End If
        If (Original_UomID.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(24).Value = CType(Original_UomID.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
        End If
        If (Original_JCardID.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(26).Value = CType(Original_JCardID.Value,Integer)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
        End If
        If (Original_QtyKcft.HasValue = true) Then
            Me.GetAdapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(28).Value = CType(Original_QtyKcft.Value,Decimal)
        Else
            Me.GetAdapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
        End If
        ' The Qty originals use the flag at index 29 and the string value at index 30.
        If (Original_Qty Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(29).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(29).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(30).Value = CType(Original_Qty,String)
        End If
        ' The required originals occupy indices 31 to 34.
        If (Original_Amount Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_Amount")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(31).Value = CType(Original_Amount,String)
        End If
        If (Original_RecdDate Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_RecdDate")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(32).Value = CType(Original_RecdDate,String)
        End If
        If (Original_TrailerRegNo Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_TrailerRegNo")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(33).Value = CType(Original_TrailerRegNo,String)
        End If
        If (Original_SealNos Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_SealNos")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(34).Value = CType(Original_SealNos,String)
        End If
        ' The InvoiceNo, InvoiceDate and JDocID originals fill indices 35 to 40 as flag-and-value
        ' pairs.
        If (Original_InvoiceNo Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(35).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(35).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(36).Value = CType(Original_InvoiceNo,String)
        End If
        If (Original_InvoiceDate Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(37).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(37).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(38).Value = CType(Original_InvoiceDate,String)
        End If
        If (Original_JDocID Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(39).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(39).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(40).Value = CType(Original_JDocID,String)
        End If
        ' This is the key for the read-back SELECT, not for the WHERE clause.
        Me.GetAdapter.UpdateCommand.Parameters(41).Value = CType(JDocDetailID,Long)
        ' The same connection handling as in DeleteRecord and InsertRecord.
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.UpdateCommand.Connection.State
        If ((Me.GetAdapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            ' Opened outside the Try, so a failed open throws before any close is attempted.
            Me.GetAdapter.UpdateCommand.Connection.Open
        End If
        ' Declared outside Try so the value is kept past the Finally block that may close the
        ' connection.
        Dim returnValue As Integer
        Try 
            ' ExecuteNonQuery runs the whole batch but discards the SELECT's result set, so,
            ' unlike an update through the adapter, nothing is copied back. The caller gets only
            ' the count, which is 0 when the original values no longer match.
            returnValue = Me.GetAdapter.UpdateCommand.ExecuteNonQuery
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.UpdateCommand.Connection.Close
            End If
        End Try
        Return returnValue
    End Function
    
    ''' <summary>
    ''' Useful for callers that do not keep the key separately from its original value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Function UpdateRecordByKey(ByVal ItemCode As String, ByVal ItemCodeEdr As String, ByVal ItemDescEdr As String, ByVal Description As String, ByVal UomCode As Global.System.Nullable(Of Integer), ByVal UomID As Global.System.Nullable(Of Integer), ByVal JCardID As Global.System.Nullable(Of Integer), ByVal QtyKcft As Global.System.Nullable(Of Decimal), ByVal Qty As String, ByVal Amount As String, ByVal RecdDate As String, ByVal TrailerRegNo As String, ByVal SealNos As String, ByVal InvoiceNo As String, ByVal InvoiceDate As String, ByVal JDocID As String, ByVal Original_JDocDetailID As Long, ByVal Original_ItemCode As String, ByVal Original_ItemCodeEdr As String, ByVal Original_ItemDescEdr As String, ByVal Original_Description As String, ByVal Original_UomCode As Global.System.Nullable(Of Integer), ByVal Original_UomID As Global.System.Nullable(Of Integer), ByVal Original_JCardID As Global.System.Nullable(Of Integer), ByVal Original_QtyKcft As Global.System.Nullable(Of Decimal), ByVal Original_Qty As String, ByVal Original_Amount As String, ByVal Original_RecdDate As String, ByVal Original_TrailerRegNo As String, ByVal Original_SealNos As String, ByVal Original_InvoiceNo As String, ByVal Original_InvoiceDate As String, ByVal Original_JDocID As String) As Integer
        ' Original_JDocDetailID is passed both as the WHERE key and as the read-back key at index
        ' 41. Because the SET list never changes JDocDetailID, both refer to the same row. For
        ' example, key 17 is matched in the WHERE clause and then selected by the trailing SELECT.
        Return Me.UpdateRecord(ItemCode, ItemCodeEdr, ItemDescEdr, Description, UomCode, UomID, JCardID, QtyKcft, Qty, Amount, RecdDate, TrailerRegNo, SealNos, InvoiceNo, InvoiceDate, JDocID, Original_JDocDetailID, Original_ItemCode, Original_ItemCodeEdr, Original_ItemDescEdr, Original_Description, Original_UomCode, Original_UomID, Original_JCardID, Original_QtyKcft, Original_Qty, Original_Amount, Original_RecdDate, Original_TrailerRegNo, Original_SealNos, Original_InvoiceNo, Original_InvoiceDate, Original_JDocID, Original_JDocDetailID)
    End Function
End Class
