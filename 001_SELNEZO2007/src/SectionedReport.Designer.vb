Imports CrystalDecisions.CrystalReports.Engine

Public NotInheritable Class SectionedReport
    Inherits ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "Reports_Summary.rpt"
        End Get
        Set
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            Return "SELNEZO2007.Reports_Summary.rpt"
        End Get
        Set
        End Set
    End Property
    
    Public Function GetFirstSection() As Section
        Return Me.ReportDefinition.Sections(0)
    End Function
    
    Public Function GetSecondSection() As Section
        Return Me.ReportDefinition.Sections(1)
    End Function
    
    Public Function GetThirdSection() As Section
        Return Me.ReportDefinition.Sections(2)
    End Function
    
    Public Function GetFourthSection() As Section
        Return Me.ReportDefinition.Sections(3)
    End Function
    
    Public Function GetFifthSection() As Section
        Return Me.ReportDefinition.Sections(4)
    End Function
    
End Class
