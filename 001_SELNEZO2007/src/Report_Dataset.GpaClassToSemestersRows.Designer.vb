Partial Public NotInheritable Class Report_Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class SubjectListColumns
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub BindColumns()
            Me._subjectCodeColumn = MyBase.Columns(StringLookup.GetString(707897831))
            Me._subjectNameColumn = MyBase.Columns(StringLookup.GetString(707889741))
            Me._creditsColumn = MyBase.Columns(StringLookup.GetString(707890751))
            Me._hoursColumn = MyBase.Columns(StringLookup.GetString(707869036))
            Me._roomColumn = MyBase.Columns(StringLookup.GetString(707907376))
            Me._gradeColumn = MyBase.Columns(StringLookup.GetString(707864046))
            Me._hoursColumn2 = MyBase.Columns(StringLookup.GetString(707908581))
            Me._creditColumn = MyBase.Columns(StringLookup.GetString(707895728))
            Me._parentColumn = MyBase.Columns(StringLookup.GetString(707863565))
            Me._startColumn = MyBase.Columns(StringLookup.GetString(707863800))
            Me._endColumn = MyBase.Columns(StringLookup.GetString(707897668))
            Me._notesColumn = MyBase.Columns(StringLookup.GetString(707887738))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub CreateColumns()
            Me._subjectCodeColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897831), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._subjectCodeColumn)
            Me._subjectNameColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707889741), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._subjectNameColumn)
            Me._creditsColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707890751), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._creditsColumn)
            Me._hoursColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707869036), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._hoursColumn)
            Me._roomColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707907376), GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._roomColumn)
            Me._gradeColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707864046), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._gradeColumn)
            Me._hoursColumn2 = New Global.System.Data.DataColumn(StringLookup.GetString(707908581), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._hoursColumn2)
            Me._creditColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707895728), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._creditColumn)
            Me._parentColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707863565), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._parentColumn)
            Me._startColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707863800), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._startColumn)
            Me._endColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897668), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._endColumn)
            Me._notesColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707887738), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._notesColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringLookup.GetString(707869541), New Global.System.Data.DataColumn() {Me._subjectCodeColumn}, true))
            Me._subjectCodeColumn.AllowDBNull = false
            Me._subjectCodeColumn.Unique = true
            Me._subjectCodeColumn.MaxLength = 50
            Me._subjectNameColumn.AllowDBNull = false
            Me._subjectNameColumn.MaxLength = 50
            Me._creditsColumn.AllowDBNull = false
            Me._hoursColumn.AllowDBNull = false
            Me._roomColumn.AllowDBNull = false
            Me._gradeColumn.AllowDBNull = false
            Me._gradeColumn.MaxLength = 5
            Me._hoursColumn2.MaxLength = 50
            Me._creditColumn.AllowDBNull = false
            Me._creditColumn.MaxLength = 50
            Me._parentColumn.MaxLength = 50
            Me._startColumn.MaxLength = 50
            Me._endColumn.MaxLength = 8
            Me._notesColumn.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSubjectListRow() As Subject_ListRow
            Return CType(Me.NewRow,Subject_ListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal e As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Subject_ListRow(e)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Subject_ListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandler) Is Nothing) Then
                Me._rowChangedHandler.Invoke(Me, New SubjectListRowChangeEvent(CType(e.Row,Subject_ListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingHandler) Is Nothing) Then
                Me._rowChangingHandler.Invoke(Me, New SubjectListRowChangeEvent(CType(e.Row,Subject_ListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedHandler) Is Nothing) Then
                Me._rowDeletedHandler.Invoke(Me, New SubjectListRowChangeEvent(CType(e.Row,Subject_ListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingHandler) Is Nothing) Then
                Me._rowDeletingHandler.Invoke(Me, New SubjectListRowChangeEvent(CType(e.Row,Subject_ListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSubjectListRow(ByVal e As Subject_ListRow)
            Me.Rows.Remove(e)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal e As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim complexType As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Report_Dataset = New Report_Dataset()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = StringLookup.GetString(707869559)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = StringLookup.GetString(707869356)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = StringLookup.GetString(707869404)
            attribute1.FixedValue = ds.Namespace
            complexType.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = StringLookup.GetString(707869420)
            attribute2.FixedValue = StringLookup.GetString(707869052)
            complexType.Attributes.Add(attribute2)
            complexType.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If e.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = e.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return complexType
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            e.Add(dsSchema)
            Return complexType
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GPA_ClassRow
        Inherits Global.System.Data.DataRow
        
        Private _gpaClassTable As GPA_ClassDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._gpaClassTable = CType(Me.Table,GPA_ClassDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As Integer
            Get
                Return CType(Me(Me._gpaClassTable.IdColumn),Integer)
            End Get
            Set
                Me(Me._gpaClassTable.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Designation() As String
            Get
                Return CType(Me(Me._gpaClassTable.NameColumn),String)
            End Get
            Set
                Me(Me._gpaClassTable.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Upper_limit() As Decimal
            Get
                Return CType(Me(Me._gpaClassTable.GpaColumn),Decimal)
            End Get
            Set
                Me(Me._gpaClassTable.GpaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lower_Limit() As Decimal
            Get
                Return CType(Me(Me._gpaClassTable.CreditsColumn),Decimal)
            End Get
            Set
                Me(Me._gpaClassTable.CreditsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._gpaClassTable.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868832), e)
                End Try
            End Get
            Set
                Me(Me._gpaClassTable.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._gpaClassTable.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._gpaClassTable.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class GradesRow
        Inherits Global.System.Data.DataRow
        
        Private _gradesTable As GradesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._gradesTable = CType(Me.Table,GradesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade_ID() As Integer
            Get
                Return CType(Me(Me._gradesTable.IdColumn),Integer)
            End Get
            Set
                Me(Me._gradesTable.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notation() As String
            Get
                Return CType(Me(Me._gradesTable.StudentIdColumn),String)
            End Get
            Set
                Me(Me._gradesTable.StudentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Upper_Range() As Integer
            Get
                Return CType(Me(Me._gradesTable.ClassIdColumn),Integer)
            End Get
            Set
                Me(Me._gradesTable.ClassIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Lower_Range() As Integer
            Get
                Return CType(Me(Me._gradesTable.ScoreColumn),Integer)
            End Get
            Set
                Me(Me._gradesTable.ScoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Weight() As Decimal
            Get
                Return CType(Me(Me._gradesTable.LetterColumn),Decimal)
            End Get
            Set
                Me(Me._gradesTable.LetterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._gradesTable.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868902), e)
                End Try
            End Get
            Set
                Me(Me._gradesTable.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._gradesTable.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._gradesTable.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LogRow
        Inherits Global.System.Data.DataRow
        
        Private _logTable As LogDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._logTable = CType(Me.Table,LogDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me._logTable.GetIdColumn),Integer)
            End Get
            Set
                Me(Me._logTable.GetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Table_Name() As String
            Get
                Return CType(Me(Me._logTable.GetFirstTextColumn),String)
            End Get
            Set
                Me(Me._logTable.GetFirstTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Action() As String
            Get
                Return CType(Me(Me._logTable.GetSecondTextColumn),String)
            End Get
            Set
                Me(Me._logTable.GetSecondTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._logTable.GetNoteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868288), e)
                End Try
            End Get
            Set
                Me(Me._logTable.GetNoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Return CType(Me(Me._logTable.GetCodeColumn),String)
            End Get
            Set
                Me(Me._logTable.GetCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._logTable.GetNoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._logTable.GetNoteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ResultRow
        Inherits Global.System.Data.DataRow
        
        Private _resultTable As ResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._resultTable = CType(Me.Table,ResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me._resultTable.GetIdColumn),Integer)
            End Get
            Set
                Me(Me._resultTable.GetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Student_ID() As String
            Get
                Return CType(Me(Me._resultTable.GetFirstTextColumn),String)
            End Get
            Set
                Me(Me._resultTable.GetFirstTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject_ID() As String
            Get
                Return CType(Me(Me._resultTable.GetSecondTextColumn),String)
            End Get
            Set
                Me(Me._resultTable.GetSecondTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Term() As String
            Get
                Return CType(Me(Me._resultTable.GetThirdTextColumn),String)
            End Get
            Set
                Me(Me._resultTable.GetThirdTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As Integer
            Get
                Return CType(Me(Me._resultTable.GetIntColumn),Integer)
            End Get
            Set
                Me(Me._resultTable.GetIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade() As String
            Get
                Try 
                    Return CType(Me(Me._resultTable.GetNoteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868619), e)
                End Try
            End Get
            Set
                Me(Me._resultTable.GetNoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade_Weight() As Decimal
            Get
                Try 
                    Return CType(Me(Me._resultTable.GetDecimalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868427), e)
                End Try
            End Get
            Set
                Me(Me._resultTable.GetDecimalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score() As Integer
            Get
                Try 
                    Return CType(Me(Me._resultTable.GetSecondIntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868480), e)
                End Try
            End Get
            Set
                Me(Me._resultTable.GetSecondIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Course_Weight() As Integer
            Get
                Return CType(Me(Me._resultTable.GetThirdIntColumn),Integer)
            End Get
            Set
                Me(Me._resultTable.GetThirdIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGradeNull() As Boolean
            Return Me.IsNull(Me._resultTable.GetNoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGradeNull()
            Me(Me._resultTable.GetNoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrade_WeightNull() As Boolean
            Return Me.IsNull(Me._resultTable.GetDecimalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrade_WeightNull()
            Me(Me._resultTable.GetDecimalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScoreNull() As Boolean
            Return Me.IsNull(Me._resultTable.GetSecondIntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScoreNull()
            Me(Me._resultTable.GetSecondIntColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class School_LevelsRow
        Inherits Global.System.Data.DataRow
        
        Private _schoolLevelsTable As SchoolLevelsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._schoolLevelsTable = CType(Me.Table,SchoolLevelsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me._schoolLevelsTable.GetIdColumn),Integer)
            End Get
            Set
                Me(Me._schoolLevelsTable.GetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Levels() As String
            Get
                Return CType(Me(Me._schoolLevelsTable.GetNameColumn),String)
            End Get
            Set
                Me(Me._schoolLevelsTable.GetNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As Integer
            Get
                Return CType(Me(Me._schoolLevelsTable.GetNumberColumn),Integer)
            End Get
            Set
                Me(Me._schoolLevelsTable.GetNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._schoolLevelsTable.GetTextColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707868731), e)
                End Try
            End Get
            Set
                Me(Me._schoolLevelsTable.GetTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._schoolLevelsTable.GetTextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._schoolLevelsTable.GetTextColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class School_UnitsRow
        Inherits Global.System.Data.DataRow
        
        Private _schoolUnitsTable As SchoolUnitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._schoolUnitsTable = CType(Me.Table,SchoolUnitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit_ID() As String
            Get
                Return CType(Me(Me._schoolUnitsTable.GetSchoolCodeColumn),String)
            End Get
            Set
                Me(Me._schoolUnitsTable.GetSchoolCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unit_Name() As String
            Get
                Return CType(Me(Me._schoolUnitsTable.GetSchoolNameColumn),String)
            End Get
            Set
                Me(Me._schoolUnitsTable.GetSchoolNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Structure_ID() As String
            Get
                Return CType(Me(Me._schoolUnitsTable.GetAddressColumn),String)
            End Get
            Set
                Me(Me._schoolUnitsTable.GetAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Completion_time() As Integer
            Get
                Return CType(Me(Me._schoolUnitsTable.GetStudentCountColumn),Integer)
            End Get
            Set
                Me(Me._schoolUnitsTable.GetStudentCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Min_Units() As Integer
            Get
                Try 
                    Return CType(Me(Me._schoolUnitsTable.GetMaleCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707867762), e)
                End Try
            End Get
            Set
                Me(Me._schoolUnitsTable.GetMaleCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Max_Units() As Integer
            Get
                Try 
                    Return CType(Me(Me._schoolUnitsTable.GetFemaleCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707867596), e)
                End Try
            End Get
            Set
                Me(Me._schoolUnitsTable.GetFemaleCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_ID() As String
            Get
                Try 
                    Return CType(Me(Me._schoolUnitsTable.GetPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707867398), e)
                End Try
            End Get
            Set
                Me(Me._schoolUnitsTable.GetPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._schoolUnitsTable.GetEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707867472), e)
                End Try
            End Get
            Set
                Me(Me._schoolUnitsTable.GetEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Structure_Heirachy() As Integer
            Get
                Return CType(Me(Me._schoolUnitsTable.GetYearColumn),Integer)
            End Get
            Set
                Me(Me._schoolUnitsTable.GetYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me._schoolUnitsTable.GetTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.GetString(707867307), e)
                End Try
            End Get
            Set
                Me(Me._schoolUnitsTable.GetTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMin_UnitsNull() As Boolean
            Return Me.IsNull(Me._schoolUnitsTable.GetMaleCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMin_UnitsNull()
            Me(Me._schoolUnitsTable.GetMaleCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMax_UnitsNull() As Boolean
            Return Me.IsNull(Me._schoolUnitsTable.GetFemaleCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMax_UnitsNull()
            Me(Me._schoolUnitsTable.GetFemaleCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParent_IDNull() As Boolean
            Return Me.IsNull(Me._schoolUnitsTable.GetPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParent_IDNull()
            Me(Me._schoolUnitsTable.GetPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._schoolUnitsTable.GetEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._schoolUnitsTable.GetEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me._schoolUnitsTable.GetTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me._schoolUnitsTable.GetTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SemestersRow
        Inherits Global.System.Data.DataRow
        
        Private _semestersColumns As SemestersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._semestersColumns = CType(Me.Table,SemestersDataTable)
        End Sub
        
    End Class
    
End Class
