Option Strict Off
Option Explicit On

Partial Public NotInheritable Class Report_Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class LogDataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLogRow() As LogRow
            Return CType(Me.NewRow,LogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LogRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LogRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedDelegate) Is Nothing) Then
                Dim handler As LogRowChangeEventHandler = Me._rowChangedDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New LogRowChangeEvent(CType(e.Row,LogRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingDelegate) Is Nothing) Then
                Dim handler As LogRowChangeEventHandler = Me._rowChangingDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New LogRowChangeEvent(CType(e.Row,LogRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedDelegate) Is Nothing) Then
                Dim handler As LogRowChangeEventHandler = Me._rowDeletedDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New LogRowChangeEvent(CType(e.Row,LogRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingDelegate) Is Nothing) Then
                Dim handler As LogRowChangeEventHandler = Me._rowDeletingDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New LogRowChangeEvent(CType(e.Row,LogRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLogRow(ByVal row As LogRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetLogSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Report_Dataset = New Report_Dataset
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = StringLookup.GetString(707869559)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = StringLookup.GetString(707869356)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = StringLookup.GetString(707869404)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = StringLookup.GetString(707869420)
            attribute2.FixedValue = StringLookup.GetString(707869126)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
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
                                Return type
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
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class SchoolUnitsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _schoolUnitsRow As School_UnitsRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As School_UnitsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._schoolUnitsRow = row
            Me._rowAction = action
        End Sub
        
        Public Function GetSchoolUnitsRow() As School_UnitsRow
            Return Me._schoolUnitsRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class StudentSubjectsColumns
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private _idColumn As Global.System.Data.DataColumn
        
        Private _firstTextColumn As Global.System.Data.DataColumn
        
        Private _secondTextColumn As Global.System.Data.DataColumn
        
        Private _thirdTextColumn As Global.System.Data.DataColumn
        
        Private _fourthTextColumn As Global.System.Data.DataColumn
        
        Private _firstNumberColumn As Global.System.Data.DataColumn
        
        Private _secondNumberColumn As Global.System.Data.DataColumn
        
        Private _thirdNumberColumn As Global.System.Data.DataColumn
        
        Private _amountColumn As Global.System.Data.DataColumn
        
        Private _fifthTextColumn As Global.System.Data.DataColumn
        
        Private _sixthTextColumn As Global.System.Data.DataColumn
        
        Private _seventhTextColumn As Global.System.Data.DataColumn
        
        Private _eighthTextColumn As Global.System.Data.DataColumn
        
        Private _shortCodeColumn As Global.System.Data.DataColumn
        
        Private _shortTextColumn As Global.System.Data.DataColumn
        
        Private _ninthTextColumn As Global.System.Data.DataColumn
        
        Private _codeColumn As Global.System.Data.DataColumn
        
        Private _rowChangingDelegate As ModifiedRowChangeEventHandler
        
        Private _rowChangedDelegate As ModifiedRowChangeEventHandler
        
        Private _rowDeletingDelegate As ModifiedRowChangeEventHandler
        
        Private _rowDeletedDelegate As ModifiedRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringLookup.GetString(707898660)
            Me.BeginInit
            Me.CreateColumns
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitColumns
        End Sub
        
        Public Function GetIdColumn() As Global.System.Data.DataColumn
            Return Me._idColumn
        End Function
        
        Public Function GetFirstTextColumn() As Global.System.Data.DataColumn
            Return Me._firstTextColumn
        End Function
        
        Public Function GetSecondTextColumn() As Global.System.Data.DataColumn
            Return Me._secondTextColumn
        End Function
        
        Public Function GetThirdTextColumn() As Global.System.Data.DataColumn
            Return Me._thirdTextColumn
        End Function
        
        Public Function GetFourthTextColumn() As Global.System.Data.DataColumn
            Return Me._fourthTextColumn
        End Function
        
        Public Function GetFirstNumberColumn() As Global.System.Data.DataColumn
            Return Me._firstNumberColumn
        End Function
        
        Public Function GetSecondNumberColumn() As Global.System.Data.DataColumn
            Return Me._secondNumberColumn
        End Function
        
        Public Function GetThirdNumberColumn() As Global.System.Data.DataColumn
            Return Me._thirdNumberColumn
        End Function
        
        Public Function GetAmountColumn() As Global.System.Data.DataColumn
            Return Me._amountColumn
        End Function
        
        Public Function GetFifthTextColumn() As Global.System.Data.DataColumn
            Return Me._fifthTextColumn
        End Function
        
        Public Function GetSixthTextColumn() As Global.System.Data.DataColumn
            Return Me._sixthTextColumn
        End Function
        
        Public Function GetSeventhTextColumn() As Global.System.Data.DataColumn
            Return Me._seventhTextColumn
        End Function
        
        Public Function GetEighthTextColumn() As Global.System.Data.DataColumn
            Return Me._eighthTextColumn
        End Function
        
        Public Function GetShortCodeColumn() As Global.System.Data.DataColumn
            Return Me._shortCodeColumn
        End Function
        
        Public Function GetShortTextColumn() As Global.System.Data.DataColumn
            Return Me._shortTextColumn
        End Function
        
        Public Function GetNinthTextColumn() As Global.System.Data.DataColumn
            Return Me._ninthTextColumn
        End Function
        
        Public Function GetCodeColumn() As Global.System.Data.DataColumn
            Return Me._codeColumn
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRowAt(ByVal index As Integer) As Student_SubjectsRow
            Return CType(Me.Rows(index),Student_SubjectsRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowChangingHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowChangingDelegate = CType(Global.System.Delegate.Combine(Me._rowChangingDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowChangingDelegate = CType(Global.System.Delegate.Remove(Me._rowChangingDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowChangedHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowChangedDelegate = CType(Global.System.Delegate.Combine(Me._rowChangedDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowChangedDelegate = CType(Global.System.Delegate.Remove(Me._rowChangedDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowDeletingHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowDeletingDelegate = CType(Global.System.Delegate.Combine(Me._rowDeletingDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowDeletingDelegate = CType(Global.System.Delegate.Remove(Me._rowDeletingDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowDeletedHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowDeletedDelegate = CType(Global.System.Delegate.Combine(Me._rowDeletedDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As ModifiedRowChangeEventHandler)
            Me._rowDeletedDelegate = CType(Global.System.Delegate.Remove(Me._rowDeletedDelegate, handler),ModifiedRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddStudentSubjectsRow(ByVal row As Student_SubjectsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function AddStudentSubjectsRowValues(ByVal firstText As String, ByVal secondText As String, ByVal thirdText As String, ByVal fourthText As String, ByVal firstNumber As Integer, ByVal secondNumber As Integer, ByVal thirdNumber As Integer, ByVal amount As Decimal, ByVal fifthText As String, ByVal sixthText As String, ByVal seventhText As String, ByVal eighthText As String, ByVal shortCode As String, ByVal shortText As String, ByVal ninthText As String, ByVal code As String) As Student_SubjectsRow
            Dim rowStudent_SubjectsRow As Student_SubjectsRow = CType(Me.NewRow,Student_SubjectsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, firstText, secondText, thirdText, fourthText, firstNumber, secondNumber, thirdNumber, amount, fifthText, sixthText, seventhText, eighthText, shortCode, shortText, ninthText, code}
            rowStudent_SubjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStudent_SubjectsRow)
            Return rowStudent_SubjectsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindStudentSubjectsRow(ByVal id As Long) As Student_SubjectsRow
            Return CType(Me.Rows.Find(New Object() {id}),Student_SubjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As StudentSubjectsColumns = CType(MyBase.Clone,StudentSubjectsColumns)
            cln.InitColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New StudentSubjectsColumns
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitColumns()
            Me._idColumn = MyBase.Columns(StringLookup.GetString(707897266))
            Me._firstTextColumn = MyBase.Columns(StringLookup.GetString(707897831))
            Me._secondTextColumn = MyBase.Columns(StringLookup.GetString(707897805))
            Me._thirdTextColumn = MyBase.Columns(StringLookup.GetString(707889741))
            Me._fourthTextColumn = MyBase.Columns(StringLookup.GetString(707901352))
            Me._firstNumberColumn = MyBase.Columns(StringLookup.GetString(707907419))
            Me._secondNumberColumn = MyBase.Columns(StringLookup.GetString(707907434))
            Me._thirdNumberColumn = MyBase.Columns(StringLookup.GetString(707919654))
            Me._amountColumn = MyBase.Columns(StringLookup.GetString(707898126))
            Me._fifthTextColumn = MyBase.Columns(StringLookup.GetString(707888521))
            Me._sixthTextColumn = MyBase.Columns(StringLookup.GetString(707903633))
            Me._seventhTextColumn = MyBase.Columns(StringLookup.GetString(707889573))
            Me._eighthTextColumn = MyBase.Columns(StringLookup.GetString(707889547))
            Me._shortCodeColumn = MyBase.Columns(StringLookup.GetString(707864046))
            Me._shortTextColumn = MyBase.Columns(StringLookup.GetString(707919636))
            Me._ninthTextColumn = MyBase.Columns(StringLookup.GetString(707887738))
            Me._codeColumn = MyBase.Columns(StringLookup.GetString(707897668))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub CreateColumns()
            Me._idColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897266), GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._idColumn)
            Me._firstTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897831), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._firstTextColumn)
            Me._secondTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897805), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._secondTextColumn)
            Me._thirdTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707889741), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._thirdTextColumn)
            Me._fourthTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707901352), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._fourthTextColumn)
            Me._firstNumberColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707907419), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._firstNumberColumn)
            Me._secondNumberColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707907434), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._secondNumberColumn)
            Me._thirdNumberColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707919654), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._thirdNumberColumn)
            Me._amountColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707898126), GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._amountColumn)
            Me._fifthTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707888521), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._fifthTextColumn)
            Me._sixthTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707903633), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._sixthTextColumn)
            Me._seventhTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707889573), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._seventhTextColumn)
            Me._eighthTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707889547), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._eighthTextColumn)
            Me._shortCodeColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707864046), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._shortCodeColumn)
            Me._shortTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707919636), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._shortTextColumn)
            Me._ninthTextColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707887738), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._ninthTextColumn)
            Me._codeColumn = New Global.System.Data.DataColumn(StringLookup.GetString(707897668), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._codeColumn)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringLookup.GetString(707869541), New Global.System.Data.DataColumn() {Me._idColumn}, true))
            Me._idColumn.AutoIncrement = true
            Me._idColumn.AllowDBNull = false
            Me._idColumn.ReadOnly = true
            Me._idColumn.Unique = true
            Me._firstTextColumn.AllowDBNull = false
            Me._firstTextColumn.MaxLength = 50
            Me._secondTextColumn.AllowDBNull = false
            Me._secondTextColumn.MaxLength = 50
            Me._thirdTextColumn.AllowDBNull = false
            Me._thirdTextColumn.MaxLength = 50
            Me._fourthTextColumn.AllowDBNull = false
            Me._fourthTextColumn.MaxLength = 50
            Me._fifthTextColumn.MaxLength = 50
            Me._sixthTextColumn.AllowDBNull = false
            Me._sixthTextColumn.MaxLength = 50
            Me._seventhTextColumn.AllowDBNull = false
            Me._seventhTextColumn.MaxLength = 50
            Me._eighthTextColumn.AllowDBNull = false
            Me._eighthTextColumn.MaxLength = 50
            Me._shortCodeColumn.AllowDBNull = false
            Me._shortCodeColumn.MaxLength = 5
            Me._shortTextColumn.MaxLength = 4
            Me._ninthTextColumn.MaxLength = 50
            Me._codeColumn.MaxLength = 8
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewStudentSubjectsRow() As Student_SubjectsRow
            Return CType(Me.NewRow,Student_SubjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Student_SubjectsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Student_SubjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedDelegate) Is Nothing) Then
                Dim handler As ModifiedRowChangeEventHandler = Me._rowChangedDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ModifiedRowChangeEvent(CType(e.Row,Student_SubjectsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingDelegate) Is Nothing) Then
                Dim handler As ModifiedRowChangeEventHandler = Me._rowChangingDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ModifiedRowChangeEvent(CType(e.Row,Student_SubjectsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedDelegate) Is Nothing) Then
                Dim handler As ModifiedRowChangeEventHandler = Me._rowDeletedDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ModifiedRowChangeEvent(CType(e.Row,Student_SubjectsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingDelegate) Is Nothing) Then
                Dim handler As ModifiedRowChangeEventHandler = Me._rowDeletingDelegate
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New ModifiedRowChangeEvent(CType(e.Row,Student_SubjectsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveStudentSubjectsRow(ByVal row As Student_SubjectsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetStudentSubjectsSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Report_Dataset = New Report_Dataset
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = StringLookup.GetString(707869559)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = StringLookup.GetString(707869356)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = StringLookup.GetString(707869404)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = StringLookup.GetString(707869420)
            attribute2.FixedValue = StringLookup.GetString(707869171)
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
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
                                Return type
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
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public NotInheritable Class StudentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _studentsRow As StudentsRow
        
        Private _rowAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StudentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._studentsRow = row
            Me._rowAction = action
        End Sub
        
        Public Function GetStudentsRow() As StudentsRow
            Return Me._studentsRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._rowAction
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public NotInheritable Class SettingsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private _idColumn As Global.System.Data.DataColumn
        
        Private _firstTextColumn As Global.System.Data.DataColumn
        
        Private _secondTextColumn As Global.System.Data.DataColumn
        
        Private _rowChangingDelegate As SettingsRowChangeEventHandler
        
        Private _rowChangedDelegate As SettingsRowChangeEventHandler
        
        Private _rowDeletingDelegate As SettingsRowChangeEventHandler
        
        Private _rowDeletedDelegate As SettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringLookup.GetString(707898510)
            Me.BeginInit
            Me.CreateColumns
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitializeColumns
        End Sub
        
        Public Function GetNumberColumn() As Global.System.Data.DataColumn
            Return Me._idColumn
        End Function
        
        Public Function GetFirstTextColumn() As Global.System.Data.DataColumn
            Return Me._firstTextColumn
        End Function
        
        Public Function GetSecondTextColumn() As Global.System.Data.DataColumn
            Return Me._secondTextColumn
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRowAt(ByVal index As Integer) As SettingsRow
            Return CType(Me.Rows(index),SettingsRow)
        End Function
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowChangingHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowChangingDelegate = CType(Global.System.Delegate.Combine(Me._rowChangingDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowChangingHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowChangingDelegate = CType(Global.System.Delegate.Remove(Me._rowChangingDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowChangedHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowChangedDelegate = CType(Global.System.Delegate.Combine(Me._rowChangedDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowChangedHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowChangedDelegate = CType(Global.System.Delegate.Remove(Me._rowChangedDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowDeletingHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowDeletingDelegate = CType(Global.System.Delegate.Combine(Me._rowDeletingDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowDeletingHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowDeletingDelegate = CType(Global.System.Delegate.Remove(Me._rowDeletingDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddRowDeletedHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowDeletedDelegate = CType(Global.System.Delegate.Combine(Me._rowDeletedDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Runtime.CompilerServices.MethodImpl(Global.System.Runtime.CompilerServices.MethodImplOptions.Synchronized),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRowDeletedHandler(ByVal handler As SettingsRowChangeEventHandler)
            Me._rowDeletedDelegate = CType(Global.System.Delegate.Remove(Me._rowDeletedDelegate, handler),SettingsRowChangeEventHandler)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub AddSettingsRow(ByVal row As SettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function AddSettingsRowValues(ByVal id As Integer, ByVal firstText As String, ByVal secondText As String) As SettingsRow
            Dim rowSettingsRow As SettingsRow = CType(Me.NewRow,SettingsRow)
            Dim columnValuesArray() As Object = New Object() {id, firstText, secondText}
            rowSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSettingsRow)
            Return rowSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindSettingsRow(ByVal id As Integer) As SettingsRow
            Return CType(Me.Rows.Find(New Object() {id}),SettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
    End Class
    
End Class
