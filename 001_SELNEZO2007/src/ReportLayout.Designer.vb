Imports CrystalDecisions
Imports CrystalDecisions.Shared

Public NotInheritable Class ReportLayout
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Overrides Property ResourceName() As String
        Get
            Return "Receivers_BlankAddress.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            Return "SELNEZO2007.Receivers_BlankAddress.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Function GetSection0() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(0)
    End Function
    
    Public Function GetSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(1)
    End Function
    
    Public Function GetSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(2)
    End Function
    
    Public Function GetSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(3)
    End Function
    
    Public Function GetSection4() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(4)
    End Function
    
    Public Function GetSection5() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(5)
    End Function
    
    Public Function GetSection6() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(6)
    End Function
    
    Public Function GetSection7() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(7)
    End Function
    
    Public Function GetSection8() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(8)
    End Function
End Class
