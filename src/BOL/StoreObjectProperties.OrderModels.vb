Namespace BOL
Partial Public Class StoreObjectProperties
    '/// <summary>
    '/// Orders
    '/// Order Schema
    '/// </summary>
    Public Class OrderProperties
        '/// <summary>
        '/// Unique identifier for the resource.
        '/// read-only
        '/// </summary>
        Public Property id As Integer

        '/// <summary>
        '/// Parent order ID.
        '/// </summary>
        Public Property parent_id As Integer
        '/// <summary>
        '/// Order number.
        '/// read-only
        '/// </summary>
        Public Property number As String
        '/// <summary>
        '/// Order key.
        '/// read-only
        '/// </summary>
        Public Property order_key As String
        '/// <summary>
        '/// Shows where the order was created.
        '/// read-only
        '/// </summary>
        Public Property created_via As String
        '/// <summary>
        '/// Version of WooCommerce which last updated the order.
        '/// read-only
        '/// </summary>
        Public Property version As String
        '/// <summary>
        '/// Order status.
        '/// options: processing, completed
        '/// default: ""
        '/// </summary>
        Public Property status As String
        '/// <summary>
        '/// Currency the order was created with, in ISO format.
        '/// read-only
        '/// default: USD
        '/// </summary>
        Public Property currency As String

        '/// <summary>
        '/// The date the order was created, in the site?}s timezone.
        '/// </summary>
        Public Property date_created As Nullable(Of DateTime)
        '/// <summary>
        '/// The date the order was created, as GMT.
        '/// read-only
        '/// </summary>
        Public Property date_created_gmt As Nullable(Of DateTime)

        '/// <summary>
        '/// The date the order was last modified, in the site?}s timezone.
        '/// read-only
        '/// </summary>
        Public Property date_modified As Nullable(Of DateTime)
        '/// <summary>
        '/// The date the order was last modified, as GMT.
        '/// read-only
        '/// </summary>
        Public Property date_modified_gmt As Nullable(Of DateTime)

        '/// <summary>
        '/// Total discount amount for the order.
        '/// read-only
        '/// default: 0.00
        '/// </summary>
        Public Property discount_total As String
        '/// <summary>
        '/// Total discount tax amount for the order.
        '/// read-only
        '/// default: 0.00
        '/// </summary>
        Public Property discount_tax As String
        '/// <summary>
        '/// Total shipping amount for the order.
        '/// default: 0.00
        '/// </summary>
        Public Property shipping_total As String
        '/// <summary>
        '/// Total shipping tax amount for the order.
        '/// default: 0.00
        '/// </summary>
        Public Property shipping_tax As String
        '/// <summary>
        '/// Sum of line item taxes only.
        '/// default: 0.00
        '/// </summary>
        Public Property cart_tax As String
        '/// <summary>
        '/// Grand total.
        '/// default: 0.00
        '/// </summary>
        Public Property total As String
        '/// <summary>
        '/// Sum of all taxes.
        '/// default: 0.00
        '/// </summary>
        Public Property total_tax As String
        '/// <summary>
        '/// True the prices included tax during checkout.
        '/// </summary>
        Public Property prices_include_tax As Boolean
        '/// <summary>
        '/// User ID who owns the order. 0 for guests.
        '/// default: 0
        '/// </summary>
        Public Property customer_id As Integer
        '/// <summary>
        '/// User IP address.
        '/// read-only
        '/// </summary>
        Public Property customer_ip_address As String
        '/// <summary>
        '/// User agent of the customer.
        '/// read-only
        '/// </summary>
        Public Property customer_user_agent As String
        '/// <summary>
        '/// Note left by customer during checkout.
        '/// </summary>
        Public Property customer_note As String

        '/// <summary>
        '/// Billing address.
        '/// </summary>
        Public Property billing As OrderBillingProperties
        '/// <summary>
        '/// Shipping address.
        '/// </summary>
        Public Property shipping As OrderShippingProperties
        '/// <summary>
        '/// Payment method ID.
        '/// </summary>
        Public Property payment_method As String
        '/// <summary>
        '/// Payment method title.
        '/// </summary>
        Public Property payment_method_title As String
        '/// <summary>
        '/// Unique transaction ID.
        '/// </summary>
        Public Property transaction_id As String
        '/// <summary>
        '/// The date the order was paid, in the site?}s timezone.
        '/// </summary>
        Public Property date_paid As Nullable(Of DateTime)
        '/// <summary>
        '/// The date the order was paid, as GMT.
        '/// read-only
        '/// </summary>
        Public Property date_paid_gmt As Nullable(Of DateTime)
        '/// <summary>
        '/// The date the order was completed, in the site?}s timezone.
        '/// read-only
        '/// </summary>
        Public Property date_completed As Nullable(Of DateTime)
        '/// <summary>
        '/// The date the order was completed, as GMT.
        '/// read-only
        '/// </summary>
        Public Property date_completed_gmt As Nullable(Of DateTime)
        '/// <summary>
        '/// MD5 hash of cart items to ensure orders are not modified.
        '/// read-only
        '/// </summary>
        Public Property cart_hash As String
        '/// <summary>
        '/// Meta data.
        '/// </summary>
        Public Property meta_data As List(Of OrderMetaDataProperties)
        '/// <summary>
        '/// Line items data.
        '/// </summary>
        Public Property line_items As List(Of OrderLineItemsProperties)

        '/// <summary>
        '/// Tax rows data.
        '/// </summary>
        Public Property tax_lines As New List(Of OrderTaxesProperties)
        '/// <summary>
        '/// Shipping rows data.
        '/// </summary>
        Public Property shipping_lines As List(Of OrderShippinglinesProperties)
        '/// <summary>
        '/// Fee rows data.
        '/// </summary>
        Public Property fee_lines As List(Of OrderFeelinesProperties)
        '/// <summary>
        '/// Coupons line rows data.
        '/// </summary>
        Public Property coupon_lines As List(Of OrderCouponlinesProperties)
        '/// <summary>
        '/// List of refunds.
        '/// read-only
        '/// </summary>
        Public Property refunds As List(Of OrderRefundsProperties)

        '/// <summary>
        '/// Define if the order is paid. It will set the status to processing and reduce stock items. Default is false.
        '/// write-only
        '/// default: false
        '/// </summary>
        Public Property set_paid As Boolean
    End Class
    ''' <summary>
    ''' Billing address of an order. It carries email and phone, which the shipping address does not
    ''' have. Every field is a plain String with no checks, and any field that was never set stays
    ''' Nothing. State may hold either an ISO code or a full name, so comparing states needs both
    ''' forms in mind.
    ''' </summary>
    Public Class OrderBillingProperties
        '/// <summary>
        '/// First name.
        '/// </summary>
        Public Property first_name As String
        '/// <summary>
        '/// Last name.
        '/// </summary>
        Public Property last_name As String
        '/// <summary>
        '/// Company name.
        '/// </summary>
        Public Property company As String
        '/// <summary>
        '/// Address line 1
        '/// </summary>
        Public Property address_1 As String
        '/// <summary>
        '/// Address line 2
        '/// </summary>
        Public Property address_2 As String
        '/// <summary>
        '/// City name.
        '/// </summary>
        Public Property city As String
        '/// <summary>
        '/// ISO code or name of the state, province or district.
        '/// </summary>
        Public Property state As String
        '/// <summary>
        '/// Postal code.
        '/// </summary>
        Public Property postcode As String
        '/// <summary>
        '/// ISO code of the country.
        '/// </summary>
        Public Property country As String
        '/// <summary>
        '/// Email address.
        '/// </summary>
        Public Property email As String
        '/// <summary>
        '/// Phone number.
        '/// </summary>
        Public Property phone As String
    End Class
    ''' <summary>
    ''' Shipping address of an order. It has the same address fields as the billing class but no
    ''' email or phone. The two classes share no base type. Copying billing into shipping therefore
    ''' means assigning each field by hand, and the email and phone are dropped.
    ''' </summary>
    Public Class OrderShippingProperties
        '/// <summary>
        '/// First name.
        '/// </summary>
        Public Property first_name As String
        '/// <summary>
        '/// Last name.
        '/// </summary>
        Public Property last_name As String
        '/// <summary>
        '/// Company name.
        '/// </summary>
        Public Property company As String
        '/// <summary>
        '/// Address line 1
        '/// </summary>
        Public Property address_1 As String
        '/// <summary>
        '/// Address line 2
        '/// </summary>
        Public Property address_2 As String
        '/// <summary>
        '/// City name.
        '/// </summary>
        Public Property city As String
        '/// <summary>
        '/// ISO code or name of the state, province or district.
        '/// </summary>
        Public Property state As String
        '/// <summary>
        '/// Postal code.
        '/// </summary>
        Public Property postcode As String
        '/// <summary>
        '/// ISO code of the country.
        '/// </summary>
        Public Property country As String
    End Class
    ''' <summary>
    ''' One key and value pair attached to an order, and also used for the meta_data list of a line
    ''' item. The value is typed as Object, so it can hold a string, a number or a nested structure.
    ''' Callers must test its runtime type before casting it. Nothing here keeps keys unique, so a
    ''' list may hold the same key twice, and a lookup by key should decide which entry wins. When
    ''' id is not set it stays at the Integer default of 0.
    ''' </summary>
    Public Class OrderMetaDataProperties
        '/// <summary>
        '/// Meta ID.
        '/// </summary>
        Public Property id As Integer
        '/// <summary>
        '/// Meta key.
        '/// </summary>
        Public Property key As String
        '/// <summary>
        '/// Meta value.
        '/// </summary>
        Public Property value As Object
    End Class
    Partial Public Class OrderLineItemsProperties
        ''' <summary>
        ''' Sets up collection members so a line item built in code has usable lists from the start.
        ''' Item ID, like the other Integer ids, reads 0 until it is assigned.
        ''' </summary>
        Public Sub New()
            ' A new line item starts with an empty meta_data list rather than Nothing, so entries
            ' can be added straight away without a null check. On OrderProperties this does not
            ' hold: only tax_lines is created with New, while meta_data, line_items,
            ' shipping_lines, fee_lines, coupon_lines and refunds stay Nothing until something
            ' assigns them. Code that walks those lists has to check for Nothing first.
            meta_data = New List(Of OrderMetaDataProperties)()
        End Sub

        '/// <summary>
        '/// Item ID.
        '/// </summary>
        Public Property id As Integer
    End Class

End Class
End Namespace
