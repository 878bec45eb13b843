' Declares operator and connection enumerations nested inside a partial class.
Partial Public Class ClassMain


    Public Enum Enum_Operator
        Equal
        BetweenField
    End Enum
    Public Enum Enum_Connection
        Equal
        [And]
        [Or]
        [To]
    End Enum

End Class
