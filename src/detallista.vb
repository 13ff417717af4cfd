' Maps the detallista retail complement onto .NET classes that XmlSerializer reads and writes.
' Each class stands for one element, and each public property becomes a child element, an
' attribute (XmlAttribute) or the element's text content (XmlText). A line item object holds most
' of the tree: nested objects cover the parts that occur once, and List properties cover the parts
' that may repeat. ID properties are marked XmlIgnore, so they carry in-memory identity only.
' Optional values follow the serializer's xxxSpecified convention, where setters of percentage and
' of the two date properties switch a companion Boolean that decides whether the value is written,
' and the date setters also rewrite the text into year-month-day form.
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel

''' <summary>
''' Allowance or charge at document level. Special services type and amount-or-percentage are child
''' elements, while type, settlement type and sequence number are attributes of the same element.
''' SerializableAttribute also makes the private fields, _ID included, part of runtime non-XML
''' serialization, because XmlIgnore affects only XmlSerializer. AnonymousType True maps the class
''' to an inline schema type, so its class name never appears in the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaAllowanceCharge
    Inherits Object


    ''' <summary>
    ''' Every value in this class is a String or a nested object, so no number or code is checked or
    ''' converted on assignment.
    ''' </summary>
    Private specialServicesTypeField As String

    Private monetaryAmountOrPercentageField As detallistaAllowanceChargeMonetaryAmountOrPercentage

    Private allowanceChargeTypeField As String

    Private settlementTypeField As String

    Private sequenceNumberField As String

    ''' <summary>
    ''' Starts at 0, so an object that is never given an ID reports 0. The XmlIgnore on the property
    ''' keeps this value out of XML output and leaves it untouched when XML is read.
    ''' </summary>
    Private _ID As Integer = 0
    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    ''' <summary>
    ''' No XmlElement name is given, so the serializer uses the property name as the element name.
    ''' Renaming this property changes the XML it reads and writes.
    ''' </summary>
    Public Property specialServicesType() As String
        Get
            Return Me.specialServicesTypeField
        End Get
        Set(ByVal value As String)
            Me.specialServicesTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' When this is Nothing, XmlSerializer writes no element for it, and a missing element on input
    ''' leaves it Nothing.
    ''' </summary>
    Public Property monetaryAmountOrPercentage() As detallistaAllowanceChargeMonetaryAmountOrPercentage
        Get
            Return Me.monetaryAmountOrPercentageField
        End Get
        Set(ByVal value As detallistaAllowanceChargeMonetaryAmountOrPercentage)
            Me.monetaryAmountOrPercentageField = value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing value leaves the attribute out of the output, and an absent attribute on input
    ''' leaves the property Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property allowanceChargeType() As String
        Get
            Return Me.allowanceChargeTypeField
        End Get
        Set(ByVal value As String)
            Me.allowanceChargeTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property settlementType() As String
        Get
            Return Me.settlementTypeField
        End Get
        Set(ByVal value As String)
            Me.settlementTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property sequenceNumber() As String
        Get
            Return Me.sequenceNumberField
        End Get
        Set(ByVal value As String)
            Me.sequenceNumberField = value
        End Set
    End Property
End Class

''' <summary>
''' Rate part of an allowance or charge: a Decimal percentage written as a child element only while
''' flagged, plus a base attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaAllowanceChargeMonetaryAmountOrPercentageRate
    Inherits Object

    ''' <summary>
    ''' Starts at the Utilities.DEFAULT_DECIMAL sentinel, which the setter treats as "no value". A
    ''' fresh object therefore has percentageSpecified False and writes no percentage element.
    ''' </summary>
    Private percentageField As Decimal = Utilities.DEFAULT_DECIMAL

    Private baseField As String

    Public Property percentage() As Decimal
        Get
            Return Me.percentageField
        End Get
        Set(ByVal value As Decimal)
            ' Any value other than the sentinel marks the percentage as present, and assigning the
            ' sentinel again clears the flag. That exact value can never be written as a
            ' percentage through this setter.
            If value <> Utilities.DEFAULT_DECIMAL Then
                Me.percentageSpecified = True
            Else
                Me.percentageSpecified = False
            End If
            Me.percentageField = value
        End Set
    End Property

    ''' <summary>
    ''' Follows XmlSerializer's convention that a Boolean named after a member plus "Specified"
    ''' decides whether that member is written. The setter is public, so assigning it directly
    ''' overrides what the percentage setter decided.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property percentageSpecified As Boolean

    ''' <summary>
    ''' Written as an attribute on the same element as the percentage. It is plain text with no link
    ''' to the percentage flag, so it is written whenever it is not Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property base() As String
        Get
            Return Me.baseField
        End Get
        Set(ByVal value As String)
            Me.baseField = value
        End Set
    End Property
End Class


''' <summary>
''' One invoice line. Nested objects hold the parts that appear at most once, and List fields hold
''' the parts that may repeat. The list fields start as Nothing, so a caller must assign a list
''' before adding items, and a Nothing list produces no elements on output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItem
    ''' <summary>
    ''' Unlike the other classes, this field has no initializer, but an Integer still defaults to 0,
    ''' so the behaviour matches.
    ''' </summary>
    Private _ID As Integer
    Private tradeItemIdentificationField As detallistaLineItemTradeItemIdentification

    Private alternateTradeItemIdentificationField As List(Of detallistaLineItemAlternateTradeItemIdentification)

    Private tradeItemDescriptionInformationField As detallistaLineItemTradeItemDescriptionInformation

    Private invoicedQuantityField As detallistaLineItemInvoicedQuantity

    Private aditionalQuantityField As List(Of detallistaLineItemAditionalQuantity)

    Private grossPriceField As detallistaLineItemGrossPrice

    Private netPriceField As detallistaLineItemNetPrice

    Private additionalInformationField As detallistaLineItemAdditionalInformation

    Private customsField As List(Of detallistaLineItemCustoms)

    Private logisticUnitsField As detallistaLineItemLogisticUnits

    Private palletInformationField As detallistaLineItemPalletInformation

    ''' <summary>
    ''' Holds the lot numbers. Unlike the other lists, it is written inside a wrapper element (see
    ''' the property attributes below).
    ''' </summary>
    Private extendedAttributesField As List(Of detallistaLineItemLotNumber)

    Private allowanceChargeField As List(Of detallistaLineItemAllowanceCharge)

    Private tradeItemTaxInformationField As List(Of detallistaLineItemTradeItemTaxInformation)

    Private totalLineAmountField As detallistaLineItemTotalLineAmount

    ''' <summary>
    ''' Initialized to the same text given in DefaultValueAttribute on the type property. That match
    ''' is what lets the serializer omit the attribute for line items whose type was never changed.
    ''' </summary>
    Private typeField As String = "SimpleInvoiceLineItemType"

    Private numberField As String
    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    Public Property tradeItemIdentification() As detallistaLineItemTradeItemIdentification
        Get
            Return Me.tradeItemIdentificationField
        End Get
        Set(ByVal value As detallistaLineItemTradeItemIdentification)
            Me.tradeItemIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlElementAttribute on a list writes each entry as its own alternateTradeItemIdentification
    ''' element directly inside the line item, with no wrapper. On reading, each such element is
    ''' added to the list as one entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("alternateTradeItemIdentification")> _
    Public Property alternateTradeItemIdentification() As List(Of detallistaLineItemAlternateTradeItemIdentification)
        Get
            Return Me.alternateTradeItemIdentificationField
        End Get
        Set(ByVal value As List(Of detallistaLineItemAlternateTradeItemIdentification))
            Me.alternateTradeItemIdentificationField = value
        End Set
    End Property

    Public Property tradeItemDescriptionInformation() As detallistaLineItemTradeItemDescriptionInformation
        Get
            Return Me.tradeItemDescriptionInformationField
        End Get
        Set(ByVal value As detallistaLineItemTradeItemDescriptionInformation)
            Me.tradeItemDescriptionInformationField = value
        End Set
    End Property

    Public Property invoicedQuantity() As detallistaLineItemInvoicedQuantity
        Get
            Return Me.invoicedQuantityField
        End Get
        Set(ByVal value As detallistaLineItemInvoicedQuantity)
            Me.invoicedQuantityField = value
        End Set
    End Property

    ''' <summary>
    ''' Same unwrapped list mapping. The element name keeps the spelling given here, so incoming XML
    ''' must use exactly this name to fill the list.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("aditionalQuantity")> _
    Public Property aditionalQuantity() As List(Of detallistaLineItemAditionalQuantity)
        Get
            Return Me.aditionalQuantityField
        End Get
        Set(ByVal value As List(Of detallistaLineItemAditionalQuantity))
            Me.aditionalQuantityField = value
        End Set
    End Property

    Public Property grossPrice() As detallistaLineItemGrossPrice
        Get
            Return Me.grossPriceField
        End Get
        Set(ByVal value As detallistaLineItemGrossPrice)
            Me.grossPriceField = value
        End Set
    End Property

    Public Property netPrice() As detallistaLineItemNetPrice
        Get
            Return Me.netPriceField
        End Get
        Set(ByVal value As detallistaLineItemNetPrice)
            Me.netPriceField = value
        End Set
    End Property

    ''' <summary>
    ''' The element name comes from the property name, capital A included, because no XmlElement
    ''' name is given. Changing the case here changes the XML name too.
    ''' </summary>
    Public Property AdditionalInformation() As detallistaLineItemAdditionalInformation
        Get
            Return Me.additionalInformationField
        End Get
        Set(ByVal value As detallistaLineItemAdditionalInformation)
            Me.additionalInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' The explicit element name "Customs" matches the property name. Each entry becomes a separate
    ''' Customs element with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Customs")> _
    Public Property Customs() As List(Of detallistaLineItemCustoms)
        Get
            Return Me.customsField
        End Get
        Set(ByVal value As List(Of detallistaLineItemCustoms))
            Me.customsField = value
        End Set
    End Property

    ''' <summary>
    ''' As with AdditionalInformation, the capitalized property name is the element name used in the
    ''' XML.
    ''' </summary>
    Public Property LogisticUnits() As detallistaLineItemLogisticUnits
        Get
            Return Me.logisticUnitsField
        End Get
        Set(ByVal value As detallistaLineItemLogisticUnits)
            Me.logisticUnitsField = value
        End Set
    End Property

    Public Property palletInformation() As detallistaLineItemPalletInformation
        Get
            Return Me.palletInformationField
        End Get
        Set(ByVal value As detallistaLineItemPalletInformation)
            Me.palletInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlArrayItemAttribute without XmlElementAttribute makes the list a wrapper element named
    ''' extendedAttributes whose children are lotNumber elements. This differs from the unwrapped
    ''' lists above.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("lotNumber", IsNullable:=False)> _
    Public Property extendedAttributes() As List(Of detallistaLineItemLotNumber)
        Get
            Return Me.extendedAttributesField
        End Get
        Set(ByVal value As List(Of detallistaLineItemLotNumber))
            Me.extendedAttributesField = value
        End Set
    End Property

    ''' <summary>
    ''' Line-level allowances and charges, each written as a separate allowanceCharge element
    ''' directly under the line item.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("allowanceCharge")> _
    Public Property allowanceCharge() As List(Of detallistaLineItemAllowanceCharge)
        Get
            Return Me.allowanceChargeField
        End Get
        Set(ByVal value As List(Of detallistaLineItemAllowanceCharge))
            Me.allowanceChargeField = value
        End Set
    End Property

    ''' <summary>
    ''' Each tax entry becomes its own tradeItemTaxInformation element. The ID on each entry stays
    ''' in memory only.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("tradeItemTaxInformation")> _
    Public Property tradeItemTaxInformation() As List(Of detallistaLineItemTradeItemTaxInformation)
        Get
            Return Me.tradeItemTaxInformationField
        End Get
        Set(ByVal value As List(Of detallistaLineItemTradeItemTaxInformation))
            Me.tradeItemTaxInformationField = value
        End Set
    End Property

    ''' <summary>
    ''' Gross and net totals of the line. Nothing here computes them from quantity or price; they
    ''' hold whatever the caller assigns.
    ''' </summary>
    Public Property totalLineAmount() As detallistaLineItemTotalLineAmount
        Get
            Return Me.totalLineAmountField
        End Get
        Set(ByVal value As detallistaLineItemTotalLineAmount)
            Me.totalLineAmountField = value
        End Set
    End Property

    ''' <summary>
    ''' DefaultValueAttribute makes XmlSerializer skip the attribute whenever its value equals
    ''' "SimpleInvoiceLineItemType". A new line item whose type is never changed is written without
    ''' a type attribute, and reading XML that lacks the attribute keeps the field's initial text.
    ''' Any other assigned text is written out.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(), _
     System.ComponentModel.DefaultValueAttribute("SimpleInvoiceLineItemType")> _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    ''' <summary>
    ''' The attribute is declared with the XML Schema integer data type but held as a String, so the
    ''' caller supplies the number's text. A Nothing value omits the attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="integer")> _
    Public Property number() As String
        Get
            Return Me.numberField
        End Get
        Set(ByVal value As String)
            Me.numberField = value
        End Set
    End Property
End Class


''' <summary>
''' Alternate identifier: its kind is a type attribute and its code is the element's text content.
''' It serializes as one element with one attribute and no children.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAlternateTradeItemIdentification
    Inherits Object

    Private typeField As String

    Private textField As String

    Private _ID As Integer = 0
    ''' <summary>
    ''' XmlIgnore keeps this ID out of the XML, so list entries read back from XML all have ID 0
    ''' until set.
    ''' </summary>
    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlTextAttribute puts this value between the element's tags instead of in a child element.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Text() As String
        Get
            Return Me.textField
        End Get
        Set(ByVal value As String)
            Me.textField = value
        End Set
    End Property
End Class

''' <summary>
''' Description text as a longText child element, with a language attribute on the enclosing
''' element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemTradeItemDescriptionInformation
    Inherits Object

    Private longTextField As String

    Private languageField As String

    Public Property longText() As String
        Get
            Return Me.longTextField
        End Get
        Set(ByVal value As String)
            Me.longTextField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property language() As String
        Get
            Return Me.languageField
        End Get
        Set(ByVal value As String)
            Me.languageField = value
        End Set
    End Property
End Class


''' <summary>
''' The quantity is the element's text and the unit is an attribute. Both are Strings, so no number
''' is parsed or formatted here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemInvoicedQuantity
    Inherits Object

    Private _unitOfMeasure As String

    Private quantityField As String

    ''' <summary>
    ''' The explicit attribute name matches the property name, so renaming the property would not
    ''' change the XML attribute name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute("unitOfMeasure")> _
    Public Property unitOfMeasure() As String
        Get
            Return Me._unitOfMeasure
        End Get
        Set(ByVal value As String)
            Me._unitOfMeasure = value
        End Set
    End Property


    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As String)
            Me.quantityField = value
        End Set
    End Property
End Class

''' <summary>
''' Repeatable extra quantity: the quantity text is the element content and its kind is a
''' QuantityType attribute, named with a capital Q after the property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAditionalQuantity
    Inherits Object
    Private _ID As Integer = 0
    Private quantityTypeField As String

    Private quantityField As String

    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property QuantityType() As String
        Get
            Return Me.quantityTypeField
        End Get
        Set(ByVal value As String)
            Me.quantityTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Quantity() As String
        Get
            Return Me.quantityField
        End Get
        Set(ByVal value As String)
            Me.quantityField = value
        End Set
    End Property
End Class


''' <summary>
''' Customs data for a line: gln and the reference date as child elements, plus nested party
''' identification and name-and-address objects. ReferenceDate is the only member here with logic in
''' its setter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemCustoms
    Private _ID As Integer = 0
    Private glnField As String

    Private alternatePartyIdentificationField As detallistaLineItemCustomsAlternatePartyIdentification

    Private referenceDateField As String

    Private nameAndAddressField As detallistaLineItemCustomsNameAndAddress

    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a String and written as a child element named gln. No format is checked on
    ''' assignment.
    ''' </summary>
    Public Property gln() As String
        Get
            Return Me.glnField
        End Get
        Set(ByVal value As String)
            Me.glnField = value
        End Set
    End Property

    Public Property alternatePartyIdentification() As detallistaLineItemCustomsAlternatePartyIdentification
        Get
            Return Me.alternatePartyIdentificationField
        End Get
        Set(ByVal value As detallistaLineItemCustomsAlternatePartyIdentification)
            Me.alternatePartyIdentificationField = value
        End Set
    End Property

    ''' <summary>
    ''' The XmlElement attribute sets only the data type, so the element name is still taken from
    ''' the property name, capital R included.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="string")> _
    Public Property ReferenceDate() As String
        Get
            Return Me.referenceDateField
        End Get
        Set(ByVal value As String)
            ' VB's string <> treats Nothing like an empty string, so both Nothing and "" land in
            ' the Else branch. During deserialization the element text also passes through this
            ' setter, so read values are normalized as well, and any failure from
            ' Conversiones.CDate2 surfaces here.
            If value <> "" Then
                ' The incoming text is parsed by Conversiones.CDate2 and rewritten as year-month-day,
                ' so the getter returns the normalized text, not what was assigned. The field
                ' stays a String, so the serializer writes this text verbatim and applies no date
                ' format of its own.
                Me.referenceDateField = Utilities.Date2Str(Conversiones.CDate2(value), "yyyy-MM-dd")
                Me.ReferenceDateSpecified = True
            Else
                ' Nothing is stored as an empty string, so the getter never returns Nothing after
                ' a set. The False flag keeps the empty element from being written.
                Me.referenceDateField = ""
                Me.ReferenceDateSpecified = False

            End If

        End Set
    End Property

    ''' <summary>
    ''' Companion flag for ReferenceDate under the Specified convention. Through the setter above it
    ''' becomes True only for non-empty input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ReferenceDateSpecified As Boolean


    ''' <summary>
    ''' Nested name and address of the customs party. When it is Nothing, no element is written.
    ''' </summary>
    Public Property nameAndAddress() As detallistaLineItemCustomsNameAndAddress
        Get
            Return Me.nameAndAddressField
        End Get
        Set(ByVal value As detallistaLineItemCustomsNameAndAddress)
            Me.nameAndAddressField = value
        End Set
    End Property
End Class

''' <summary>
''' Pallet details of a line: a quantity held as text plus nested description and transport objects,
''' all written as child elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemPalletInformation
    Inherits Object

    ''' <summary>
    ''' A String, so any text is accepted and written unchanged.
    ''' </summary>
    Private palletQuantityField As String

    Private descriptionField As detallistaLineItemPalletInformationDescription

    Private transportField As detallistaLineItemPalletInformationTransport

    Public Property palletQuantity() As String
        Get
            Return Me.palletQuantityField
        End Get
        Set(ByVal value As String)
            Me.palletQuantityField = value
        End Set
    End Property

    Public Property description() As detallistaLineItemPalletInformationDescription
        Get
            Return Me.descriptionField
        End Get
        Set(ByVal value As detallistaLineItemPalletInformationDescription)
            Me.descriptionField = value
        End Set
    End Property

    Public Property transport() As detallistaLineItemPalletInformationTransport
        Get
            Return Me.transportField
        End Get
        Set(ByVal value As detallistaLineItemPalletInformationTransport)
            Me.transportField = value
        End Set
    End Property
End Class

''' <summary>
''' Pallet description with its kind as a type attribute and the description itself as element text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemPalletInformationDescription
    Inherits Object

    Private typeField As String

    Private descriptionField As String

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property type() As String
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As String)
            Me.typeField = value
        End Set
    End Property

    ''' <summary>
    ''' The text content of the element. The enclosing element carries the type attribute beside it.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set(ByVal value As String)
            Me.descriptionField = value
        End Set
    End Property
End Class

''' <summary>
''' Lot number: the number is the element text, and an optional productionDate attribute is
''' normalized the same way as the customs ReferenceDate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemLotNumber
    Inherits Object

    Private productionDateField As String

    Private valueField As String

    ''' <summary>
    ''' In-memory ID only, since the property is XmlIgnore. It defaults to 0.
    ''' </summary>
    Private _ID As Integer = 0

    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property productionDate() As String
        Get
            Return Me.productionDateField
        End Get
        Set(ByVal value As String)
            ' Same empty-or-Nothing test as ReferenceDate. Here the flag governs an attribute, so
            ' a False flag drops productionDate from the lotNumber element entirely instead of
            ' writing it empty.
            If value <> "" Then
                ' Normalizing through CDate2 and Date2Str makes two differently formatted inputs
                ' for the same day store identical text with the year-month-day pattern passed
                ' here.
                Me.productionDateField = Utilities.Date2Str(Conversiones.CDate2(value), "yyyy-MM-dd")
                Me.productionDateSpecified = True
            Else
                Me.productionDateField = ""
                Me.productionDateSpecified = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by XmlSerializer to decide whether the productionDate attribute is written. The setter
    ''' is public, so direct assignment overrides the date setter's choice.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property productionDateSpecified As Boolean


    ''' <summary>
    ''' The lot number itself, written as the lotNumber element's text.
    ''' </summary>
    <System.Xml.Serialization.XmlTextAttribute()> _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As String)
            Me.valueField = value
        End Set
    End Property
End Class

''' <summary>
''' Line-level counterpart of detallistaAllowanceCharge, with the same members and attribute layout.
''' Only the type of the amount-or-percentage object differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
  System.SerializableAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAllowanceCharge
    Private _ID As Integer = 0
    Private specialServicesTypeField As String

    Private monetaryAmountOrPercentageField As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentage

    Private allowanceChargeTypeField As String

    Private settlementTypeField As String

    Private sequenceNumberField As String

    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    Public Property specialServicesType() As String
        Get
            Return Me.specialServicesTypeField
        End Get
        Set(ByVal value As String)
            Me.specialServicesTypeField = value
        End Set
    End Property

    Public Property monetaryAmountOrPercentage() As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentage
        Get
            Return Me.monetaryAmountOrPercentageField
        End Get
        Set(ByVal value As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentage)
            Me.monetaryAmountOrPercentageField = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other attribute properties, a Nothing value omits the attribute from the
    ''' allowanceCharge element.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property allowanceChargeType() As String
        Get
            Return Me.allowanceChargeTypeField
        End Get
        Set(ByVal value As String)
            Me.allowanceChargeTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property settlementType() As String
        Get
            Return Me.settlementTypeField
        End Get
        Set(ByVal value As String)
            Me.settlementTypeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property sequenceNumber() As String
        Get
            Return Me.sequenceNumberField
        End Get
        Set(ByVal value As String)
            Me.sequenceNumberField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds a percentage per unit, as a String, and a nested rate-per-unit object independently. Each
''' one that is not Nothing is written as its own child element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAllowanceChargeMonetaryAmountOrPercentage
    Inherits Object

    Private percentagePerUnitField As String

    Private ratePerUnitField As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentageRatePerUnit

    Public Property percentagePerUnit() As String
        Get
            Return Me.percentagePerUnitField
        End Get
        Set(ByVal value As String)
            Me.percentagePerUnitField = value
        End Set
    End Property

    Public Property ratePerUnit() As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentageRatePerUnit
        Get
            Return Me.ratePerUnitField
        End Get
        Set(ByVal value As detallistaLineItemAllowanceChargeMonetaryAmountOrPercentageRatePerUnit)
            Me.ratePerUnitField = value
        End Set
    End Property
End Class

''' <summary>
''' Tax entry of a line. All four members are child elements; none is an attribute.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
  System.SerializableAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemTradeItemTaxInformation
    Private _ID As Integer = 0
    Private taxTypeDescriptionField As String

    Private referenceNumberField As String

    Private tradeItemTaxAmountField As detallistaLineItemTradeItemTaxInformationTradeItemTaxAmount

    Private taxCategoryField As String

    <XmlIgnore()> Public Property ID() As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            _ID = value
        End Set
    End Property

    Public Property taxTypeDescription() As String
        Get
            Return Me.taxTypeDescriptionField
        End Get
        Set(ByVal value As String)
            Me.taxTypeDescriptionField = value
        End Set
    End Property

    Public Property referenceNumber() As String
        Get
            Return Me.referenceNumberField
        End Get
        Set(ByVal value As String)
            Me.referenceNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Nested amounts for this tax. When it is Nothing, no tradeItemTaxAmount element is written.
    ''' </summary>
    Public Property tradeItemTaxAmount() As detallistaLineItemTradeItemTaxInformationTradeItemTaxAmount
        Get
            Return Me.tradeItemTaxAmountField
        End Get
        Set(ByVal value As detallistaLineItemTradeItemTaxInformationTradeItemTaxAmount)
            Me.tradeItemTaxAmountField = value
        End Set
    End Property

    Public Property taxCategory() As String
        Get
            Return Me.taxCategoryField
        End Get
        Set(ByVal value As String)
            Me.taxCategoryField = value
        End Set
    End Property
End Class

''' <summary>
''' Tax percentage and amount as Decimals. Neither has a Specified flag or DefaultValue, so the
''' serializer always writes both elements. An object whose values were never assigned writes 0 for
''' each.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemTradeItemTaxInformationTradeItemTaxAmount
    Inherits Object

    ''' <summary>
    ''' Decimal fields default to 0, unlike the rate percentage above, which starts at a sentinel
    ''' and is written only when flagged.
    ''' </summary>
    Private taxPercentageField As Decimal

    Private taxAmountField As Decimal

    Public Property taxPercentage() As Decimal
        Get
            Return Me.taxPercentageField
        End Get
        Set(ByVal value As Decimal)
            Me.taxPercentageField = value
        End Set
    End Property

    Public Property taxAmount() As Decimal
        Get
            Return Me.taxAmountField
        End Get
        Set(ByVal value As Decimal)
            Me.taxAmountField = value
        End Set
    End Property
End Class

''' <summary>
''' Groups the gross and net line amounts as nested elements. Either one left Nothing is omitted
''' from the output.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemTotalLineAmount
    Inherits Object

    Private grossAmountField As detallistaLineItemTotalLineAmountGrossAmount

    Private netAmountField As detallistaLineItemTotalLineAmountNetAmount

    Public Property grossAmount() As detallistaLineItemTotalLineAmountGrossAmount
        Get
            Return Me.grossAmountField
        End Get
        Set(ByVal value As detallistaLineItemTotalLineAmountGrossAmount)
            Me.grossAmountField = value
        End Set
    End Property

    Public Property netAmount() As detallistaLineItemTotalLineAmountNetAmount
        Get
            Return Me.netAmountField
        End Get
        Set(ByVal value As detallistaLineItemTotalLineAmountNetAmount)
            Me.netAmountField = value
        End Set
    End Property
End Class
