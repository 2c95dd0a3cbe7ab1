<Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
 Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public NotInheritable Class ReportTableAdapter8
    Inherits Global.System.ComponentModel.Component
    
    Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
    
    Private _connection As Global.System.Data.SqlClient.SqlConnection
    
    Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
    
    Private _clearBeforeFill As Boolean
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.SetClearBeforeFill(true)
    End Sub
    
    Private Function GetAdapter() As Global.System.Data.SqlClient.SqlDataAdapter
        If (Me._adapter Is Nothing) Then
            Me.InitAdapter
        End If
        Return Me._adapter
    End Function
    
    Friend Function GetConnection() As Global.System.Data.SqlClient.SqlConnection
        If (Me._connection Is Nothing) Then
            Me.InitConnection
        End If
        Return Me._connection
    End Function
    
    Friend Sub SetConnection(ByVal value As Global.System.Data.SqlClient.SqlConnection)
        Me._connection = value
        If (Not (Me.GetAdapter.InsertCommand) Is Nothing) Then
            Me.GetAdapter.InsertCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.DeleteCommand) Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Connection = value
        End If
        If (Not (Me.GetAdapter.UpdateCommand) Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Connection = value
        End If
        Dim i As Integer = 0
        Do While (i < Me.GetCommands.Length)
            If (Not (Me.GetCommands(i)) Is Nothing) Then
                CType(Me.GetCommands(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
            End If
            i = (i + 1)
        Loop
    End Sub
    
    Protected Function GetCommands() As Global.System.Data.SqlClient.SqlCommand()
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
        Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Report_Dataset_read_only"
        tableMapping.ColumnMappings.Add("new_BatchCode", "new_BatchCode")
        tableMapping.ColumnMappings.Add("new_Code", "new_Code")
        tableMapping.ColumnMappings.Add("new_Seq", "new_Seq")
        tableMapping.ColumnMappings.Add("new_ProductID", "new_ProductID")
        tableMapping.ColumnMappings.Add("new_SPI", "new_SPI")
        tableMapping.ColumnMappings.Add("new_ProductCode", "new_ProductCode")
        tableMapping.ColumnMappings.Add("new_Description_cn", "new_Description_cn")
        tableMapping.ColumnMappings.Add("new_Description_en", "new_Description_en")
        tableMapping.ColumnMappings.Add("new_ItemNo", "new_ItemNo")
        tableMapping.ColumnMappings.Add("new_PlanNo_Code", "new_PlanNo_Code")
        tableMapping.ColumnMappings.Add("new_Destination", "new_Destination")
        tableMapping.ColumnMappings.Add("new_UpStreamPart_Code", "new_UpStreamPart_Code")
        Me._adapter.TableMappings.Add(tableMapping)
        Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.DeleteCommand.Connection = Me.GetConnection
        Me._adapter.DeleteCommand.CommandText = "DELETE FROM [new_SELNEZO_BatchProduct] WHERE (([new_BatchCode] = @Original_new_Batch"& _ 
            "Code) AND ([new_Code] = @Original_new_Code) AND ([new_Seq] = @Original_new_Seq)"& _ 
            " AND ([new_ProductID] = @Original_new_ProductID) AND ([new_SPI] = @Original_new_"& _ 
            "SPI) AND ([new_ProductCode] = @Original_new_ProductCode) AND ([new_Description_c"& _ 
            "n] = @Original_new_Description_cn1 OR @Original_new_Description_cn = 1 AND [n"& _ 
            "ew_Description_cn] IS NULL) AND ([new_Description_en] = @Original_new_Descriptio"& _ 
            "n_en) AND ([new_ItemNo] = @Original_new_ItemNo1 OR @Original_new_ItemNo = 1 A"& _ 
            "ND [new_ItemNo] IS NULL) AND ([new_PlanNo_Code] = @Original_new_PlanNo_Code1 OR @"& _ 
            "Original_new_PlanNo_Code = 1 AND [new_PlanNo_Code] IS NULL) AND ([new_Destina"& _ 
            "tion] = @Original_new_Destination1 OR @Original_new_Destination = 1 AND [new_"& _ 
            "Destination] IS NULL) AND ([new_UpStreamPart_Code] = @Original_new_UpStreamPart_"& _ 
            "Code1 OR @Original_new_UpStreamPart_Code = 1 AND [new_UpStreamPart_Code] IS N"& _ 
            "ULL))"
        Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_BatchCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_BatchCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Seq", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Seq", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_SPI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "new_SPI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ProductCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_cn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_cn1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_en", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_en", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ItemNo", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ItemNo1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_PlanNo_Code", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_PlanNo_Code1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Destination", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Destination1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_UpStreamPart_Code", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_UpStreamPart_Code1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.InsertCommand.Connection = Me.GetConnection
        Me._adapter.InsertCommand.CommandText = "INSERT INTO [new_SELNEZO_BatchProduct] ([new_BatchCode], [new_Code], [new_Seq], [new"& _ 
            "_ProductID], [new_SPI], [new_ProductCode], [new_Description_cn], [new_Descriptio"& _ 
            "n_en], [new_ItemNo], [new_PlanNo_Code], [new_Destination], [new_UpStreamPart_Cod"& _ 
            "e]) VALUES (@new_BatchCode, @new_Code, @new_Seq, @new_Produc"& _ 
            "tID, @new_SPI, @new_ProductCode, @new_Description_cn, @new_Description_en, @new_"& _ 
            "ItemNo, @new_PlanNo_Code, @new_Destination, @new_UpStreamPart_Code)"
        Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_BatchCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_BatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Seq", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Seq", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_SPI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "new_SPI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ProductCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Description_cn", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Description_en", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_en", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ItemNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_PlanNo_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Destination", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_UpStreamPart_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
        Me._adapter.UpdateCommand.Connection = Me.GetConnection
        Me._adapter.UpdateCommand.CommandText = "UPDATE [new_SELNEZO_BatchProduct] SET [new_BatchCode] = @new_BatchCode, [new_Code] ="& _ 
            " @new_Code, [new_Seq] = @new_Seq, [new_ProductID] = @new_ProductID, [new_SPI] = "& _ 
            "@new_SPI, [new_ProductCode] = @new_ProductCode, [new_Description_cn] = @new_Desc"& _ 
            "ription_cn, [new_Description_en] = @new_Description_en, [new_ItemNo] = @new_Item"& _ 
            "No, [new_PlanNo_Code] = @new_PlanNo_Code, [new_Destination] = @new_Destination, "& _ 
            "[new_UpStreamPart_Code] = @new_UpStreamPart_Code"& _ 
            " WHERE (([new_BatchCode] = @Original_new_BatchCode) AND ([new_Code] = @O"& _ 
            "riginal_new_Code) AND ([new_Seq] = @Original_new_Seq) AND ([new_ProductID] = @Or"& _ 
            "iginal_new_ProductID) AND ([new_SPI] = @Original_new_SPI) AND ([new_ProductCode]"& _ 
            " = @Original_new_ProductCode) AND ([new_Description_cn] = @Original_new_Descript"& _ 
            "ion_cn1 OR @Original_new_Description_cn = 1 AND [new_Description_cn] IS NULL)"& _ 
            " AND ([new_Description_en] = @Original_new_Description_en) AND ([new_ItemNo] = @"& _ 
            "Original_new_ItemNo1 OR @Original_new_ItemNo = 1 AND [new_ItemNo] IS NULL) AN"& _ 
            "D ([new_PlanNo_Code] = @Original_new_PlanNo_Code1 OR @Original_new_PlanNo_Code ="& _ 
            " 1 AND [new_PlanNo_Code] IS NULL) AND ([new_Destination] = @Original_new_Dest"& _ 
            "ination1 OR @Original_new_Destination = 1 AND [new_Destination] IS NULL) AND "& _ 
            "([new_UpStreamPart_Code] = @Original_new_UpStreamPart_Code1 OR @Original_new_UpSt"& _ 
            "reamPart_Code = 1 AND [new_UpStreamPart_Code] IS NULL))"
        Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_BatchCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_BatchCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Seq", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Seq", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_SPI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "new_SPI", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ProductCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductCode", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Description_cn", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Description_en", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_en", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_ItemNo", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_PlanNo_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_Destination", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@new_UpStreamPart_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_BatchCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_BatchCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Code", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Seq", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Seq", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ProductID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_SPI", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "new_SPI", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ProductCode", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ProductCode", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_cn", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_cn1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_cn", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Description_en", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Description_en", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ItemNo", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_ItemNo1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_ItemNo", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_PlanNo_Code", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_PlanNo_Code1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_PlanNo_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Destination", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_Destination1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_Destination", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_UpStreamPart_Code", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
        Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_new_UpStreamPart_Code1", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "new_UpStreamPart_Code", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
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
        Me._commandCollection(0).Connection = Me.GetConnection
        Me._commandCollection(0).CommandText = "SELECT        new_BatchCode, new_Code, new_Seq, new_ProductID, new_SPI, new_Pro"& _ 
            "ductCode, new_Description_cn, new_Description_en, new_ItemNo, new_PlanNo_Code, "& _ 
            "new_Destination, new_UpStreamPart_Code FROM new_SELNEZO_BatchProd"& _ 
            "uct"
        Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Function Fill6(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.SubjectListColumns) As Integer
        Me.GetAdapter.SelectCommand = Me.GetCommands(0)
        If (Me.GetClearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.GetAdapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Function GetData() As Global.SELNEZO2007.Report_Dataset.SubjectListColumns
        Me.GetAdapter.SelectCommand = Me.GetCommands(0)
        Dim dataTable As Global.SELNEZO2007.Report_Dataset.SubjectListColumns = New Global.SELNEZO2007.Report_Dataset.SubjectListColumns()
        Me.GetAdapter.Fill(dataTable)
        Return dataTable
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateTable(ByVal dataTable As Global.SELNEZO2007.Report_Dataset.SubjectListColumns) As Integer
        Return Me.GetAdapter.Update(dataTable)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateDataSet(ByVal dataSet As Global.SELNEZO2007.Report_Dataset) As Integer
        Return Me.GetAdapter.Update(dataSet, "Report_Dataset_read_only")
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRow(ByVal dataRow As Global.System.Data.DataRow) As Integer
        Return Me.GetAdapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Overloads Function UpdateRows(ByVal dataRows() As Global.System.Data.DataRow) As Integer
        Return Me.GetAdapter.Update(dataRows)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Function Delete(ByVal Original_new_BatchCode As String, ByVal Original_new_Code As String, ByVal Original_new_Seq As Integer, ByVal Original_new_ProductID As Integer, ByVal Original_new_SPI As Decimal, ByVal Original_new_ProductCode As String, ByVal Original_new_Description_cn As String, ByVal Original_new_Description_en As String, ByVal Original_new_ItemNo As String, ByVal Original_new_PlanNo_Code As String, ByVal Original_new_Destination As String, ByVal Original_new_UpStreamPart_Code As String) As Integer
        If (Original_new_BatchCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_BatchCode")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(0).Value = CType(Original_new_BatchCode,String)
        End If
        If (Original_new_Code Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_Code")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(1).Value = CType(Original_new_Code,String)
        End If
        Me.GetAdapter.DeleteCommand.Parameters(2).Value = CType(Original_new_Seq,Integer)
        Me.GetAdapter.DeleteCommand.Parameters(3).Value = CType(Original_new_ProductID,Integer)
        Me.GetAdapter.DeleteCommand.Parameters(4).Value = CType(Original_new_SPI,Decimal)
        If (Original_new_ProductCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_ProductCode")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(5).Value = CType(Original_new_ProductCode,String)
        End If
        If (Original_new_Description_cn Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(7).Value = CType(Original_new_Description_cn,String)
        End If
        If (Original_new_Description_en Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_Description_en")
        Else
            Me.GetAdapter.DeleteCommand.Parameters(8).Value = CType(Original_new_Description_en,String)
        End If
        If (Original_new_ItemNo Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(9).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(10).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(9).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(10).Value = CType(Original_new_ItemNo,String)
        End If
        If (Original_new_PlanNo_Code Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(11).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(12).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(11).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(12).Value = CType(Original_new_PlanNo_Code,String)
        End If
        If (Original_new_Destination Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(13).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(14).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(13).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(14).Value = CType(Original_new_Destination,String)
        End If
        If (Original_new_UpStreamPart_Code Is Nothing) Then
            Me.GetAdapter.DeleteCommand.Parameters(15).Value = CType(1,Object)
            Me.GetAdapter.DeleteCommand.Parameters(16).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.DeleteCommand.Parameters(15).Value = CType(0,Object)
            Me.GetAdapter.DeleteCommand.Parameters(16).Value = CType(Original_new_UpStreamPart_Code,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.DeleteCommand.Connection.State
        If ((Me.GetAdapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.DeleteCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.DeleteCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Function Insert(ByVal new_BatchCode As String, ByVal new_Code As String, ByVal new_Seq As Integer, ByVal new_ProductID As Integer, ByVal new_SPI As Decimal, ByVal new_ProductCode As String, ByVal new_Description_cn As String, ByVal new_Description_en As String, ByVal new_ItemNo As String, ByVal new_PlanNo_Code As String, ByVal new_Destination As String, ByVal new_UpStreamPart_Code As String) As Integer
        If (new_BatchCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_BatchCode")
        Else
            Me.GetAdapter.InsertCommand.Parameters(0).Value = CType(new_BatchCode,String)
        End If
        If (new_Code Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_Code")
        Else
            Me.GetAdapter.InsertCommand.Parameters(1).Value = CType(new_Code,String)
        End If
        Me.GetAdapter.InsertCommand.Parameters(2).Value = CType(new_Seq,Integer)
        Me.GetAdapter.InsertCommand.Parameters(3).Value = CType(new_ProductID,Integer)
        Me.GetAdapter.InsertCommand.Parameters(4).Value = CType(new_SPI,Decimal)
        If (new_ProductCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_ProductCode")
        Else
            Me.GetAdapter.InsertCommand.Parameters(5).Value = CType(new_ProductCode,String)
        End If
        If (new_Description_cn Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(6).Value = CType(new_Description_cn,String)
        End If
        If (new_Description_en Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_Description_en")
        Else
            Me.GetAdapter.InsertCommand.Parameters(7).Value = CType(new_Description_en,String)
        End If
        If (new_ItemNo Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(8).Value = CType(new_ItemNo,String)
        End If
        If (new_PlanNo_Code Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(9).Value = CType(new_PlanNo_Code,String)
        End If
        If (new_Destination Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(10).Value = CType(new_Destination,String)
        End If
        If (new_UpStreamPart_Code Is Nothing) Then
            Me.GetAdapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.InsertCommand.Parameters(11).Value = CType(new_UpStreamPart_Code,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.InsertCommand.Connection.State
        If ((Me.GetAdapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.InsertCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.InsertCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateRecord(ByVal new_BatchCode As String, ByVal new_Code As String, ByVal new_Seq As Integer, ByVal new_ProductID As Integer, ByVal new_SPI As Decimal, ByVal new_ProductCode As String, ByVal new_Description_cn As String, ByVal new_Description_en As String, ByVal new_ItemNo As String, ByVal new_PlanNo_Code As String, ByVal new_Destination As String, ByVal new_UpStreamPart_Code As String, ByVal Original_new_BatchCode As String, ByVal Original_new_Code As String, ByVal Original_new_Seq As Integer, ByVal Original_new_ProductID As Integer, ByVal Original_new_SPI As Decimal, ByVal Original_new_ProductCode As String, ByVal Original_new_Description_cn As String, ByVal Original_new_Description_en As String, ByVal Original_new_ItemNo As String, ByVal Original_new_PlanNo_Code As String, ByVal Original_new_Destination As String, ByVal Original_new_UpStreamPart_Code As String) As Integer
        If (new_BatchCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_BatchCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(0).Value = CType(new_BatchCode,String)
        End If
        If (new_Code Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_Code")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(1).Value = CType(new_Code,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(2).Value = CType(new_Seq,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(3).Value = CType(new_ProductID,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(4).Value = CType(new_SPI,Decimal)
        If (new_ProductCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_ProductCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(5).Value = CType(new_ProductCode,String)
        End If
        If (new_Description_cn Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(6).Value = CType(new_Description_cn,String)
        End If
        If (new_Description_en Is Nothing) Then
            Throw New Global.System.ArgumentNullException("new_Description_en")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(7).Value = CType(new_Description_en,String)
        End If
        If (new_ItemNo Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(8).Value = CType(new_ItemNo,String)
        End If
        If (new_PlanNo_Code Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(9).Value = CType(new_PlanNo_Code,String)
        End If
        If (new_Destination Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(10).Value = CType(new_Destination,String)
        End If
        If (new_UpStreamPart_Code Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(11).Value = CType(new_UpStreamPart_Code,String)
        End If
        If (Original_new_BatchCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_BatchCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(12).Value = CType(Original_new_BatchCode,String)
        End If
        If (Original_new_Code Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_Code")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(13).Value = CType(Original_new_Code,String)
        End If
        Me.GetAdapter.UpdateCommand.Parameters(14).Value = CType(Original_new_Seq,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(15).Value = CType(Original_new_ProductID,Integer)
        Me.GetAdapter.UpdateCommand.Parameters(16).Value = CType(Original_new_SPI,Decimal)
        If (Original_new_ProductCode Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_ProductCode")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(17).Value = CType(Original_new_ProductCode,String)
        End If
        If (Original_new_Description_cn Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(18).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(18).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(19).Value = CType(Original_new_Description_cn,String)
        End If
        If (Original_new_Description_en Is Nothing) Then
            Throw New Global.System.ArgumentNullException("Original_new_Description_en")
        Else
            Me.GetAdapter.UpdateCommand.Parameters(20).Value = CType(Original_new_Description_en,String)
        End If
        If (Original_new_ItemNo Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(22).Value = CType(Original_new_ItemNo,String)
        End If
        If (Original_new_PlanNo_Code Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(24).Value = CType(Original_new_PlanNo_Code,String)
        End If
        If (Original_new_Destination Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(26).Value = CType(Original_new_Destination,String)
        End If
        If (Original_new_UpStreamPart_Code Is Nothing) Then
            Me.GetAdapter.UpdateCommand.Parameters(27).Value = CType(1,Object)
            Me.GetAdapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
        Else
            Me.GetAdapter.UpdateCommand.Parameters(27).Value = CType(0,Object)
            Me.GetAdapter.UpdateCommand.Parameters(28).Value = CType(Original_new_UpStreamPart_Code,String)
        End If
        Dim previousConnectionState As Global.System.Data.ConnectionState = Me.GetAdapter.UpdateCommand.Connection.State
        If ((Me.GetAdapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                    <> Global.System.Data.ConnectionState.Open) Then
            Me.GetAdapter.UpdateCommand.Connection.Open
        End If
        Try 
            Dim returnValue As Integer = Me.GetAdapter.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                Me.GetAdapter.UpdateCommand.Connection.Close
            End If
        End Try
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Function UpdateFromParts(ByVal new_Code As String, ByVal new_Seq As Integer, ByVal new_ProductID As Integer, ByVal new_SPI As Decimal, ByVal new_ProductCode As String, ByVal new_Description_cn As String, ByVal new_Description_en As String, ByVal new_ItemNo As String, ByVal new_PlanNo_Code As String, ByVal new_Destination As String, ByVal new_UpStreamPart_Code As String, ByVal Original_new_BatchCode As String, ByVal Original_new_Code As String, ByVal Original_new_Seq As Integer, ByVal Original_new_ProductID As Integer, ByVal Original_new_SPI As Decimal, ByVal Original_new_ProductCode As String, ByVal Original_new_Description_cn As String, ByVal Original_new_Description_en As String, ByVal Original_new_ItemNo As String, ByVal Original_new_PlanNo_Code As String, ByVal Original_new_Destination As String, ByVal Original_new_UpStreamPart_Code As String) As Integer
        Return Me.UpdateRecord(Original_new_BatchCode, new_Code, new_Seq, new_ProductID, new_SPI, new_ProductCode, new_Description_cn, new_Description_en, new_ItemNo, new_PlanNo_Code, new_Destination, new_UpStreamPart_Code, Original_new_BatchCode, Original_new_Code, Original_new_Seq, Original_new_ProductID, Original_new_SPI, Original_new_ProductCode, Original_new_Description_cn, Original_new_Description_en, Original_new_ItemNo, Original_new_PlanNo_Code, Original_new_Destination, Original_new_UpStreamPart_Code)
    End Function
End Class
