' Defines a typed DataSet that holds eleven typed tables and a nested typed table for student
' rows, with row accessors and helpers to add and find rows. The public constructor builds every
' table through InitClasses. Deserialization and IXmlSerializable reading take another path: they
' rebuild each typed table from a plain DataSet's schema, merge the data in, and then call
' RefreshTables so the private table fields point at the live tables again. A shared handler on
' Tables and Relations keeps those fields in step with the Tables collection after a removal.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Report_Dataset"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public NotInheritable Class Report_Dataset
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed references into Me.Tables, one per table. InitClasses and RefreshTableCaches
    ''' set them, and the GetTableNN accessors return them. After a refresh a field can be Nothing
    ''' when no table with its name exists in Tables.
    ''' </summary>
    Private _table01 As GPA_ClassDataTable
    
    Private _table02 As GradesDataTable
    
    Private _table03 As SchoolLevelsDataTable
    
    Private _table04 As SemestersDataTable
    
    Private _table05 As ResultDataTable
    
    Private _table06 As LogDataTable
    
    Private _table07 As SettingsDataTable
    
    Private _table08 As StudentSubjectsColumns
    
    Private _table09 As SchoolUnitsDataTable
    
    Private _table10 As SubjectListColumns
    
    Private _studentsTable As StudentsDataTable
    
    ''' <summary>
    ''' Starts as IncludeSchema. The overriding SchemaSerializationMode property reads and writes
    ''' this field, and Clone copies it across, because the base Clone does not copy it.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty dataset with all eleven typed tables. BeginInit and EndInit bracket the
    ''' table creation so the base DataSet treats it as one initialization step.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClasses
        ' The handler is shared by the table and relation collections. It is attached after
        ' InitClasses, and OnTablesChanged reacts only to Remove, so the adds done during
        ' construction never trigger a refresh.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Deserialization constructor. Passing False as the last argument to the base constructor
    ''' stops the base from building the schema, so the code below rebuilds it in one of three ways:
    ''' binary, schema included, or schema excluded.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' With binary serialization the base constructor has already restored the tables. Only the
        ' cached fields are re-pointed, with False so no column rebinding runs, and the handlers
        ' are attached before the early return.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.RefreshTableCaches(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesChanged
            AddHandler Me.GetTables().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema text is stored in info as a String. Both branches below parse it from an
        ' in-memory reader.
        Dim strSchema As String = CType(info.GetValue(StringLookup.jo(707857769), GetType(String)),String)
        ' Included schema: the schema is loaded into a scratch DataSet, and each known table found
        ' there is wrapped in its typed class so the rows later get the typed classes. The
        ' dataset-level settings are copied, and Merge brings in whatever the typed wrappers lack.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each table is added only if the scratch schema has an entry for the same
            ' StringLookup.jo argument. A table that is absent is simply skipped, and its cached
            ' field ends up Nothing after RefreshTables.
            If (Not (ds.Tables(StringLookup.jo(707903362))) Is Nothing) Then
                Me.Tables.Add(New GPA_ClassDataTable(ds.Tables(StringLookup.jo(707903362))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895401))) Is Nothing) Then
                Me.Tables.Add(New GradesDataTable(ds.Tables(StringLookup.jo(707895401))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895306))) Is Nothing) Then
                Me.Tables.Add(New SchoolLevelsDataTable(ds.Tables(StringLookup.jo(707895306))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895356))) Is Nothing) Then
                Me.Tables.Add(New SemestersDataTable(ds.Tables(StringLookup.jo(707895356))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707869284))) Is Nothing) Then
                Me.Tables.Add(New ResultDataTable(ds.Tables(StringLookup.jo(707869284))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707903418))) Is Nothing) Then
                Me.Tables.Add(New LogDataTable(ds.Tables(StringLookup.jo(707903418))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898510))) Is Nothing) Then
                Me.Tables.Add(New SettingsDataTable(ds.Tables(StringLookup.jo(707898510))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898660))) Is Nothing) Then
                Me.Tables.Add(New StudentSubjectsColumns(ds.Tables(StringLookup.jo(707898660))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898832))) Is Nothing) Then
                Me.Tables.Add(New SchoolUnitsDataTable(ds.Tables(StringLookup.jo(707898832))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898626))) Is Nothing) Then
                Me.Tables.Add(New SubjectListColumns(ds.Tables(StringLookup.jo(707898626))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898647))) Is Nothing) Then
                Me.Tables.Add(New StudentsDataTable(ds.Tables(StringLookup.jo(707898647))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' Settings are copied before Merge so the merge runs under the same case sensitivity,
            ' locale and constraint enforcement as the source schema.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge uses preserveChanges False and MissingSchemaAction.Add. Any columns, tables or
            ' relations in ds that the typed tables lack are added instead of dropped.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The Tables.Add calls above do not touch the cached fields, because OnTablesChanged
            ' ignores adds. This refresh points them at the new tables and rebinds their columns.
            Me.RefreshTables
        Else
            ' Excluded schema: the schema is read straight into this instance, with no typed
            ' wrapping step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only after the schema is in place. Loading rows into tables without
        ' columns would lose their values.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the rebuild above does not pass through OnTablesChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelations().CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Each accessor returns its cached field without checking it. The result is Nothing if the
    ''' table was missing the last time RefreshTableCaches ran.
    ''' </summary>
    Public Function GetTable01() As GPA_ClassDataTable
        Return Me._table01
    End Function
    
    Public Function GetTable02() As GradesDataTable
        Return Me._table02
    End Function
    
    Public Function GetTable03() As SchoolLevelsDataTable
        Return Me._table03
    End Function
    
    Public Function GetTable04() As SemestersDataTable
        Return Me._table04
    End Function
    
    Public Function GetTable05() As ResultDataTable
        Return Me._table05
    End Function
    
    Public Function GetTable06() As LogDataTable
        Return Me._table06
    End Function
    
    Public Function GetTable07() As SettingsDataTable
        Return Me._table07
    End Function
    
    Public Function GetTable08() As StudentSubjectsColumns
        Return Me._table08
    End Function
    
    Public Function GetTable09() As SchoolUnitsDataTable
        Return Me._table09
    End Function
    
    Public Function GetTable10() As SubjectListColumns
        Return Me._table10
    End Function
    
    Public Function GetStudentsTable() As StudentsDataTable
        Return Me._studentsTable
    End Function
    
    ''' <summary>
    ''' Overrides the base property so the mode lives in the private field. That field is what Clone
    ''' copies and what InitClasses resets to IncludeSchema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = CType(value,Global.System.Data.SchemaSerializationMode)
        End Set
    End Property
    
    ''' <summary>
    ''' Thin wrappers over Tables and Relations. The deserialization constructor uses them when it
    ''' attaches the schema-change handler.
    ''' </summary>
    Public Function GetTables() As Global.System.Data.DataTableCollection
        Return Me.Tables
    End Function
    
    Public Function GetRelations() As Global.System.Data.DataRelationCollection
        Return Me.Relations
    End Function
    
    ''' <summary>
    ''' Base-class hook that recreates the typed tables through InitClasses, inside the same
    ''' BeginInit/EndInit bracket as the public constructor.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClasses
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' MyBase.Clone produces a Report_Dataset with copied schema. RefreshTables then rebinds that
    ''' clone's fields to its own tables and columns, so they do not keep referring to tables
    ''' created before the schema copy.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Report_Dataset = CType(MyBase.Clone,Report_Dataset)
        cln.RefreshTables
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps Tables and Relations out of
    ''' designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' IXmlSerializable read path. When the XML carries a schema, the dataset is cleared and
    ''' rebuilt from a scratch DataSet exactly as in the deserialization constructor. Otherwise the
    ''' XML is read directly into the existing tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset is needed because Tables.Add throws on a duplicate table name. It removes
            ' every table, and each removal fires OnTablesChanged, so the cached fields may go to
            ' Nothing until RefreshTables runs below.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml on the scratch DataSet reads both the inline schema and the data in one
            ' pass, so the later Merge carries the rows.
            ds.ReadXml(reader)
            If (Not (ds.Tables(StringLookup.jo(707903362))) Is Nothing) Then
                Me.Tables.Add(New GPA_ClassDataTable(ds.Tables(StringLookup.jo(707903362))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895401))) Is Nothing) Then
                Me.Tables.Add(New GradesDataTable(ds.Tables(StringLookup.jo(707895401))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895306))) Is Nothing) Then
                Me.Tables.Add(New SchoolLevelsDataTable(ds.Tables(StringLookup.jo(707895306))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707895356))) Is Nothing) Then
                Me.Tables.Add(New SemestersDataTable(ds.Tables(StringLookup.jo(707895356))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707869284))) Is Nothing) Then
                Me.Tables.Add(New ResultDataTable(ds.Tables(StringLookup.jo(707869284))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707903418))) Is Nothing) Then
                Me.Tables.Add(New LogDataTable(ds.Tables(StringLookup.jo(707903418))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898510))) Is Nothing) Then
                Me.Tables.Add(New SettingsDataTable(ds.Tables(StringLookup.jo(707898510))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898660))) Is Nothing) Then
                Me.Tables.Add(New StudentSubjectsColumns(ds.Tables(StringLookup.jo(707898660))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898832))) Is Nothing) Then
                Me.Tables.Add(New SchoolUnitsDataTable(ds.Tables(StringLookup.jo(707898832))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898626))) Is Nothing) Then
                Me.Tables.Add(New SubjectListColumns(ds.Tables(StringLookup.jo(707898626))))
            End If
            If (Not (ds.Tables(StringLookup.jo(707898647))) Is Nothing) Then
                Me.Tables.Add(New StudentsDataTable(ds.Tables(StringLookup.jo(707898647))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.RefreshTables
        Else
            ' Without an inline schema the rows go into the tables already present. RefreshTables
            ' still runs because ReadXml can add tables or columns.
            Me.ReadXml(reader)
            Me.RefreshTables
        End If
    End Sub
    
    ''' <summary>
    ''' Serializes this dataset's schema to a memory stream and parses it back as an XmlSchema.
    ''' GetTypedDataSetSchema uses the result.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing. Without this, XmlSchema.Read would start at the end of
        ' the stream and find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Re-caches every table field and rebinds its columns (initTable True). Call this after any
    ''' step that replaces tables in Tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub RefreshTables()
        Me.RefreshTableCaches(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Sub RefreshTableCaches(ByVal initTable As Boolean)
        Me._table01 = CType(Me.Tables(StringLookup.jo(707903362)),GPA_ClassDataTable)
        If (initTable = true) Then
            If (Not (Me._table01) Is Nothing) Then
                Me._table01.InitVars
            End If
        End If
        Me._table02 = CType(Me.Tables(StringLookup.jo(707895401)),GradesDataTable)
        If (initTable = true) Then
            If (Not (Me._table02) Is Nothing) Then
                Me._table02.InitVars
            End If
        End If
        Me._table03 = CType(Me.Tables(StringLookup.jo(707895306)),SchoolLevelsDataTable)
        If (initTable = true) Then
            If (Not (Me._table03) Is Nothing) Then
                Me._table03.InitVars
            End If
        End If
        Me._table04 = CType(Me.Tables(StringLookup.jo(707895356)),SemestersDataTable)
        If (initTable = true) Then
            If (Not (Me._table04) Is Nothing) Then
                Me._table04.InitializeColumns
            End If
        End If
        Me._table05 = CType(Me.Tables(StringLookup.jo(707869284)),ResultDataTable)
        If (initTable = true) Then
            If (Not (Me._table05) Is Nothing) Then
                Me._table05.InitializeColumns
            End If
        End If
        Me._table06 = CType(Me.Tables(StringLookup.jo(707903418)),LogDataTable)
        If (initTable = true) Then
            If (Not (Me._table06) Is Nothing) Then
                Me._table06.InitializeColumns
            End If
        End If
        Me._table07 = CType(Me.Tables(StringLookup.jo(707898510)),SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me._table07) Is Nothing) Then
                Me._table07.InitializeColumns
            End If
        End If
        Me._table08 = CType(Me.Tables(StringLookup.jo(707898660)),StudentSubjectsColumns)
        If (initTable = true) Then
            If (Not (Me._table08) Is Nothing) Then
                Me._table08.InitColumns
            End If
        End If
        Me._table09 = CType(Me.Tables(StringLookup.jo(707898832)),SchoolUnitsDataTable)
        If (initTable = true) Then
            If (Not (Me._table09) Is Nothing) Then
                Me._table09.InitializeColumns
            End If
        End If
        Me._table10 = CType(Me.Tables(StringLookup.jo(707898626)),SubjectListColumns)
        If (initTable = true) Then
            If (Not (Me._table10) Is Nothing) Then
                Me._table10.BindColumns
            End If
        End If
        Me._studentsTable = CType(Me.Tables(StringLookup.jo(707898647)),StudentsDataTable)
        If (initTable = true) Then
            If (Not (Me._studentsTable) Is Nothing) Then
                Me._studentsTable.InitColumns
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClasses()
        Me.DataSetName = StringLookup.jo(707857785)
        Me.Prefix = ""
        Me.Namespace = StringLookup.jo(707857548)
        ' Constraints are enforced from the start, so keys and constraints defined on the typed
        ' tables are checked as soon as rows are added.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me._table01 = New GPA_ClassDataTable()
        Me.Tables.Add(Me._table01)
        Me._table02 = New GradesDataTable()
        Me.Tables.Add(Me._table02)
        Me._table03 = New SchoolLevelsDataTable()
        Me.Tables.Add(Me._table03)
        Me._table04 = New SemestersDataTable()
        Me.Tables.Add(Me._table04)
        Me._table05 = New ResultDataTable()
        Me.Tables.Add(Me._table05)
        Me._table06 = New LogDataTable()
        Me.Tables.Add(Me._table06)
        Me._table07 = New SettingsDataTable()
        Me.Tables.Add(Me._table07)
        Me._table08 = New StudentSubjectsColumns()
        Me.Tables.Add(Me._table08)
        Me._table09 = New SchoolUnitsDataTable()
        Me.Tables.Add(Me._table09)
        Me._table10 = New SubjectListColumns()
        Me.Tables.Add(Me._table10)
        Me._studentsTable = New StudentsDataTable()
        Me.Tables.Add(Me._studentsTable)
    End Sub
    
    ''' <summary>
    ''' Each ShouldSerializeTableNN method, and ShouldSerializeStudentsTable, returns False for its
    ''' typed table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable01() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable02() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable03() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable04() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable05() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable06() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable07() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable08() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable09() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTable10() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStudentsTable() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals matter. After a Remove a cached field could still refer to a table that is no
    ''' longer in Tables, so RefreshTables re-points it, to Nothing or to whichever table now holds
    ''' that name. Adds are ignored because every code path that adds tables calls RefreshTables
    ''' itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub OnTablesChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.RefreshTables
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named in XmlSchemaProviderAttribute. It returns a complex type made of a
    ''' single xs:any in the dataset's namespace. It also makes sure the set holds this dataset's
    ''' schema, adding it only when no byte-identical schema with the same target namespace is
    ''' already there.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Report_Dataset = New Report_Dataset()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' The comparison runs only when the set already has schemas for this target namespace.
        ' Otherwise the schema is added directly at the end.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is emptied and refilled for each candidate schema in the set, while s1
                    ' holds this dataset's schema throughout.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Equal lengths are a cheap first check. The byte loop then stops at the first
                    ' mismatch. For example, with both streams 500 bytes long and a difference at
                    ' byte 120, the loop ends with s1.Position at 121, which is not equal to 500,
                    ' so the next candidate is tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' s1.Position reaches s1.Length only when every byte matched. The schema
                        ' is then already present, and returning here skips xs.Add.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both memory streams on every exit, including the early
                ' Return inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' No identical schema was found, so this dataset's schema is added to the set before the
        ' type is returned.
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Reflection.DefaultMemberAttribute("Item")>  _
    Partial Public NotInheritable Class StudentsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Four public events that share the StudentsRowChangeEventHandler delegate type, covering
        ''' rows that changed, are changing, were deleted and are being deleted.
        ''' </summary>
        Public Event StudentsRowChanged As StudentsRowChangeEventHandler
        
        Public Event StudentsRowChanging As StudentsRowChangeEventHandler
        
        Public Event StudentsRowDeleted As StudentsRowChangeEventHandler
        
        Public Event StudentsRowDeleting As StudentsRowChangeEventHandler
        
        ''' <summary>
        ''' Creates the table under the name from the same StringLookup.jo argument the dataset uses
        ''' for students. RefreshTableCaches finds the table by that name, so the two must stay
        ''' equal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringLookup.jo(707898647)
            Me.BeginInit
            Me.InitColumns2
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps a table from another DataSet by copying its settings. Case sensitivity, locale and
        ''' namespace are copied only where they differ from the source's parent DataSet, so
        ''' matching values stay inherited from whichever dataset this table joins. The source must
        ''' belong to a DataSet, since table.DataSet is read without a check. No columns are created
        ''' here: they arrive through the later Merge and are bound by RefreshTables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores the columns from info, and InitColumns then binds the
        ''' column fields to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitColumns
        End Sub
        
        ''' <summary>
        ''' Each GetColumnNN returns the field bound by InitColumns. The result is Nothing before
        ''' binding, or when the table has no column of that name.
        ''' </summary>
        Public Function GetColumn01() As Global.System.Data.DataColumn
            Return Me._studentIdColumn
        End Function
        
        Public Function GetColumn02() As Global.System.Data.DataColumn
            Return Me._column02
        End Function
        
        Public Function GetColumn03() As Global.System.Data.DataColumn
            Return Me._column03
        End Function
        
        Public Function GetColumn04() As Global.System.Data.DataColumn
            Return Me._birthDateColumn
        End Function
        
        Public Function GetColumn05() As Global.System.Data.DataColumn
            Return Me._column05
        End Function
        
        Public Function GetColumn06() As Global.System.Data.DataColumn
            Return Me._column06
        End Function
        
        Public Function GetColumn07() As Global.System.Data.DataColumn
            Return Me._column07
        End Function
        
        Public Function GetColumn08() As Global.System.Data.DataColumn
            Return Me._column08
        End Function
        
        Public Function GetColumn09() As Global.System.Data.DataColumn
            Return Me._ageColumn
        End Function
        
        Public Function GetColumn10() As Global.System.Data.DataColumn
            Return Me._addressColumn
        End Function
        
        Public Function GetColumn11() As Global.System.Data.DataColumn
            Return Me._column11
        End Function
        
        Public Function GetColumn12() As Global.System.Data.DataColumn
            Return Me._cityColumn
        End Function
        
        Public Function GetColumn13() As Global.System.Data.DataColumn
            Return Me._column13
        End Function
        
        Public Function GetColumn14() As Global.System.Data.DataColumn
            Return Me._column14
        End Function
        
        Public Function GetColumn15() As Global.System.Data.DataColumn
            Return Me._accountNumberColumn
        End Function
        
        Public Function GetColumn16() As Global.System.Data.DataColumn
            Return Me._column16
        End Function
        
        Public Function GetColumn17() As Global.System.Data.DataColumn
            Return Me._column17
        End Function
        
        Public Function GetColumn18() As Global.System.Data.DataColumn
            Return Me._column18
        End Function
        
        Public Function GetColumn19() As Global.System.Data.DataColumn
            Return Me._column19
        End Function
        
        Public Function GetColumn20() As Global.System.Data.DataColumn
            Return Me._column20
        End Function
        
        Public Function GetColumn21() As Global.System.Data.DataColumn
            Return Me._column21
        End Function
        
        Public Function GetColumn22() As Global.System.Data.DataColumn
            Return Me._column22
        End Function
        
        Public Function GetColumn23() As Global.System.Data.DataColumn
            Return Me._column23
        End Function
        
        Public Function GetStudentsRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        ''' <summary>
        ''' The index must be between 0 and GetStudentsRowCount minus one. The cast assumes rows of
        ''' this table are StudentsRow instances.
        ''' </summary>
        Public Function GetStudentsRow(ByVal index As Integer) As StudentsRow
            Return CType(Me.Rows(index),StudentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddStudentsRow(ByVal row As StudentsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The values are placed by position into ItemArray, so the parameter order must match the
        ''' table's column ordinal order. For example, studentId fills column 0 and value23 fills
        ''' column 22, for 23 values in all. A count or type mismatch throws before the row is
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function AddStudentsRow( _
                    ByVal studentId As String,  _
                    ByVal value02 As String,  _
                    ByVal value03 As String,  _
                    ByVal birthDate As Date,  _
                    ByVal value05 As Decimal,  _
                    ByVal value06 As Decimal,  _
                    ByVal value07 As String,  _
                    ByVal value08 As Integer,  _
                    ByVal age As Integer,  _
                    ByVal address As String,  _
                    ByVal value11 As String,  _
                    ByVal city As String,  _
                    ByVal value13 As String,  _
                    ByVal value14 As Long,  _
                    ByVal accountNumber As Long,  _
                    ByVal value16 As String,  _
                    ByVal value17 As String,  _
                    ByVal value18 As Integer,  _
                    ByVal value19 As String,  _
                    ByVal value20 As String,  _
                    ByVal value21 As String,  _
                    ByVal value22() As Byte,  _
                    ByVal value23() As Byte) As StudentsRow
            Dim rowStudentsRow As StudentsRow = CType(Me.NewRow,StudentsRow)
            Dim columnValuesArray() As Object = New Object() {studentId, value02, value03, birthDate, value05, value06, value07, value08, age, address, value11, city, value13, value14, accountNumber, value16, value17, value18, value19, value20, value21, value22, value23}
            rowStudentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStudentsRow)
            Return rowStudentsRow
        End Function
        
        ''' <summary>
        ''' Rows.Find looks the row up by primary key using the single studentId value. It returns
        ''' Nothing when no row matches, and it throws if the table has no primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindStudentsRow(ByVal studentId As String) As StudentsRow
            Return CType(Me.Rows.Find(New Object() {studentId}),StudentsRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each run directly over the table. It yields the same DataRow objects as Rows,
        ''' in row order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone builds the copy through CreateInstance and copies the schema. InitColumns
        ''' then points the column fields at the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As StudentsDataTable = CType(MyBase.Clone,StudentsDataTable)
            cln.InitColumns
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this override when it needs a fresh instance, for example during
        ''' Clone, so copies keep the typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New StudentsDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each of the 23 column fields by name from Columns, in the same order as the
        ''' AddStudentsRow parameters. The value order used by ItemArray comes from the columns'
        ''' ordinals in the table, not from this list. A name with no matching column leaves its
        ''' field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitColumns()
            Me._studentIdColumn = MyBase.Columns(StringLookup.jo(707897805))
            Me._column02 = MyBase.Columns(StringLookup.jo(707901841))
            Me._column03 = MyBase.Columns(StringLookup.jo(707901856))
            Me._birthDateColumn = MyBase.Columns(StringLookup.jo(707864296))
            Me._column05 = MyBase.Columns(StringLookup.jo(707898126))
            Me._column06 = MyBase.Columns(StringLookup.jo(707864268))
            Me._column07 = MyBase.Columns(StringLookup.jo(707864281))
            Me._column08 = MyBase.Columns(StringLookup.jo(707865732))
            Me._ageColumn = MyBase.Columns(StringLookup.jo(707865749))
            Me._addressColumn = MyBase.Columns(StringLookup.jo(707864327))
            Me._column11 = MyBase.Columns(StringLookup.jo(707864148))
            Me._cityColumn = MyBase.Columns(StringLookup.jo(707864424))
            Me._column13 = MyBase.Columns(StringLookup.jo(707895483))
            Me._column14 = MyBase.Columns(StringLookup.jo(707863598))
            Me._accountNumberColumn = MyBase.Columns(StringLookup.jo(707863582))
            Me._column16 = MyBase.Columns(StringLookup.jo(707888793))
            Me._column17 = MyBase.Columns(StringLookup.jo(707911572))
            Me._column18 = MyBase.Columns(StringLookup.jo(707870328))
            Me._column19 = MyBase.Columns(StringLookup.jo(707897668))
            Me._column20 = MyBase.Columns(StringLookup.jo(707887738))
            Me._column21 = MyBase.Columns(StringLookup.jo(707895478))
            Me._column22 = MyBase.Columns(StringLookup.jo(707919313))
            Me._column23 = MyBase.Columns(StringLookup.jo(707919328))
        End Sub
        
    End Class
    
End Class
