' Models the detallista complement as a tree of plain classes that XmlSerializer turns into XML
' and back: the root class holds child objects and lists, and each child class holds its own
' elements and attributes in the same XML namespace. Members without an explicit name take their
' element or attribute name from the property, so renaming a property changes the XML. Nearly
' every accessor only stores and returns a value; the exceptions are the two ReferenceDate
' setters, which reformat the date text, and the rateOfChange setter, and each of these keeps a
' companion Specified flag that decides whether the value is written.
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.sat.gob.mx/detallista", _
                                           IsNullable:=False)>
Public Class detallista

    ''' <summary>
    ''' Every child object and list starts as Nothing, and the serializer omits a Nothing element,
    ''' so callers create and assign each part they want in the output and must create a list before
    ''' adding items to it.
    ''' </summary>
    Private requestForPaymentIdentificationField As detallistaRequestForPaymentIdentification
    Private specialInstructionField As List(Of detallistaSpecialInstruction)
    Private orderIdentificationField As detallistaOrderIdentification
    Private additionalInformationField As List(Of detallistaReferenceIdentification)
    Private deliveryNoteField As detallistaDeliveryNote
    Private buyerField As detallistaBuyer
    Private sellerField As detallistaSeller
    Private shipToField As detallistaShipTo
    Private invoiceCreatorField As detallistaInvoiceCreator
    Private customsField As List(Of detallistaCustoms)
    Private currencyField As List(Of detallistaCurrency)
    Private paymentTermsField As detallistaPaymentTerms
    Private shipmentDetailField As detallistaShipmentDetail
    Private allowanceChargeField As List(Of detallistaAllowanceCharge)
    Private lineItemField As List(Of detallistaLineItem)
    Private totalAmountField As detallistaTotalAmount
    Private totalAllowanceChargeField As List(Of detallistaTotalAllowanceCharge)
    ''' <summary>
    ''' type, contentVersion and documentStructureVersion start with fixed values and have no
    ''' DefaultValue attribute, so they are written as attributes on every serialization unless set
    ''' to Nothing; when reading, an input that lacks one of these attributes leaves the initial
    ''' value in place.
    ''' </summary>
    Private typeField As String = "SimpleInvoiceType"

    Private contentVersionField As String = "1.3.1"

    Private documentStructureVersionField As String = "AMC8.1"

    ''' <summary>
    ''' No initial value, so the documentStatus attribute is left out until a caller assigns one.
    ''' </summary>
    Private documentStatusField As String

    Public Property requestForPaymentIdentification() As detallistaRequestForPaymentIdentification
        Get
            Return Me.requestForPaymentIdentificationField
        End Get
        Set(ByVal value As detallistaRequestForPaymentIdentification)
            Me.requestForPaymentIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' Lists marked with XmlElement are written flat, one element per item directly under the root
    ''' with no wrapper; an empty or Nothing list writes nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("specialInstruction")> _
    Public Property specialInstruction() As List(Of detallistaSpecialInstruction)
        Get
            Return Me.specialInstructionField
        End Get
        Set(ByVal value As List(Of detallistaSpecialInstruction))
            Me.specialInstructionField = value
        End Set
    End Property

    Public Property orderIdentification() As detallistaOrderIdentification
        Get
            Return Me.orderIdentificationField
        End Get
        Set(ByVal value As detallistaOrderIdentification)
            Me.orderIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the flat lists, this one is written as a single AdditionalInformation wrapper that
    ''' holds one referenceIdentification element per item.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("referenceIdentification", IsNullable:=False)> _
    Public Property AdditionalInformation() As List(Of detallistaReferenceIdentification)
        Get
            Return Me.additionalInformationField
        End Get
        Set(ByVal value As List(Of detallistaReferenceIdentification))
            Me.additionalInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' DeliveryNote, InvoiceCreator and AdditionalInformation have no name override, so their
    ''' capitalized property names are the element names the XML uses.
    ''' </summary>
    Public Property DeliveryNote() As detallistaDeliveryNote
        Get
            Return Me.deliveryNoteField
        End Get
        Set(ByVal value As detallistaDeliveryNote)
            Me.deliveryNoteField = value
        End Set
    End Property

    Public Property buyer() As detallistaBuyer
        Get
            Return Me.buyerField
        End Get
        Set(ByVal value As detallistaBuyer)
            Me.buyerField = value
        End Set
    End Property

    Public Property seller() As detallistaSeller
        Get
            Return Me.sellerField
        End Get
        Set(ByVal value As detallistaSeller)
            Me.sellerField = value
        End Set
    End Property

    Public Property shipTo() As detallistaShipTo
        Get
            Return Me.shipToField
        End Get
        Set(ByVal value As detallistaShipTo)
            Me.shipToField = value
        End Set
    End Property

    '''<summary>
    ''' Datos de la persona que creó la factura
    ''' </summary>
    Public Property InvoiceCreator() As detallistaInvoiceCreator
        Get
            Return Me.invoiceCreatorField
        End Get
        Set(ByVal value As detallistaInvoiceCreator)
            Me.invoiceCreatorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("Customs")> _
    Public Property Customs() As List(Of detallistaCustoms)
        Get
            Return Me.customsField
        End Get
        Set(ByVal value As List(Of detallistaCustoms))
            Me.customsField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("currency")> _
    Public Property currency() As List(Of detallistaCurrency)
        Get
            Return Me.currencyField
        End Get
        Set(ByVal value As List(Of detallistaCurrency))
            Me.currencyField = value
        End Set
    End Property

    ''' <summary>
    ''' Condiciones de pago
    ''' </summary>
    Public Property paymentTerms() As detallistaPaymentTerms
        Get
            Return Me.paymentTermsField
        End Get
        Set(ByVal value As detallistaPaymentTerms)
            Me.paymentTermsField = value
        End Set
    End Property

    Public Property shipmentDetail() As detallistaShipmentDetail
        Get
            Return Me.shipmentDetailField
        End Get
        Set(ByVal value As detallistaShipmentDetail)
            Me.shipmentDetailField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("allowanceCharge")> _
    Public Property allowanceCharge() As List(Of detallistaAllowanceCharge)
        Get
            Return Me.allowanceChargeField
        End Get
        Set(ByVal value As List(Of detallistaAllowanceCharge))
            Me.allowanceChargeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("lineItem")> _
    Public Property lineItem() As List(Of detallistaLineItem)
        Get
            Return Me.lineItemField
        End Get
        Set(ByVal value As List(Of detallistaLineItem))
            Me.lineItemField = value
        End Set
    End Property

    Public Property totalAmount() As detallistaTotalAmount
        Get
            Return Me.totalAmountField
        End Get
        Set(ByVal value As detallistaTotalAmount)
            Me.totalAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' Repeated flat like the other XmlElement lists; its explicit name matches the property name,
    ''' so the element name stays fixed even if the property is renamed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("TotalAllowanceCharge")> _
    Public Property TotalAllowanceCharge() As List(Of detallistaTotalAllowanceCharge)
        Get
            Return Me.totalAllowanceChargeField
        End Get
        Set(ByVal value As List(Of detallistaTotalAllowanceCharge))
            Me.totalAllowanceChargeField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute of the root element, together with contentVersion,
    ''' documentStructureVersion and documentStatus.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property contentVersion() As String
        Get
            Return Me.contentVersionField
        End Get
        Set(ByVal value As String)
            Me.contentVersionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property documentStructureVersion() As String
        Get
            Return Me.documentStructureVersionField
        End Get
        Set(ByVal value As String)
            Me.documentStructureVersionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property documentStatus() As String
        Get
            Return Me.documentStatusField
        End Get
        Set(ByVal value As String)
            Me.documentStatusField = value
        End Set
    End Property
End Class

''' <summary>
''' One special instruction: a code attribute plus any number of text elements, with an ID kept only
''' in memory.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaSpecialInstruction
 
    Private textField As List(Of String)

    Private codeField As String

    ''' <summary>
    ''' Backs an XmlIgnore property, so it is neither written nor read; after a round trip through
    ''' XML it is back to 0.
    ''' </summary>
    Private _ID As Integer = 0

    <Xml.Serialization.XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property

    ''' <summary>
    ''' Each string becomes its own text element in list order; a Nothing list writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("text")> _
    Public Property Text() As List(Of String)
        Get
            Return Me.textField
        End Get
        Set(ByVal value As List(Of String))
            Me.textField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property code() As String
        Get
            Return Me.codeField
        End Get
        Set(ByVal value As String)
            Me.codeField = value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a flat list of referenceIdentification elements with an optional ReferenceDate whose
''' setter normalizes the date and drives ReferenceDateSpecified.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaOrderIdentification

    Private referenceIdentificationField As List(Of detallistaOrderIdentificationReferenceIdentification)
    Private referenceDateField As String

    <System.Xml.Serialization.XmlElementAttribute("referenceIdentification")> _
    Public Property referenceIdentification() As List(Of detallistaOrderIdentificationReferenceIdentification)
        Get
            Return Me.referenceIdentificationField
        End Get
        Set(ByVal value As List(Of detallistaOrderIdentificationReferenceIdentification))
            Me.referenceIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' Non-empty input goes through CDate2 and then Utilities.Date2Str with the yyyy-MM-dd pattern,
    ''' and whatever that returns is stored, so a date given in another layout is kept in
    ''' year-month-day form. Nothing compares equal to an empty string under the &lt;&gt; operator,
    ''' so both store an empty value and clear the flag. The serializer also reads the element
    ''' through this setter, so incoming dates are reformatted as well.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="string")> _
    Public Property ReferenceDate() As String
        Get
            Return Me.referenceDateField
        End Get
        Set(ByVal value As String)
            If value <> "" Then
                Me.referenceDateField = Utilities.Date2Str(CDate2(value), "yyyy-MM-dd")
                Me.ReferenceDateSpecified = True
            Else
                Me.referenceDateField = ""
                Me.ReferenceDateSpecified = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the XmlSerializer Specified convention: while it is False the ReferenceDate element
    ''' is left out. The setter keeps it in step with the date, but it is publicly settable, so
    ''' setting it directly can hide a stored date or write an empty element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ReferenceDateSpecified() As Boolean
End Class


''' <summary>
''' Same date handling as detallistaOrderIdentification: non-empty ReferenceDate input is
''' reformatted to yyyy-MM-dd and marked as specified, while empty input clears both;
''' referenceIdentification here is a flat list of plain strings.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaDeliveryNote

    Private referenceIdentificationField As List(Of String)

    Private referenceDateField As String

    <System.Xml.Serialization.XmlElementAttribute("referenceIdentification")> _
    Public Property referenceIdentification() As List(Of String)
        Get
            Return Me.referenceIdentificationField
        End Get
        Set(ByVal value As List(Of String))
            Me.referenceIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' The element name comes from the property name, ReferenceDate, because the attribute sets
    ''' only the data type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="string")> _
    Public Property ReferenceDate() As String
        Get
            Return Me.referenceDateField
        End Get
        Set(ByVal value As String)
            If value <> "" Then
                Me.referenceDateField = Utilities.Date2Str(CDate2(value), "yyyy-MM-dd")
                Me.ReferenceDateSpecified = True
            Else
                Me.referenceDateField = ""
                Me.ReferenceDateSpecified = False
            End If
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ReferenceDateSpecified() As Boolean
End Class

''' <summary>
''' The buyer is a gln element plus an optional contactInformation child, and each is omitted while
''' it is Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaBuyer

    Private glnField As String

    Private contactInformationField As detallistaBuyerContactInformation

    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property

    Public Property contactInformation() As detallistaBuyerContactInformation
        Get
            Return Me.contactInformationField
        End Get
        Set(ByVal value As detallistaBuyerContactInformation)
            Me.contactInformationField = value
        End Set
    End Property
End Class

''' <summary>
''' The seller is a gln element plus an optional alternatePartyIdentification child object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaSeller

    Private glnField As String

    Private alternatePartyIdentificationField As detallistaSellerAlternatePartyIdentification


    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property

    Public Property alternatePartyIdentification() As detallistaSellerAlternatePartyIdentification
        Get
            Return Me.alternatePartyIdentificationField
        End Get
        Set(ByVal value As detallistaSellerAlternatePartyIdentification)
            Me.alternatePartyIdentificationField = value
        End Set
    End Property
End Class

''' <summary>
''' Delivery target: gln plus an optional nameAndAddress child holding the four address elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaShipTo

    Private glnField As String

    Private nameAndAddressField As detallistaShipToNameAndAddress

    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property

    Public Property nameAndAddress() As detallistaShipToNameAndAddress
        Get
            Return Me.nameAndAddressField
        End Get
        Set(ByVal value As detallistaShipToNameAndAddress)
            Me.nameAndAddressField = value
        End Set
    End Property
End Class

''' <summary>
''' The explicit element names match the property names, so the output looks the same as with no
''' attributes, but these names stay fixed if a property is renamed.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaShipToNameAndAddress

    Private nameField As String

    Private streetAddressOneField As String

    Private cityField As String

    Private postalCodeField As String

    <System.Xml.Serialization.XmlElementAttribute("name")> _
    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("streetAddressOne")> _
    Public Property streetAddressOne() As String
        Get
            Return Me.streetAddressOneField
        End Get
        Set(ByVal value As String)
            Me.streetAddressOneField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("city")> _
    Public Property city() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("postalCode")> _
    Public Property postalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set(ByVal value As String)
            Me.postalCodeField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaInvoiceCreator

    Private glnField As String

    Private alternatePartyIdentificationField As detallistaInvoiceCreatorAlternatePartyIdentification

    Private nameAndAddressField As detallistaInvoiceCreatorNameAndAddress

    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property

    Public Property alternatePartyIdentification() As detallistaInvoiceCreatorAlternatePartyIdentification
        Get
            Return Me.alternatePartyIdentificationField
        End Get
        Set(ByVal value As detallistaInvoiceCreatorAlternatePartyIdentification)
            Me.alternatePartyIdentificationField = value
        End Set
    End Property

    Public Property nameAndAddress() As detallistaInvoiceCreatorNameAndAddress
        Get
            Return Me.nameAndAddressField
        End Get
        Set(ByVal value As detallistaInvoiceCreatorNameAndAddress)
            Me.nameAndAddressField = value
        End Set
    End Property
End Class

''' <summary>
''' Same four fields as the ship-to address, but with no name attributes, so here renaming a
''' property renames its element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaInvoiceCreatorNameAndAddress

    Private nameField As String

    Private streetAddressOneField As String

    Private cityField As String

    Private postalCodeField As String

    Public Property name() As String
        Get
            Return Me.nameField
        End Get
        Set(ByVal value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property streetAddressOne() As String
        Get
            Return Me.streetAddressOneField
        End Get
        Set(ByVal value As String)
            Me.streetAddressOneField = value
        End Set
    End Property

    Public Property city() As String
        Get
            Return Me.cityField
        End Get
        Set(ByVal value As String)
            Me.cityField = value
        End Set
    End Property

    Public Property postalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set(ByVal value As String)
            Me.postalCodeField = value
        End Set
    End Property
End Class

''' <summary>
''' Only gln reaches the XML; ID is ignored by the serializer, like the other ID properties in this
''' file.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaCustoms

    Private glnField As String

    Private _ID As Integer = 0

    <Xml.Serialization.XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property

    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property
End Class

''' <summary>
''' One currency entry: an ISO code attribute, flat currencyFunction elements and an optional
''' rateOfChange element that is controlled by its Specified flag.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaCurrency

    Private currencyFunctionField As List(Of String)

    ''' <summary>
    ''' Starts at the Utilities.DEFAULT_DECIMAL sentinel while the Specified flag starts False, so a
    ''' new entry writes no rateOfChange element until a different rate is set.
    ''' </summary>
    private rateOfChangeField as Decimal = Utilities.DEFAULT_DECIMAL

    Private rateOfChangeFieldSpecified As Boolean

    Private currencyISOCodeField As String

    Private _ID As Integer = 0

    <Xml.Serialization.XmlIgnore()> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute("currencyFunction")> _
    Public Property currencyFunction() As List(Of String)
        Get
            Return Me.currencyFunctionField
        End Get
        Set(ByVal value As List(Of String))
            Me.currencyFunctionField = value
        End Set
    End Property

    ''' <summary>
    ''' Utilities.DEFAULT_DECIMAL means no rate: any other value turns rateOfChangeSpecified on, and
    ''' that exact value turns it off. The value is stored in both cases, so with no rate set the
    ''' getter returns the sentinel rather than 0, and the sentinel itself can be written only by
    ''' setting the flag directly after this setter runs.
    ''' </summary>
    Public Property rateOfChange() As Decimal
        Get
            Return Me.rateOfChangeField
        End Get
        Set(ByVal value As Decimal)
            If value <> Utilities.DEFAULT_DECIMAL Then
                Me.rateOfChangeSpecified = True
            Else
                Me.rateOfChangeSpecified = False
            End If
            Me.rateOfChangeField = value
        End Set
    End Property

    ''' <summary>
    ''' Not serialized itself; XmlSerializer reads it to decide whether rateOfChange is written, and
    ''' sets it to True when reading an input that contains the element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property rateOfChangeSpecified() As Boolean
        Get
            Return Me.rateOfChangeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.rateOfChangeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute of the currency element and left out while it is Nothing.
    ''' </summary>
    <Xml.Serialization.XmlAttribute()> _
    Public Property currencyISOCode() As String
        Get
            Return Me.currencyISOCodeField
        End Get
        Set(ByVal value As String)
            Me.currencyISOCodeField = value
        End Set
    End Property
End Class

''' <summary>
''' Groups the netPayment and discountPayment children with two attributes; the second attribute is
''' named PaymentTermsRelationTime, taking its capital letter from the property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaPaymentTerms
    Private netPaymentField As detallistaPaymentTermsNetPayment

    Private discountPaymentField As detallistaPaymentTermsDiscountPayment

    Private paymentTermsEventField As String

    Private paymentTermsRelationTimeField As String

    Public Property netPayment() As detallistaPaymentTermsNetPayment
        Get
            Return Me.netPaymentField
        End Get
        Set(ByVal value As detallistaPaymentTermsNetPayment)
            Me.netPaymentField = value
        End Set
    End Property

    Public Property discountPayment() As detallistaPaymentTermsDiscountPayment
        Get
            Return Me.discountPaymentField
        End Get
        Set(ByVal value As detallistaPaymentTermsDiscountPayment)
            Me.discountPaymentField = value
        End Set
    End Property

    ''' <summary>
    ''' Both of these string attributes are written as given, with no check against any list of
    ''' allowed codes.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property paymentTermsEvent() As String
        Get
            Return Me.paymentTermsEventField
        End Get
        Set(ByVal value As String)
            Me.paymentTermsEventField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property PaymentTermsRelationTime() As String
        Get
            Return Me.paymentTermsRelationTimeField
        End Get
        Set(ByVal value As String)
            Me.paymentTermsRelationTimeField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaPaymentTermsNetPayment

    ''' <summary>
    ''' Child element named after the property; left out while it is Nothing.
    ''' </summary>
    Private paymentTimePeriodField As detallistaPaymentTermsNetPaymentPaymentTimePeriod

    Private netPaymentTermsTypeField As String

    Public Property paymentTimePeriod() As detallistaPaymentTermsNetPaymentPaymentTimePeriod
        Get
            Return Me.paymentTimePeriodField
        End Get
        Set(ByVal value As detallistaPaymentTermsNetPaymentPaymentTimePeriod)
            Me.paymentTimePeriodField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property netPaymentTermsType() As String
        Get
            Return Me.netPaymentTermsTypeField
        End Get
        Set(ByVal value As String)
            Me.netPaymentTermsTypeField = value
        End Set
    End Property
End Class


''' <summary>
''' The value property has no XmlText attribute, so it is written as a child element named value
''' rather than as the element's own text, and timePeriod is an attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaPaymentTermsNetPaymentPaymentTimePeriodTimePeriodDue

    Private valueField As String

    Private timePeriodField As String

    Public Property value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property timePeriod() As String
        Get
            Return Me.timePeriodField
        End Get
        Set(ByVal value As String)
            Me.timePeriodField = value
        End Set
    End Property
End Class


''' <summary>
''' percentage is a string element, so it is written exactly as given with no numeric formatting or
''' range check, and discountType is written as an attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaPaymentTermsDiscountPayment

    Private percentageField As String

    Private discountTypeField As String

    Public Property percentage() As String
        Get
            Return Me.percentageField
        End Get
        Set(ByVal value As String)
            Me.percentageField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property discountType() As String
        Get
            Return Me.discountTypeField
        End Get
        Set(ByVal value As String)
            Me.discountTypeField = value
        End Set
    End Property
End Class
