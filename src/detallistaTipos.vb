''' <summary>
''' Parts of the detallista complement that its other classes name as property types. Nothing reads
''' or writes their content yet, so they carry no members; XmlSerializer needs each of them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaAllowanceChargeMonetaryAmountOrPercentage
End Class

''' <summary>
''' AnonymousType:=True keeps this type from getting its own named type in an exported schema; it is
''' described inline wherever an element uses it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaBuyerContactInformation
End Class

''' <summary>
''' With no members, XmlSerializer reads an element of this type into an empty object and skips its
''' attributes and children, so their content is dropped on a round trip.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaInvoiceCreatorAlternatePartyIdentification
End Class

''' <summary>
''' Writing an instance gives an empty element, and a property of this type left as Nothing writes
''' no element at all.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAdditionalInformation
End Class

''' <summary>
''' DesignerCategory("code") makes Visual Studio open the file in the code editor instead of a
''' component designer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemAllowanceChargeMonetaryAmountOrPercentageRatePerUnit
End Class

''' <summary>
''' XmlSerializer does not need Serializable; it needs only a public type with a public
''' parameterless constructor, which this class gets implicitly. Serializable matters to runtime
''' serializers that require it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemCustomsAlternatePartyIdentification
End Class

''' <summary>
''' The Namespace on XmlType applies to the type, so element members added here later without their
''' own namespace would be qualified with it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemCustomsNameAndAddress
End Class

''' <summary>
''' For XmlSerializer to read and write a member added here, it must be a public field or a property
''' with a public getter and setter.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemGrossPrice
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemLogisticUnits
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemNetPrice
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemPalletInformationTransport
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaLineItemTradeItemIdentification
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaOrderIdentificationReferenceIdentification
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaPaymentTermsNetPaymentPaymentTimePeriod
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaReferenceIdentification
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaRequestForPaymentIdentification
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaSellerAlternatePartyIdentification
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("Xsd2Code", "3.4.0.34505"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.sat.gob.mx/detallista")> _
Public Class detallistaShipmentDetail
End Class
