''' <summary>
''' The results report of Test_Results: it shows the data set handed to SetDataSource.
''' </summary>
Public NotInheritable Class SectionedReport2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
