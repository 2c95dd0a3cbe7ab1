''' <summary>
''' Wraps a Crystal Reports layout as a strongly typed report class. The fixed ResourceName and
''' FullResourceName values tell the engine where to find the layout, and seven accessors return its
''' sections by position.
''' </summary>
Public NotInheritable Class SevenSectionReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Returns a fixed value; the setter discards whatever is assigned, so the name cannot be
    ''' changed at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return StringTable.jo(707827359)
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return StringTable.jo(707827377)
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each accessor reads ReportDefinition.Sections at a zero-based index, so the layout needs at
    ''' least seven sections. GetSectionSeven reads index 6.
    ''' </summary>
    Public Function GetSectionOne() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(0)
    End Function

    Public Function GetSectionTwo() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(1)
    End Function

    Public Function GetSectionThree() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(2)
    End Function

    Public Function GetSectionFour() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(3)
    End Function

    Public Function GetSectionFive() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(4)
    End Function

    Public Function GetSectionSix() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(5)
    End Function

    Public Function GetSectionSeven() As CrystalDecisions.CrystalReports.Engine.Section
        Return ReportDefinition.Sections(6)
    End Function

End Class
