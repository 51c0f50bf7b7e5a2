''' <summary>
''' Holds every field of one item listing template as private backing values behind public
''' read/write properties that only store and return them. Form2 deserializes each .xtp file into
''' one instance with XmlSerializer and files it under TemplateName. It copies the properties into
''' Form1's controls when that name is double-clicked. XmlSerializer maps public properties to XML
''' elements by name and type, so the property list here defines the file format. The class relies
''' on its implicit public parameterless constructor, which XmlSerializer needs to create instances.
''' </summary>
Public Class Template
#Region "Declarations"
    ''' <summary>
    ''' These are private backing fields, one per property. XmlSerializer reads and writes only the
    ''' public properties, so these field names never appear in template files and can be renamed
    ''' without affecting them.
    ''' </summary>
    Private aproductname As String
    Private acategory As String
    Private adescription As String

    ''' <summary>
    ''' Booleans start as False, so a file that lacks one of these elements leaves the matching
    ''' Form1 check box cleared when applied.
    ''' </summary>
    Private ahistoric As Boolean
    Private amap As Boolean
    Private awebsiteenabled As Boolean
    Private awebsiteprice As String
    Private awebsitecategory As String

    Private aebaytitle As String
    Private aebayprice As String
    Private aebaycategory As String
    Private aebaystorecategory As String
    Private aebaydescription As String
    Private aebaycondition As String
    Private aebayconditiondescription As String
    Private aebayshippingpolicy As String
    Private aebayenabled As Boolean

    Private abrand As String
    Private ainstrument As String
    Private amodel As String
    Private atype As String
    Private akey As String
    Private abodymaterial As String
    Private aheadjointmaterial As String
    Private abellmaterial As String
    Private afinish As String
    Private afinishmaterial As String
    Private aexperiencelevel As String
    Private asetincludes As String
    Private aforinstrument As String

    Private areverbcategory As String
    Private areverbcondition As String
    Private areverbenabled As Boolean
    Private areverbmake As String
    Private areverbmodel As String
    Private areverbprice As String
    Private areverbfinish As String
    Private areverbtitle As String
    Private areverbshippingpolicy As String

    Private atemplatename As String

    Private aLastModified As Date
#End Region
#Region "Properties"
    ''' <summary>
    ''' Form2 copies this into Form1.txtName. Like every property here, it accepts any value,
    ''' including Nothing, without checks.
    ''' </summary>
    Property ProductName() As String
        Get
            Return aproductname
        End Get
        Set(ByVal value As String)
            aproductname = value
        End Set
    End Property
    Property Category() As String
        Get
            Return acategory
        End Get
        Set(ByVal value As String)
            acategory = value
        End Set
    End Property
    ''' <summary>
    ''' Holds HTML, which Form2 assigns to the editor's BodyHTML. XmlSerializer escapes its markup
    ''' as element text rather than nesting it as XML.
    ''' </summary>
    Property Description() As String
        Get
            Return adescription
        End Get
        Set(ByVal value As String)
            adescription = value
        End Set
    End Property

    ''' <summary>
    ''' Boolean properties are written to the file as true or false.
    ''' </summary>
    Property Historic() As Boolean
        Get
            Return ahistoric
        End Get
        Set(ByVal value As Boolean)
            ahistoric = value
        End Set
    End Property
    Property MAP() As Boolean
        Get
            Return amap
        End Get
        Set(ByVal value As Boolean)
            amap = value
        End Set
    End Property
    Property WebsiteEnabled() As Boolean
        Get
            Return awebsiteenabled
        End Get
        Set(ByVal value As Boolean)
            awebsiteenabled = value
        End Set
    End Property
    ''' <summary>
    ''' Prices are kept as text, so no number format or range is enforced; whatever the file holds
    ''' reaches the price boxes unchanged.
    ''' </summary>
    Property WebsitePrice() As String
        Get
            Return awebsiteprice
        End Get
        Set(ByVal value As String)
            awebsiteprice = value
        End Set
    End Property
    ''' <summary>
    ''' Declared As Object over a String field, so the setter converts its value to String by late
    ''' binding. An object with no string conversion fails on assignment, and the getter returns
    ''' that string.
    ''' </summary>
    Public Property WebsiteCategory() As Object
        Get
            Return awebsitecategory
        End Get
        Set(ByVal value As Object)
            awebsitecategory = value
        End Set
    End Property
    Property EbayTitle() As String
        Get
            Return aebaytitle
        End Get
        Set(ByVal value As String)
            aebaytitle = value
        End Set
    End Property
    Property EbayPrice() As String
        Get
            Return aebayprice
        End Get
        Set(ByVal value As String)
            aebayprice = value
        End Set
    End Property
    Property EbayCategory() As String
        Get
            Return aebaycategory
        End Get
        Set(ByVal value As String)
            aebaycategory = value
        End Set
    End Property
    Property EbayStoreCategory() As String
        Get
            Return aebaystorecategory
        End Get
        Set(ByVal value As String)
            aebaystorecategory = value
        End Set
    End Property
    Property EbayDescription() As String
        Get
            Return aebaydescription
        End Get
        Set(ByVal value As String)
            aebaydescription = value
        End Set
    End Property
    ''' <summary>
    ''' This has the same Object-over-String shape as WebsiteCategory. Form2 sets Form1's condition
    ''' box from it inside a Try, so a failure there is ignored.
    ''' </summary>
    Property EbayCondition() As Object
        Get
            Return aebaycondition
        End Get
        Set(ByVal value As Object)
            aebaycondition = value
        End Set
    End Property
    Property EbayConditionDescription() As String
        Get
            Return aebayconditiondescription
        End Get
        Set(ByVal value As String)
            aebayconditiondescription = value
        End Set
    End Property
    ''' <summary>
    ''' The property name is the XML element name. Renaming it would leave the shipping policy in
    ''' existing .xtp files unread, since XmlSerializer skips elements it does not recognize.
    ''' </summary>
    Property EbayShippingPolict() As String
        Get
            Return aebayshippingpolicy
        End Get
        Set(ByVal value As String)
            aebayshippingpolicy = value
        End Set
    End Property
    Property EbayEnabled() As Boolean
        Get
            Return aebayenabled
        End Get
        Set(ByVal value As Boolean)
            aebayenabled = value
        End Set
    End Property

    Property Brand() As String
        Get
            Return abrand
        End Get
        Set(ByVal value As String)
            abrand = value
        End Set
    End Property
    Property Instrument() As String
        Get
            Return ainstrument
        End Get
        Set(ByVal value As String)
            ainstrument = value
        End Set
    End Property
    Property Model() As String
        Get
            Return amodel
        End Get
        Set(ByVal value As String)
            amodel = value
        End Set
    End Property
    Property Type() As String
        Get
            Return atype
        End Get
        Set(ByVal value As String)
            atype = value
        End Set
    End Property
    Property Key() As String
        Get
            Return akey
        End Get
        Set(ByVal value As String)
            akey = value
        End Set
    End Property
    Property BodyMaterial() As String
        Get
            Return abodymaterial
        End Get
        Set(ByVal value As String)
            abodymaterial = value
        End Set
    End Property
    Property HeadjointMaterial() As String
        Get
            Return aheadjointmaterial
        End Get
        Set(ByVal value As String)
            aheadjointmaterial = value
        End Set
    End Property
    Property BellMaterial() As String
        Get
            Return abellmaterial
        End Get
        Set(ByVal value As String)
            abellmaterial = value
        End Set
    End Property
    Property Finish() As String
        Get
            Return afinish
        End Get
        Set(ByVal value As String)
            afinish = value
        End Set
    End Property
    Property FinishMaterial() As String
        Get
            Return afinishmaterial
        End Get
        Set(ByVal value As String)
            afinishmaterial = value
        End Set
    End Property
    Property ExperienceLevel() As String
        Get
            Return aexperiencelevel
        End Get
        Set(ByVal value As String)
            aexperiencelevel = value
        End Set
    End Property
    Property SetIncludes() As String
        Get
            Return asetincludes
        End Get
        Set(ByVal value As String)
            asetincludes = value
        End Set
    End Property
    Property ForInstrument() As String
        Get
            Return aforinstrument
        End Get
        Set(ByVal value As String)
            aforinstrument = value
        End Set
    End Property
    Property ReverbCategory() As String
        Get
            Return areverbcategory
        End Get
        Set(ByVal value As String)
            areverbcategory = value
        End Set
    End Property
    Property ReverbCondition() As String
        Get
            Return areverbcondition
        End Get
        Set(ByVal value As String)
            areverbcondition = value
        End Set
    End Property
    ''' <summary>
    ''' This String property sits over a Boolean field. The getter returns True or False as text.
    ''' The setter accepts True or False in any letter case, or a number, where nonzero means True;
    ''' any other text throws InvalidCastException.
    ''' </summary>
    Property ReverbEnabled() As String
        Get
            Return areverbenabled
        End Get
        Set(ByVal value As String)
            areverbenabled = value
        End Set
    End Property
    Property ReverbMake() As String
        Get
            Return areverbmake
        End Get
        Set(ByVal value As String)
            areverbmake = value
        End Set
    End Property
    Property ReverbModel() As String
        Get
            Return areverbmodel
        End Get
        Set(ByVal value As String)
            areverbmodel = value
        End Set
    End Property
    Property ReverbPrice() As String
        Get
            Return areverbprice
        End Get
        Set(ByVal value As String)
            areverbprice = value
        End Set
    End Property
    Property ReverbFinish() As String
        Get
            Return areverbfinish
        End Get
        Set(ByVal value As String)
            areverbfinish = value
        End Set
    End Property
    Property ReverbTitle() As String
        Get
            Return areverbtitle
        End Get
        Set(ByVal value As String)
            areverbtitle = value
        End Set
    End Property
    Property ReverbShippingPolicy() As String
        Get
            Return areverbshippingpolicy
        End Get
        Set(ByVal value As String)
            areverbshippingpolicy = value
        End Set
    End Property
    ''' <summary>
    ''' Serves as the key in Form2's ItemTemplates and as the text shown in its list box. Two files
    ''' with the same value cannot both load, and the second is reported as an error.
    ''' </summary>
    Property TemplateName() As String
        Get
            Return atemplatename
        End Get
        Set(ByVal value As String)
            atemplatename = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized as an XML dateTime. A file without this element leaves it at Date's default, the
    ''' earliest value a Date can hold.
    ''' </summary>
    Property LastModified() As Date
        Get
            Return aLastModified
        End Get
        Set(value As Date)
            aLastModified = value
        End Set
    End Property
#End Region
End Class
