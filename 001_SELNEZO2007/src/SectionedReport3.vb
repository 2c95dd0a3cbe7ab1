''' <summary>
''' Binds a Crystal Reports document to the embedded report resource rpt9000.rpt in the SELNEZO2007
''' namespace. The resource-name and NewGenerator properties are fixed, because their setters
''' discard any assignment, so the report cannot be pointed at another resource. Seven accessors
''' return sections of the report definition by position, first through seventh (indexes 0 to 6), so
''' callers can reach a section without knowing its name. Asking for a position beyond the report's
''' section count fails at the indexer. CachedReportSource4 creates instances through CreateReport.
''' </summary>
Public NotInheritable Class SectionedReport3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
    Public Sub New()
    End Sub

    Public Overloads Overrides Property ResourceName() As String
        Get
            Return "rpt9000.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property
    Public Overloads Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property
    Public Overloads Overrides Property FullResourceName() As String
        Get
            Return "SELNEZO2007.rpt9000.rpt"
        End Get
        Set(ByVal Value As String)
            ' Do nothing
        End Set
    End Property

    Public Function GetFirstSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(0)
    End Function

    Public Function GetSecondSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(1)
    End Function

    Public Function GetThirdSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(2)
    End Function

    Public Function GetFourthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(3)
    End Function

    Public Function GetFifthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(4)
    End Function

    Public Function GetSixthSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(5)
    End Function

    Public Function GetSeventhSection() As CrystalDecisions.CrystalReports.Engine.Section
        Return Me.ReportDefinition.Sections(6)
    End Function


End Class
