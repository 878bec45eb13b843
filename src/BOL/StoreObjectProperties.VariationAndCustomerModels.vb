' Declares plain data shapes for product variations, price rules, customers and customer roles,
' all nested in the partial StoreObjectProperties class and made only of auto-properties with no
' logic. The variation types group create, update and delete lists for one product, and the image
' variants pair a variation id with image properties alone. The customer types nest billing and
' shipping addresses and a list of metadata entries. The role types carry either two lists or a
' single user and role pair.
Namespace BOL
Partial Public Class StoreObjectProperties
    Partial Public Class ProductVariationPropertiesBatch
        ''' <summary>
        ''' Ids of variations to remove in a batch.
        ''' </summary>
        Public Property delete As List(Of Integer)
    End Class

    ''' <summary>
    ''' Bundles every create, update and delete list for one product, which is identified by both
    ''' IdWp and Idkala.
    ''' </summary>
    Public Class ProductVariation
        Public Property IdWp As Integer
        Public Property Idkala As Integer

        Public Property VariationCreate As List(Of ProductVariationPropertiesCreate)

        Public Property VariationUpdate As List(Of ProductVariationPropertiesUpdate)

        ''' <summary>
        ''' Has the same type as the batch delete list, so it can be assigned straight across.
        ''' </summary>
        Public Property VariationDelete As List(Of Integer)

        Public Property Type As Boolean
    End Class

    ''' <summary>
    ''' Update entry that changes only the image of the variation with this id.
    ''' </summary>
    Public Class ProductVariationPropertiesUpdateImage
        Public Property id As Integer

        Public Property image As ProductVariationImageProperties
    End Class

    ''' <summary>
    ''' Like ProductVariation but with no create or delete lists, and its updates carry images only.
    ''' </summary>
    Public Class ProductVariationImage
        Public Property IdWp As Integer

        Public Property VariationUpdate As List(Of ProductVariationPropertiesUpdateImage)
    End Class

    ''' <summary>
    ''' Create entries keep the full create shape, while update entries use the image-only form.
    ''' </summary>
    Public Class ProductVariationPropertiesBatchImage
        Public Property create As List(Of ProductVariationPropertiesCreate)
        Public Property update As List(Of ProductVariationPropertiesUpdateImage)
        Public Property delete As List(Of Integer)
    End Class

    ''' <summary>
    ''' All four rule fields are strings, so a numeric rule_value must be parsed by the consumer.
    ''' </summary>
    Public Class ProductPriceRole
        Public Property rule_name As String
        Public Property rule_role As String
        Public Property rule_type As String
        Public Property rule_value As String
    End Class
    Public Class CustomerProperties
        Public Property id As Integer
        ''' <summary>
        ''' Nullable, so an absent date stays Nothing rather than becoming Date.MinValue.
        ''' </summary>
        Public Property date_created As Date?
        Public Property date_created_gmt As Date?
        Public Property date_modified As Date?
        Public Property date_modified_gmt As Date?
        Public Property email As String
        Public Property first_name As String
        Public Property last_name As String
        Public Property role As String
        Public Property username As String
        Public Property password As String
        Public Property billing As CustomerBillingProperties
        Public Property shipping As CustomerShippingProperties
        ''' <summary>
        ''' Not nullable, so it reads False unless it is set.
        ''' </summary>
        Public Property is_paying_customer As Boolean

        Public Property avatar_url As String

        Public Property meta_data As List(Of CustomerMetaDataProperties)
    End Class
    Public Class CustomerBillingProperties
        Public Property first_name As String
        Public Property last_name As String
        Public Property company As String

        Public Property address_1 As String
        Public Property address_2 As String

        Public Property city As String
        Public Property state As String
        Public Property postcode As String
        Public Property country As String


        Public Property email As String
        Public Property phone As String
    End Class
    ''' <summary>
    ''' Same fields as billing, without email and phone.
    ''' </summary>
    Public Class CustomerShippingProperties
        Public Property first_name As String
        Public Property last_name As String
        Public Property company As String

        Public Property address_1 As String
        Public Property address_2 As String

        Public Property city As String
        Public Property state As String
        Public Property postcode As String
        Public Property country As String
    End Class
    Public Class CustomerMetaDataProperties
        Public Property id As Integer
        Public Property key As String

        ''' <summary>
        ''' Typed Object, so it may hold a string, a number or a nested value, and readers must
        ''' check the runtime type.
        ''' </summary>
        Public Property value As Object
    End Class
    Public Class CustomerRoles
        Public Property tag As String
        Public Property name As Object
    End Class


    ''' <summary>
    ''' Carries user ids and roles as two separate lists, and this type neither pairs their entries
    ''' nor checks their lengths.
    ''' </summary>
    Public Class CustomersRolesUpdate
        Public Property userId As List(Of String)
        Public Property role As List(Of String)

    End Class
    ''' <summary>
    ''' UserId is a String here, while CustomerProperties.id is an Integer, so a conversion is
    ''' needed between them.
    ''' </summary>
    Public Class CustomerRolesUpdate
        Public Property UserId As String
        Public Property role As String

    End Class


End Class
End Namespace
