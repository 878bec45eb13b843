' Plain data classes with no logic: error details, an id for batch product deletion, and part of a
' product record.
Imports System.Drawing

Namespace BOL
Partial Public Class StoreObjectProperties

#Region "product"

    Class ErrorDetails
        ''' <summary>
        ''' Both code and message start as empty strings rather than Nothing.
        ''' </summary>
        Property code As String = ""
        Property message As String = ""
    End Class

    Class ProductBatchDelete
        Property id As Integer
    End Class

    Partial Class Product
        Property id As Integer
        Property name As String
        Property slug As String
        Property permalink As String
        ''' <summary>
        ''' Nullable, so an unset date stays Nothing instead of Date.MinValue.
        ''' </summary>
        Property date_created As Date?
        Property date_created_gmt As Date?
        Property date_modified As Date?
        Property date_modified_gmt As Date?
        Property type As String
    End Class

#End Region

End Class

End Namespace
