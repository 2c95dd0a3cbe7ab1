Option Strict Off
Option Explicit On

Partial Public NotInheritable Class Report_Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SemestersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me._semestersColumns.GetIdColumn()),Integer)
            End Get
            Set
                Me(Me._semestersColumns.GetIdColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Semester() As String
            Get
                Return CType(Me(Me._semestersColumns.GetNameColumn()),String)
            End Get
            Set
                Me(Me._semestersColumns.GetNameColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Heirachy() As Integer
            Get
                Return CType(Me(Me._semestersColumns.GetNumberColumn()),Integer)
            End Get
            Set
                Me(Me._semestersColumns.GetNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._semestersColumns.GetTextColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Semesters' till och med typen '"& _
                            "String'.", e)
                End Try
            End Get
            Set
                Me(Me._semestersColumns.GetTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._semestersColumns.GetTextColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._semestersColumns.GetTextColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SettingsRow
        Inherits Global.System.Data.DataRow
        
        Private _settingsColumns As SettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._settingsColumns = CType(Me.Table,SettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me._settingsColumns.GetNumberColumn()),Integer)
            End Get
            Set
                Me(Me._settingsColumns.GetNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me._settingsColumns.GetFirstTextColumn()),String)
            End Get
            Set
                Me(Me._settingsColumns.GetFirstTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value() As String
            Get
                Try 
                    Return CType(Me(Me._settingsColumns.GetSecondTextColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Settings' till och med typen 'Str"& _
                            "ing'.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me._settingsColumns.GetSecondTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValueNull() As Boolean
            Return Me.IsNull(Me._settingsColumns.GetSecondTextColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValueNull()
            Me(Me._settingsColumns.GetSecondTextColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Student_SubjectsRow
        Inherits Global.System.Data.DataRow
        
        Private _studentSubjectsColumns As StudentSubjectsColumns
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._studentSubjectsColumns = CType(Me.Table,StudentSubjectsColumns)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Long
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetIdColumn()),Long)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetIdColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject_ID() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetFirstTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetFirstTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Student_ID() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetSecondTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetSecondTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetThirdTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetThirdTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_Unit() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetFourthTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetFourthTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Main_Score() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetFirstNumberColumn()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'Integer'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetFirstNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Test_Score() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetSecondNumberColumn()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'Integer'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetSecondNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total_Score() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetThirdNumberColumn()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'Integer'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetThirdNumberColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GP() As Decimal
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetAmountColumn()),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'Decimal'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetAmountColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade_Notation() As String
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetFifthTextColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'String'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetFifthTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Year() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetSixthTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetSixthTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Offered_Year() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetSeventhTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetSeventhTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Semester() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetEighthTextColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetEighthTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compulsory() As String
            Get
                Return CType(Me(Me._studentSubjectsColumns.GetShortCodeColumn()),String)
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetShortCodeColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pass_Status() As String
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetShortTextColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'String'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetShortTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetNinthTextColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'String'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetNinthTextColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me._studentSubjectsColumns.GetCodeColumn()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students_Subjects' till och med ty"& _
                            "pen 'String'.", e)
                End Try
            End Get
            Set
                Me(Me._studentSubjectsColumns.GetCodeColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMain_ScoreNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetFirstNumberColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMain_ScoreNull()
            Me(Me._studentSubjectsColumns.GetFirstNumberColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTest_ScoreNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetSecondNumberColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTest_ScoreNull()
            Me(Me._studentSubjectsColumns.GetSecondNumberColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal_ScoreNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetThirdNumberColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal_ScoreNull()
            Me(Me._studentSubjectsColumns.GetThirdNumberColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGPNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetAmountColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGPNull()
            Me(Me._studentSubjectsColumns.GetAmountColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrade_NotationNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetFifthTextColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrade_NotationNull()
            Me(Me._studentSubjectsColumns.GetFifthTextColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPass_StatusNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetShortTextColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPass_StatusNull()
            Me(Me._studentSubjectsColumns.GetShortTextColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetNinthTextColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._studentSubjectsColumns.GetNinthTextColumn()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me._studentSubjectsColumns.GetCodeColumn())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me._studentSubjectsColumns.GetCodeColumn()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StudentsRow
        Inherits Global.System.Data.DataRow
        
        Private _studentsColumns As StudentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._studentsColumns = CType(Me.Table,StudentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Student_ID() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn01()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn01()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property First_Name() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn02()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn02()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Last_Name() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn03()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn03()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB() As Date
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn04()),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Date"& _
                            "Time'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn04()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GP() As Decimal
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn05()),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Decim"& _
                            "al'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn05()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CGPA() As Decimal
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn06()),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Decim"& _
                            "al'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn06()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CGPA_Class() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn07()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn07()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total_GP() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn08()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Integ"& _
                            "er'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn08()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total_Units() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn09()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Integ"& _
                            "er'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn09()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn10()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn10()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn11()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn11()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOK() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn12()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn12()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Course() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn13()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn13()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Entry_Year() As Long
            Get
                Return CType(Me(Me._studentsColumns.GetColumn14()),Long)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn14()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grad_Year() As Long
            Get
                Return CType(Me(Me._studentsColumns.GetColumn15()),Long)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn15()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Course_Level() As String
            Get
                Return CType(Me(Me._studentsColumns.GetColumn16()),String)
            End Get
            Set
                Me(Me._studentsColumns.GetColumn16()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grad_Status() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn17()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn17()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Extra_Year() As Integer
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn18()),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Integ"& _
                            "er'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn18()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn19()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn19()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn20()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn20()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Picture() As String
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn21()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Strin"& _
                            "g'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn21()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureKey() As Byte()
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn22()),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Byte("& _
                            ")'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn22()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PictureIV() As Byte()
            Get
                Try 
                    Return CType(Me(Me._studentsColumns.GetColumn23()),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Kan inte konvertera NULL-värdet i tabellen 'Students' till och med typen 'Byte("& _
                            ")'.", e)
                End Try
            End Get
            Set
                Me(Me._studentsColumns.GetColumn23()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDOBNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn04())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDOBNull()
            Me(Me._studentsColumns.GetColumn04()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGPNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn05())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGPNull()
            Me(Me._studentsColumns.GetColumn05()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCGPANull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn06())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCGPANull()
            Me(Me._studentsColumns.GetColumn06()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCGPA_ClassNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn07())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCGPA_ClassNull()
            Me(Me._studentsColumns.GetColumn07()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal_GPNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn08())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal_GPNull()
            Me(Me._studentsColumns.GetColumn08()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal_UnitsNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn09())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal_UnitsNull()
            Me(Me._studentsColumns.GetColumn09()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn10())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me._studentsColumns.GetColumn10()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOKNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn12())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOKNull()
            Me(Me._studentsColumns.GetColumn12()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrad_StatusNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn17())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrad_StatusNull()
            Me(Me._studentsColumns.GetColumn17()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExtra_YearNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn18())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExtra_YearNull()
            Me(Me._studentsColumns.GetColumn18()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn19())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me._studentsColumns.GetColumn19()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn20())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._studentsColumns.GetColumn20()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn21())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPictureNull()
            Me(Me._studentsColumns.GetColumn21()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPictureKeyNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn22())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPictureKeyNull()
            Me(Me._studentsColumns.GetColumn22()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPictureIVNull() As Boolean
            Return Me.IsNull(Me._studentsColumns.GetColumn23())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPictureIVNull()
            Me(Me._studentsColumns.GetColumn23()) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Subject_ListRow
        Inherits Global.System.Data.DataRow
        
        Private _subjectListColumns As SubjectListColumns
        
    End Class
    
End Class
