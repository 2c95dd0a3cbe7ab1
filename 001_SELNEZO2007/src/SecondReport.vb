' Ties a typed report class to the embedded report CrystalReport3.rpt. Each setter discards its
' value, so these names cannot be changed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public NotInheritable Class SecondReport
    Inherits ReportClass

	Public Overrides Property ResourceName() As String
		Get
			Return "CrystalReport3.rpt"
		End Get
		Set
			' Do nothing
		End Set
	End Property

	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set
			' Do nothing
		End Set
	End Property

	Public Overrides Property FullResourceName() As String
		Get
			' The embedded resource's name, prefixed with the SELNEZO2007 namespace.
			Return "SELNEZO2007.CrystalReport3.rpt"
		End Get
		Set
			' Do nothing
		End Set
	End Property

End Class
