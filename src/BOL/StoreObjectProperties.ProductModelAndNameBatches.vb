Namespace BOL
Partial Public Class StoreObjectProperties

    Partial Public Class Product

        ''' <summary>
        ''' Product status (post status).
        ''' Options: draft, pending, private and publish.
        ''' Default: publish
        ''' </summary>
        Public Property status As String

        ''' <summary>
        ''' Featured product. Default is false.
        ''' </summary>
        Public Property featured As Boolean?

        ''' <summary>
        ''' Catalog visibility. Options: visible, catalog, search and hidden. 
        ''' Default: visible
        ''' </summary>
        Public Property catalog_visibility As String

        ''' <summary>
        ''' Product description.
        ''' </summary>
        Public Property description As String

        ''' <summary>
        ''' Product short description.
        ''' </summary>
        Public Property short_description As String

        ''' <summary>
        ''' Unique identifier.
        ''' </summary>
        Public Property sku As String

        ''' <summary>
        ''' Current product price.
        ''' </summary>
        Public Property price As String

        ''' <summary>
        ''' Product regular price.
        ''' </summary>
        Public Property regular_price As String

        ''' <summary>
        ''' Product sale price.
        ''' </summary>
        Public Property sale_price As String

        ''' <summary>
        ''' Start date of sale price, in the site's timezone.
        ''' </summary>
        Public Property date_on_sale_from As Date?

        ''' <summary>
        ''' Start date of sale price, as GMT.
        ''' </summary>
        Public Property date_on_sale_from_gmt As Date?

        ''' <summary>
        ''' End date of sale price, in the site's timezone.
        ''' </summary>
        Public Property date_on_sale_to As Date?

        ''' <summary>
        ''' End date of sale price, as GMT.
        ''' </summary>
        Public Property date_on_sale_to_gmt As Date?

        ''' <summary>
        ''' Price formatted in HTML.
        ''' </summary>
        Public Property price_html As String

        ''' <summary>
        ''' Shows if the product is on sale.
        ''' </summary>
        Public Property on_sale As Boolean?

        ''' <summary>
        ''' Shows if the product can be bought.
        ''' </summary>
        Public Property purchasable As Boolean?

        ''' <summary>
        ''' Amount of sales.
        ''' </summary>
        Public Property total_sales As Integer?

        ''' <summary>
        ''' If the product is virtual. Default is false.
        ''' </summary>
        Public Property [virtual] As Boolean?

        ''' <summary>
        ''' If the product is downloadable.
        ''' </summary>
        Public Property downloadable As Boolean?

        ''' <summary>
        ''' List of downloads.
        ''' </summary>
        Public Property downloads As List(Of Downloads)

        ''' <summary>
        ''' Number of times downloadable files can be downloaded after purchase.
        ''' </summary>
        Public Property download_limit As Integer?

        ''' <summary>
        ''' Number of days until access to downloadable files expires.
        ''' </summary>
        Public Property download_expiry As Integer?

        ''' <summary>
        ''' Product external URL. Only for external products.
        ''' </summary>
        Public Property external_url As String

        ''' <summary>
        ''' Product external button text. Only for external products.
        ''' </summary>
        Public Property button_text As String

        ''' <summary>
        ''' Tax status.
        ''' Options: taxable, shipping and none.
        ''' Default is taxable.
        ''' </summary>
        Public Property tax_status As String

        ''' <summary>
        ''' Tax class.
        ''' </summary>
        Public Property tax_class As String

        ''' <summary>
        ''' Stock management at product level.
        ''' </summary>
        Public Property manage_stock As Boolean?

        ''' <summary>
        ''' Stock quantity.
        ''' </summary>
        Public Property stock_quantity As Integer?

        ''' <summary>
        ''' Controls the stock status of the product.
        ''' Options: instock, outofstock, onbackorder.
        ''' Default is instock.
        ''' </summary>
        Public Property stock_status As String

        ''' <summary>
        ''' Controls the backorders status of the product.
        ''' Options: no, notify and yes.
        ''' Default is no.
        ''' </summary>
        Public Property backorders As String

        ''' <summary>
        ''' Shows if backorders are allowed.
        ''' </summary>
        Public Property backorders_allowed As Boolean?

        ''' <summary>
        ''' Shows if the product is on backordered.
        ''' </summary>
        Public Property backordered As Boolean?

        ''' <summary>
        ''' Allow one item to be bought in a single order. Default is false.
        ''' </summary>
        Public Property sold_individually As Boolean?

        ''' <summary>
        ''' Product weight.
        ''' </summary>
        Public Property weight As String

        ''' <summary>
        ''' Product dimensions.
        ''' </summary>
        Public Property dimensions As Dimensions

        ''' <summary>
        ''' Shows if the product need to be shipped.
        ''' </summary>
        Public Property shipping_required As Boolean?

        ''' <summary>
        ''' Shows whether or not the product shipping is taxable.
        ''' </summary>
        Public Property shipping_taxable As Boolean?

        ''' <summary>
        ''' Shipping class slug.
        ''' </summary>
        Public Property shipping_class As String

        ''' <summary>
        ''' Shipping class ID.
        ''' </summary>
        Public Property shipping_class_id As Integer?

        ''' <summary>
        ''' Allow reviews. Default is true
        ''' </summary>
        Public Property reviews_allowed As Boolean?

        ''' <summary>
        ''' Reviews average rating.
        ''' </summary>
        Public Property average_rating As String

        ''' <summary>
        ''' Amount of reviews that the product have.
        ''' </summary>
        Public Property rating_count As Integer?

        ''' <summary>
        ''' List of related products IDs.
        ''' </summary>
        Public Property related_ids As List(Of Integer)

        ''' <summary>
        ''' List of up-sell products IDs.
        ''' </summary>
        Public Property upsell_ids As List(Of Integer)

        ''' <summary>
        ''' List of cross-sell products IDs.
        ''' </summary>
        Public Property cross_sell_ids As List(Of Integer)

        ''' <summary>
        ''' Product parent ID.
        ''' </summary>
        Public Property parent_id As Integer?

        ''' <summary>
        ''' Optional note to send the customer after purchase.
        ''' </summary>
        Public Property purchase_note As String

        ''' <summary>
        ''' List of categories.
        ''' </summary>
        Public Property categories As List(Of Categories)

        ''' <summary>
        ''' List of tags.
        ''' </summary>
        Public Property tags As List(Of Tags)

        ''' <summary>
        ''' List of images.
        ''' </summary>
        Public Property images As List(Of Images)

        ''' <summary>
        ''' List of attributes.
        ''' </summary>
        Public Property attributes As List(Of Attributes)

        ''' <summary>
        ''' Defaults variation attributes.
        ''' </summary>
        Public Property default_attributes As List(Of Defaultattributes)

        ''' <summary>
        ''' List of variations IDs.
        ''' </summary>
        Public Property variations As List(Of Integer)

        ''' <summary>
        ''' List of grouped products IDs.
        ''' </summary>
        Public Property grouped_products As List(Of Integer)

        ''' <summary>
        ''' Menu order, used to custom sort products.
        ''' </summary>
        Public Property menu_order As Integer?

        ''' <summary>
        ''' Meta data.
        ''' </summary>
        Public Property meta_data As List(Of Metadata)

    End Class

    ''' <summary>
    ''' Length, width and height are kept as text, like the product weight. Any arithmetic on them
    ''' needs a parse first, and an empty or missing value stays Nothing rather than becoming zero.
    ''' </summary>
    Public Class Dimensions

        ''' <summary>
        ''' Product length.
        ''' </summary>
        Public Property length As String

        ''' <summary>
        ''' Product width.
        ''' </summary>
        Public Property width As String

        ''' <summary>
        ''' Product height.
        ''' </summary>
        Public Property height As String

    End Class

    ''' <summary>
    ''' Product categories
    ''' </summary>
    Public Class Categories

        ''' <summary>
        ''' Category ID.
        ''' </summary>
        Public Property id As String

        ''' <summary>
        ''' Category name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' Category slug.
        ''' </summary>
        Public Property slug As String

    End Class

    ''' <summary>
    ''' Product tags.
    ''' </summary>
    Public Class Tags

        ''' <summary>
        ''' Tag ID.
        ''' </summary>
        Public Property id As String

    End Class

#Region "Product image properties"

    ''' <summary>
    ''' Unlike the product's fields, id is a plain Integer, so an image that never had an id set
    ''' still reads as 0. The date fields are nullable, so an absent date stays Nothing instead of
    ''' becoming DateTime.MinValue.
    ''' </summary>
    Public Class Images

        ''' <summary>
        ''' Image ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' The date the image was created, in the site's timezone.
        ''' </summary>
        Public Property date_created As Nullable(Of DateTime)

        ''' <summary>
        ''' The date the image was created, as GMT.
        ''' </summary>
        Public Property date_created_gmt As Nullable(Of DateTime)

        ''' <summary>
        ''' The date the image was last modified, in the site's timezone.
        ''' </summary>
        Public Property date_modified As Nullable(Of DateTime)

        ''' <summary>
        ''' The date the image was last modified, as GMT.
        ''' </summary>
        Public Property date_modified_gmt As Nullable(Of DateTime)

        ''' <summary>
        ''' Image URL.
        ''' </summary>
        Public Property src As String

        ''' <summary>
        ''' Image name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' Image alternative text.
        ''' </summary>
        Public Property alt As String

    End Class

#End Region

#Region "Product attributes properties"

    ''' <summary>
    ''' Id, position, visible and variation are plain value types. An attribute built without
    ''' setting them carries id 0, position 0 and False for both flags, and these cannot be told
    ''' apart from values set on purpose. Options stays Nothing until a list is assigned.
    ''' </summary>
    Public Class Attributes

        ''' <summary>
        ''' Attribute ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' Attribute name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' Attribute position.
        ''' </summary>
        Public Property position As Integer

        ''' <summary>
        ''' Define if the attribute is visible on the "Additional information" tab in the product's page.
        ''' </summary>
        Public Property visible As Boolean

        ''' <summary>
        ''' Define if the attribute can be used as variation.
        ''' </summary>
        Public Property variation As Boolean

        ''' <summary>
        ''' List of available term names of the attribute.
        ''' </summary>
        Public Property options As List(Of String)

    End Class

#End Region

#Region "Product meta data properties"

    ''' <summary>
    ''' Value is typed as Object so that a meta entry can hold a string, a number, a list or a
    ''' nested structure. Code reading it must check the runtime type before casting.
    ''' </summary>
    Public Class Metadata

        ''' <summary>
        ''' Meta ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' Meta key.
        ''' </summary>
        Public Property key As String

        ''' <summary>
        ''' Meta value.
        ''' </summary>
        Public Property value As Object

    End Class

#End Region

#Region "Product downloads properties"

    ''' <summary>
    ''' Id is a plain Integer and defaults to 0 when not set. The brackets around file keep the
    ''' member name exactly as written, so it matches the field name.
    ''' </summary>
    Public Class Downloads

        ''' <summary>
        ''' File ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' File name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' File URL.
        ''' </summary>
        Public Property [file] As String

    End Class

#End Region

    ''' <summary>
    ''' One entry names an attribute by id and name and picks one term for it. Option holds that
    ''' term's name, not an index into the attribute's options. The brackets around option are
    ''' needed because Option is a Visual Basic keyword.
    ''' </summary>
    Public Class Defaultattributes

        ''' <summary>
        ''' Attribute ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' Attribute name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' Selected attribute term name.
        ''' </summary>
        Public Property [option] As String

    End Class

    ''' <summary>
    ''' Only an id and a new name are carried, so a category can be renamed without resending its
    ''' other fields.
    ''' </summary>
    Public Class CategoryBatchUpdateName


        ''' <summary>
        ''' A plain Integer, so an entry whose id was never set reads as 0 rather than Nothing.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' The name to apply to the category with this id.
        ''' </summary>
        Public Property name As String
    End Class

    ''' <summary>
    ''' Groups create, update and delete lists for a single batch call. Each list stays Nothing
    ''' until assigned, and any of them may be left unset.
    ''' </summary>
    Public Class CategoryBatchName


        ''' <summary>
        ''' Entries use the CategoryBatchCreate shape.
        ''' </summary>
        Public Property create As List(Of CategoryBatchCreate)

        ''' <summary>
        ''' Entries here use the id-and-name shape, unlike the create and delete lists.
        ''' </summary>
        Public Property update As List(Of CategoryBatchUpdateName)

        ''' <summary>
        ''' Delete entries reuse the CategoryBatchCreate shape rather than a bare list of ids. The
        ''' brackets keep the member name exactly as written.
        ''' </summary>
        Public Property [delete] As List(Of CategoryBatchCreate)
    End Class

    Partial Public Class ProductBatchUpdateName

        ''' <summary>
        ''' Item ID.
        ''' </summary>
        Public Property id As Integer

        ''' <summary>
        ''' Item name.
        ''' </summary>
        Public Property name As String

        ''' <summary>
        ''' Product description.
        ''' </summary>
        Public Property description As String

        ''' <summary>
        ''' Product short description.
        ''' </summary>
        Public Property short_description As String

        ''' <summary>
        ''' List of attributes.
        ''' </summary>
        Public Property attributes As New List(Of Attributes)

        ''' <summary>
        ''' Defaults variation attributes.
        ''' </summary>
        Public Property default_attributes As New List(Of Defaultattributes)

        ''' <summary>
        ''' Product type.
        ''' Options: simple, grouped, external and variable.
        ''' Default is simple.
        ''' </summary>
        Public Property type As String
    End Class

End Class
End Namespace
