Option Strict Off
Option Explicit On

'''<summary>
'''Represents the connection and commands used to retrieve and save data.
'''</summary>
<Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
    ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public NotInheritable Class ReportTableAdapter9
    Inherits Global.System.ComponentModel.Component
    
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
    
    Private _connection As Global.System.Data.SqlClient.SqlConnection
    
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
    
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.ClearBeforeFill = true
    End Sub
    
    Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me._adapter
        End Get
    End Property
    
    Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
        Get
            If (Me._connection Is Nothing) Then
                Me.InitConnection
            End If
            Return Me._connection
        End Get
        Set
            Me._connection = value
            If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                Me.Adapter.InsertCommand.Connection = value
            End If
            If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                Me.Adapter.DeleteCommand.Connection = value
            End If
            If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                Me.Adapter.UpdateCommand.Connection = value
            End If
            Dim i As Integer = 0
            Do While (i < Me.GetCommands().Length)
                If (Not (Me.GetCommands()(i)) Is Nothing) Then
                    CType(Me.GetCommands()(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                End If
                i = (i + 1)
            Loop
        End Set
    End Property
    
    Protected Function GetCommands() As Global.System.Data.SqlClient.SqlCommand()
        If (Me._commandCollection Is Nothing) Then
            Me.InitCommandCollection
        End If
        Return Me._commandCollection
    End Function
    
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
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = StringTable.jo(707857592)
        tableMapping.DataSetTable = StringTable.jo(707898647)
        tableMapping.ColumnMappings.Add(StringTable.jo(707897805), StringTable.jo(707897805))
        tableMapping.ColumnMappings.Add(StringTable.jo(707901841), StringTable.jo(707901841))
        tableMapping.ColumnMappings.Add(StringTable.jo(707901856), StringTable.jo(707901856))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864296), StringTable.jo(707864296))
        tableMapping.ColumnMappings.Add(StringTable.jo(707898126), StringTable.jo(707898126))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864268), StringTable.jo(707864268))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864281), StringTable.jo(707864281))
        tableMapping.ColumnMappings.Add(StringTable.jo(707865732), StringTable.jo(707865732))
        tableMapping.ColumnMappings.Add(StringTable.jo(707865749), StringTable.jo(707865749))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864327), StringTable.jo(707864327))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864148), StringTable.jo(707864148))
        tableMapping.ColumnMappings.Add(StringTable.jo(707864424), StringTable.jo(707864424))
        tableMapping.ColumnMappings.Add(StringTable.jo(707895483), StringTable.jo(707895483))
        tableMapping.ColumnMappings.Add(StringTable.jo(707863598), StringTable.jo(707863598))
        tableMapping.ColumnMappings.Add(StringTable.jo(707863582), StringTable.jo(707863582))
        tableMapping.ColumnMappings.Add(StringTable.jo(707888793), StringTable.jo(707888793))
        tableMapping.ColumnMappings.Add(StringTable.jo(707911572), StringTable.jo(707911572))
        tableMapping.ColumnMappings.Add(StringTable.jo(707870328), StringTable.jo(707870328))
        tableMapping.ColumnMappings.Add(StringTable.jo(707897668), StringTable.jo(707897668))
        tableMapping.ColumnMappings.Add(StringTable.jo(707887738), StringTable.jo(707887738))
        tableMapping.ColumnMappings.Add(StringTable.jo(707895478), StringTable.jo(707895478))
        tableMapping.ColumnMappings.Add(StringTable.jo(707919313), StringTable.jo(707919313))
        tableMapping.ColumnMappings.Add(StringTable.jo(707919328), StringTable.jo(707919328))
        Me._adapter.TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.DeleteCommand.Connection = Me.Connection
        Me._adapter.DeleteCommand.CommandText = StringTable.jo(707878783)
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707860444), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897805), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707877099), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901841), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707877108), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901856), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876894), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876896), Global.System.Data.SqlDbType.SmallDateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707880009), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707880024), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876916), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876953), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876972), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876983), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876752), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876793), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876800), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876842), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876854), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876636), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876644), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864148), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876680), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876698), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876718), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895483), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876727), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863598), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876496), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863582), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876538), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707888793), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876569), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876579), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876367), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876374), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707879687), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707879722), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707857243), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707857248), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876403), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876441), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876449), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876232), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876245), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876285), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.InsertCommand.Connection = Me.Connection
        Me._adapter.InsertCommand.CommandText = StringTable.jo(707876295)
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707859750), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897805), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875359), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901841), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875361), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901856), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875376), Global.System.Data.SqlDbType.SmallDateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707878950), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875405), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875417), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875435), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875451), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875212), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875229), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864148), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875222), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875235), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895483), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875249), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863598), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875267), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863582), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875282), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707888793), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875302), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875083), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707886977), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707856835), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875101), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875114), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875132), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.UpdateCommand.Connection = Me.Connection
        Me._adapter.UpdateCommand.CommandText = StringTable.jo(707875151)
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707859750), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897805), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875359), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901841), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875361), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901856), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875376), Global.System.Data.SqlDbType.SmallDateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707878950), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875405), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875417), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875435), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875451), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875212), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875229), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864148), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875222), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875235), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895483), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875249), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863598), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875267), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863582), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875282), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707888793), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875302), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875083), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707886977), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707856835), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875101), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875114), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707875132), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707860444), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897805), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707877099), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901841), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707877108), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707901856), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876894), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876896), Global.System.Data.SqlDbType.SmallDateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864296), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707880009), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707880024), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707898126), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876916), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876953), Global.System.Data.SqlDbType.[Decimal], 0, Global.System.Data.ParameterDirection.Input, 3, 2, StringTable.jo(707864268), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876972), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876983), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864281), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876752), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876793), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865732), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876800), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876842), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707865749), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876854), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876636), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864327), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876644), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864148), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876680), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876698), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707864424), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876718), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895483), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876727), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863598), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876496), Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707863582), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876538), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707888793), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876569), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876579), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707911572), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876367), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876374), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707870328), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707879687), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707879722), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707897668), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707857243), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707857248), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707887738), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876403), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876441), Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707895478), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876449), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876232), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919313), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876245), Global.System.Data.SqlDbType.[Int], 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter(StringTable.jo(707876285), Global.System.Data.SqlDbType.VarBinary, 0, Global.System.Data.ParameterDirection.Input, 0, 0, StringTable.jo(707919328), Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitConnection()
        Me._connection = New Global.System.Data.SqlClient.SqlConnection()
        Me._connection.ConnectionString = My.MySettings.Default.DataConnectionString
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitCommandCollection()
        Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
        Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
        Me._commandCollection(0).Connection = Me.Connection
        Me._commandCollection(0).CommandText = StringTable.jo(707831786)
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill7(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.StudentsDataTable) As Integer
        Me.Adapter.SelectCommand = Me.GetCommands()(0)
        If (Me.ClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As Global.SELNEZO2007.Report_Dataset.StudentsDataTable
        Me.Adapter.SelectCommand = Me.GetCommands()(0)
        Dim dataTable As Global.SELNEZO2007.Report_Dataset.StudentsDataTable = New Global.SELNEZO2007.Report_Dataset.StudentsDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateTable(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.StudentsDataTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateDataSet(ByVal dataSet As Global.SELNEZO2007.Report_Dataset) As Integer
        Return Me.Adapter.Update(dataSet, StringTable.jo(707898647))
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.Adapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Function Delete(ByVal Original_column1 As String, ByVal Original_column2 As String, ByVal Original_column3 As String, ByVal Original_column4 As Global.System.Nullable(Of Date), ByVal Original_column5 As Global.System.Nullable(Of Decimal), ByVal Original_column6 As Global.System.Nullable(Of Decimal), ByVal Original_column7 As String, ByVal Original_column8 As Global.System.Nullable(Of Integer), ByVal Original_column9 As Global.System.Nullable(Of Integer), ByVal Original_column10 As String, ByVal Original_column11 As String, ByVal Original_column12 As String, ByVal Original_column13 As String, ByVal Original_column14 As Long, ByVal Original_column15 As Long, ByVal Original_column16 As String, ByVal Original_column17 As String, ByVal Original_column18 As Global.System.Nullable(Of Integer), ByVal Original_column19 As String, ByVal Original_column20 As String, ByVal Original_column21 As String, ByVal Original_column22() As Byte, ByVal Original_column23() As Byte) As Integer
        If (Original_column1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707858766))
        Else
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_column1,String)
        End If
        If (Original_column2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831528))
        Else
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_column2,String)
        End If
        If (Original_column3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831538))
        Else
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_column3,String)
        End If
        If (Original_column4.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_column4.Value,Date)
        Else
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (Original_column5.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = CType(Original_column5.Value,Decimal)
        Else
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(6).Value = Global.System.DBNull.Value
        End If
        If (Original_column6.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(8).Value = CType(Original_column6.Value,Decimal)
        Else
            Me.Adapter.DeleteCommand.Parameters(7).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(8).Value = Global.System.DBNull.Value
        End If
        If (Original_column7 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(10).Value = CType(Original_column7,String)
        End If
        If (Original_column8.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(12).Value = CType(Original_column8.Value,Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
        End If
        If (Original_column9.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(14).Value = CType(Original_column9.Value,Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
        End If
        If (Original_column10 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(16).Value = CType(Original_column10,String)
        End If
        If (Original_column11 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831325))
        Else
            Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_column11,String)
        End If
        If (Original_column12 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_column12,String)
        End If
        If (Original_column13 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831342))
        Else
            Me.Adapter.DeleteCommand.Parameters(20).Value = CType(Original_column13,String)
        End If
        Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_column14,Long)
        Me.Adapter.DeleteCommand.Parameters(22).Value = CType(Original_column15,Long)
        If (Original_column16 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831348))
        Else
            Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_column16,String)
        End If
        If (Original_column17 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_column17,String)
        End If
        If (Original_column18.HasValue = true) Then
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_column18.Value,Integer)
        Else
            Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
        End If
        If (Original_column19 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_column19,String)
        End If
        If (Original_column20 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_column20,String)
        End If
        If (Original_column21 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_column21,String)
        End If
        If (Original_column22 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_column22,Byte())
        End If
        If (Original_column23 Is Nothing) Then
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
            Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
            Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_column23,Byte())
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Function Insert(ByVal column1 As String, ByVal column2 As String, ByVal column3 As String, ByVal column4 As Global.System.Nullable(Of Date), ByVal column5 As Global.System.Nullable(Of Decimal), ByVal column6 As Global.System.Nullable(Of Decimal), ByVal column7 As String, ByVal column8 As Global.System.Nullable(Of Integer), ByVal column9 As Global.System.Nullable(Of Integer), ByVal column10 As String, ByVal column11 As String, ByVal column12 As String, ByVal column13 As String, ByVal column14 As Long, ByVal column15 As Long, ByVal column16 As String, ByVal column17 As String, ByVal column18 As Global.System.Nullable(Of Integer), ByVal column19 As String, ByVal column20 As String, ByVal column21 As String, ByVal column22() As Byte, ByVal column23() As Byte) As Integer
        If (column1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707897805))
        Else
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(column1,String)
        End If
        If (column2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707901841))
        Else
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(column2,String)
        End If
        If (column3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707901856))
        Else
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(column3,String)
        End If
        If (column4.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(column4.Value,Date)
        Else
            Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
        End If
        If (column5.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(4).Value = CType(column5.Value,Decimal)
        Else
            Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (column6.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(5).Value = CType(column6.Value,Decimal)
        Else
            Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (column7 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(6).Value = CType(column7,String)
        End If
        If (column8.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(7).Value = CType(column8.Value,Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
        End If
        If (column9.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(8).Value = CType(column9.Value,Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
        End If
        If (column10 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(9).Value = CType(column10,String)
        End If
        If (column11 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707864148))
        Else
            Me.Adapter.InsertCommand.Parameters(10).Value = CType(column11,String)
        End If
        If (column12 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(11).Value = CType(column12,String)
        End If
        If (column13 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707895483))
        Else
            Me.Adapter.InsertCommand.Parameters(12).Value = CType(column13,String)
        End If
        Me.Adapter.InsertCommand.Parameters(13).Value = CType(column14,Long)
        Me.Adapter.InsertCommand.Parameters(14).Value = CType(column15,Long)
        If (column16 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707888793))
        Else
            Me.Adapter.InsertCommand.Parameters(15).Value = CType(column16,String)
        End If
        If (column17 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(16).Value = CType(column17,String)
        End If
        If (column18.HasValue = true) Then
            Me.Adapter.InsertCommand.Parameters(17).Value = CType(column18.Value,Integer)
        Else
            Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
        End If
        If (column19 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(18).Value = CType(column19,String)
        End If
        If (column20 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(19).Value = CType(column20,String)
        End If
        If (column21 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(20).Value = CType(column21,String)
        End If
        If (column22 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(column22,Byte())
        End If
        If (column23 Is Nothing) Then
            Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.InsertCommand.Parameters(22).Value = CType(column23,Byte())
        End If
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateRecord(ByVal column1 As String, ByVal column2 As String, ByVal column3 As String, ByVal column4 As Global.System.Nullable(Of Date), ByVal column5 As Global.System.Nullable(Of Decimal), ByVal column6 As Global.System.Nullable(Of Decimal), ByVal column7 As String, ByVal column8 As Global.System.Nullable(Of Integer), ByVal column9 As Global.System.Nullable(Of Integer), ByVal column10 As String, ByVal column11 As String, ByVal column12 As String, ByVal column13 As String, ByVal column14 As Long, ByVal column15 As Long, ByVal column16 As String, ByVal column17 As String, ByVal column18 As Global.System.Nullable(Of Integer), ByVal column19 As String, ByVal column20 As String, ByVal column21 As String, ByVal column22() As Byte, ByVal column23() As Byte, ByVal Original_column1 As String, ByVal Original_column2 As String, ByVal Original_column3 As String, ByVal Original_column4 As Global.System.Nullable(Of Date), ByVal Original_column5 As Global.System.Nullable(Of Decimal), ByVal Original_column6 As Global.System.Nullable(Of Decimal), ByVal Original_column7 As String, ByVal Original_column8 As Global.System.Nullable(Of Integer), ByVal Original_column9 As Global.System.Nullable(Of Integer), ByVal Original_column10 As String, ByVal Original_column11 As String, ByVal Original_column12 As String, ByVal Original_column13 As String, ByVal Original_column14 As Long, ByVal Original_column15 As Long, ByVal Original_column16 As String, ByVal Original_column17 As String, ByVal Original_column18 As Global.System.Nullable(Of Integer), ByVal Original_column19 As String, ByVal Original_column20 As String, ByVal Original_column21 As String, ByVal Original_column22() As Byte, ByVal Original_column23() As Byte) As Integer
        If (column1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707897805))
        Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(column1,String)
        End If
        If (column2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707901841))
        Else
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(column2,String)
        End If
        If (column3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707901856))
        Else
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(column3,String)
        End If
        If (column4.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(column4.Value,Date)
        Else
            Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
        End If
        If (column5.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(column5.Value,Decimal)
        Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
        End If
        If (column6.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(column6.Value,Decimal)
        Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
        End If
        If (column7 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(column7,String)
        End If
        If (column8.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(column8.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
        End If
        If (column9.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(column9.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
        End If
        If (column10 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(column10,String)
        End If
        If (column11 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707864148))
        Else
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(column11,String)
        End If
        If (column12 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(column12,String)
        End If
        If (column13 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707895483))
        Else
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(column13,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(13).Value = CType(column14,Long)
        Me.Adapter.UpdateCommand.Parameters(14).Value = CType(column15,Long)
        If (column16 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707888793))
        Else
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(column16,String)
        End If
        If (column17 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(column17,String)
        End If
        If (column18.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(column18.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
        End If
        If (column19 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(column19,String)
        End If
        If (column20 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(column20,String)
        End If
        If (column21 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(column21,String)
        End If
        If (column22 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(column22,Byte())
        End If
        If (column23 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(column23,Byte())
        End If
        If (Original_column1 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707858766))
        Else
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Original_column1,String)
        End If
        If (Original_column2 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831528))
        Else
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_column2,String)
        End If
        If (Original_column3 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831538))
        Else
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Original_column3,String)
        End If
        If (Original_column4.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Original_column4.Value,Date)
        Else
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
        End If
        If (Original_column5.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Original_column5.Value,Decimal)
        Else
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
        End If
        If (Original_column6.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_column6.Value,Decimal)
        Else
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
        End If
        If (Original_column7 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_column7,String)
        End If
        If (Original_column8.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_column8.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
        End If
        If (Original_column9.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_column9.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
        End If
        If (Original_column10 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_column10,String)
        End If
        If (Original_column11 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831325))
        Else
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Original_column11,String)
        End If
        If (Original_column12 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Original_column12,String)
        End If
        If (Original_column13 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831342))
        Else
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_column13,String)
        End If
        Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Original_column14,Long)
        Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_column15,Long)
        If (Original_column16 Is Nothing) Then
            Throw New Global.System.ArgumentNullException(StringTable.jo(707831348))
        Else
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Original_column16,String)
        End If
        If (Original_column17 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Original_column17,String)
        End If
        If (Original_column18.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(Original_column18.Value,Integer)
        Else
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
        End If
        If (Original_column19 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_column19,String)
        End If
        If (Original_column20 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(Original_column20,String)
        End If
        If (Original_column21 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_column21,String)
        End If
        If (Original_column22 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_column22,Byte())
        End If
        If (Original_column23 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
        Else
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_column23,Byte())
        End If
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
    
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateRecordValues(ByVal column2 As String, ByVal column3 As String, ByVal column4 As Global.System.Nullable(Of Date), ByVal column5 As Global.System.Nullable(Of Decimal), ByVal column6 As Global.System.Nullable(Of Decimal), ByVal column7 As String, ByVal column8 As Global.System.Nullable(Of Integer), ByVal column9 As Global.System.Nullable(Of Integer), ByVal column10 As String, ByVal column11 As String, ByVal column12 As String, ByVal column13 As String, ByVal column14 As Long, ByVal column15 As Long, ByVal column16 As String, ByVal column17 As String, ByVal column18 As Global.System.Nullable(Of Integer), ByVal column19 As String, ByVal column20 As String, ByVal column21 As String, ByVal column22() As Byte, ByVal column23() As Byte, ByVal Original_column1 As String, ByVal Original_column2 As String, ByVal Original_column3 As String, ByVal Original_column4 As Global.System.Nullable(Of Date), ByVal Original_column5 As Global.System.Nullable(Of Decimal), ByVal Original_column6 As Global.System.Nullable(Of Decimal), ByVal Original_column7 As String, ByVal Original_column8 As Global.System.Nullable(Of Integer), ByVal Original_column9 As Global.System.Nullable(Of Integer), ByVal Original_column10 As String, ByVal Original_column11 As String, ByVal Original_column12 As String, ByVal Original_column13 As String, ByVal Original_column14 As Long, ByVal Original_column15 As Long, ByVal Original_column16 As String, ByVal Original_column17 As String, ByVal Original_column18 As Global.System.Nullable(Of Integer), ByVal Original_column19 As String, ByVal Original_column20 As String, ByVal Original_column21 As String, ByVal Original_column22() As Byte, ByVal Original_column23() As Byte) As Integer
        Return Me.UpdateRecord(Original_column1, column2, column3, column4, column5, column6, column7, column8, column9, column10, column11, column12, column13, column14, column15, column16, column17, column18, column19, column20, column21, column22, column23, Original_column1, Original_column2, Original_column3, Original_column4, Original_column5, Original_column6, Original_column7, Original_column8, Original_column9, Original_column10, Original_column11, Original_column12, Original_column13, Original_column14, Original_column15, Original_column16, Original_column17, Original_column18, Original_column19, Original_column20, Original_column21, Original_column22, Original_column23)
    End Function
End Class
