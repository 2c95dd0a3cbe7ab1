Partial Public NotInheritable Class Report_Dataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Subject_ListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal e As Global.System.Data.DataRowBuilder)
            MyBase.New(e)
            Me._subjectListColumns = CType(Me.Table,SubjectListColumns)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject_ID() As String
            Get
                Return CType(Me(Me._subjectListColumns.GetSubjectCodeColumn),String)
            End Get
            Set
                Me(Me._subjectListColumns.GetSubjectCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me._subjectListColumns.GetSubjectNameColumn),String)
            End Get
            Set
                Me(Me._subjectListColumns.GetSubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Weight() As Integer
            Get
                Return CType(Me(Me._subjectListColumns.GetGradeColumn),Integer)
            End Get
            Set
                Me(Me._subjectListColumns.GetGradeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pass_Mark() As Integer
            Get
                Return CType(Me(Me._subjectListColumns.GetTeacherColumn),Integer)
            End Get
            Set
                Me(Me._subjectListColumns.GetTeacherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Test_Score_Percent() As Decimal
            Get
                Return CType(Me(Me._subjectListColumns.GetRoomColumn),Decimal)
            End Get
            Set
                Me(Me._subjectListColumns.GetRoomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Compulsory() As String
            Get
                Return CType(Me(Me._subjectListColumns.GetPeriodColumn),String)
            End Get
            Set
                Me(Me._subjectListColumns.GetPeriodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Prerequisite() As String
            Get
                Try 
                    Return CType(Me(Me._subjectListColumns.GetHoursColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.jo(707867360), e)
                End Try
            End Get
            Set
                Me(Me._subjectListColumns.GetHoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Structure_ID() As String
            Get
                Return CType(Me(Me._subjectListColumns.GetCreditColumn),String)
            End Get
            Set
                Me(Me._subjectListColumns.GetCreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject_Year() As String
            Get
                Try 
                    Return CType(Me(Me._subjectListColumns.GetStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.jo(707867199), e)
                End Try
            End Get
            Set
                Me(Me._subjectListColumns.GetStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject_Term() As String
            Get
                Try 
                    Return CType(Me(Me._subjectListColumns.GetStartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.jo(707867018), e)
                End Try
            End Get
            Set
                Me(Me._subjectListColumns.GetStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Try 
                    Return CType(Me(Me._subjectListColumns.GetEndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.jo(707867097), e)
                End Try
            End Get
            Set
                Me(Me._subjectListColumns.GetEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modified() As String
            Get
                Try 
                    Return CType(Me(Me._subjectListColumns.GetNotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringLookup.jo(707866910), e)
                End Try
            End Get
            Set
                Me(Me._subjectListColumns.GetNotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrerequisiteNull() As Boolean
            Return Me.IsNull(Me._subjectListColumns.GetHoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrerequisiteNull()
            Me(Me._subjectListColumns.GetHoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubject_YearNull() As Boolean
            Return Me.IsNull(Me._subjectListColumns.GetStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubject_YearNull()
            Me(Me._subjectListColumns.GetStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubject_TermNull() As Boolean
            Return Me.IsNull(Me._subjectListColumns.GetStartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubject_TermNull()
            Me(Me._subjectListColumns.GetStartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            Return Me.IsNull(Me._subjectListColumns.GetEndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me._subjectListColumns.GetEndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifiedNull() As Boolean
            Return Me.IsNull(Me._subjectListColumns.GetNotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifiedNull()
            Me(Me._subjectListColumns.GetNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    Public Delegate Sub GPA_ClassRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As GPA_ClassRowChangeEvent)
    
    Public Delegate Sub GradesRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As GradesRowChangeEvent)
    
    Public Delegate Sub SchoolLevelsRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As SchoolLevelsRowChangeEvent)
    
    Public Delegate Sub ResultRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As ResultRowChangeEvent)
    
    Public Delegate Sub SemestersRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As SemestersRowChangeEvent)
    
    Public Delegate Sub LogRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As LogRowChangeEvent)
    
    Public Delegate Sub SettingsRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As SettingsRowChangeEvent)
    
    Public Delegate Sub ModifiedRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As ModifiedRowChangeEvent)
    
    Public Delegate Sub PrerequisiteRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As SchoolUnitsRowChangeEvent)
    
    Public Delegate Sub SubjectListRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As SubjectListRowChangeEvent)
    
    Public Delegate Sub StudentsRowChangeEventHandler(ByVal p0 As Object, ByVal p1 As StudentsRowChangeEvent)
    
End Class
