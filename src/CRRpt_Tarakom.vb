' Declares an empty public class, importing the Crystal Reports engine namespace.
Imports CrystalDecisions.CrystalReports.Engine

Public Class CRRpt_Tarakom

End Class
