' Maps the Continuity of Care Record XML in namespace urn:astm-org:CCR onto classes that
' System.Xml.Serialization.XmlSerializer reads and writes. ContinuityOfCareRecord is the document
' root, and its Body groups the clinical sections. Most section items derive from
' CCRCodedDataObjectType, which carries shared identity, date, source, link and signature fields.
' The classes hold only public fields and no logic, so each value is whatever the serializer or
' the caller stored, and a field left Nothing is left out when written. XmlInclude lists on base
' classes let a base-typed field hold a subclass, which is then written tagged with xsi:type.
Imports System.Xml.Serialization

Namespace CCR
#Region "API implementation"

#Region "ContinuityOfCareRecord"

''' <summary>
''' Can be the root of a serialized document, and the root element takes the class name because
''' XmlRoot gives no other. Both attributes use urn:astm-org:CCR, so input elements in another
''' namespace are not matched to these fields on read.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
Public Class ContinuityOfCareRecord

    ''' <summary>
    ''' Written as a child element, not an XML attribute, because no XmlAttribute marks it. The
    ''' class does not check its format or uniqueness.
    ''' </summary>
    Public CCRDocumentObjectID As String

    Public Language As CodedDescriptionType

    Public Version As String

    ''' <summary>
    ''' The brackets only escape the identifier, so the element is still named DateTime.
    ''' </summary>
    Public [DateTime] As DateTimeType

    ''' <summary>
    ''' XmlElement on an array writes one Patient element per item, directly under the root with no
    ''' wrapper. Two patients give two sibling Patient elements, and none give no Patient element at
    ''' all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Patient")> _
    Public Patient() As ContinuityOfCareRecordPatient

    ''' <summary>
    ''' XmlArrayItem nests the items under a From wrapper element, each named ActorLink. Because
    ''' IsNullable is False, Nothing items are skipped: a three-slot array whose middle slot is
    ''' Nothing writes two ActorLink elements and reads back as a two-item array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ActorLink", IsNullable:=False)> _
    Public From() As ActorReferenceType

    ''' <summary>
    ''' The brackets escape the VB keyword To, so the wrapper element is named To and holds
    ''' ActorLink items, just as From does.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ActorLink", IsNullable:=False)> _
    Public [To]() As ActorReferenceType

    <System.Xml.Serialization.XmlElementAttribute("Purpose")> _
    Public Purpose() As PurposeType

    ''' <summary>
    ''' A single child, not an array. When it is Nothing, the whole Body element and every section
    ''' in it are omitted.
    ''' </summary>
    Public Body As ContinuityOfCareRecordBody

    ''' <summary>
    ''' A Nothing array omits the Actors wrapper, but an empty array still writes an empty Actors
    ''' element. The two cases therefore give different XML.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Actor", IsNullable:=False)> _
    Public Actors() As ActorType

    <System.Xml.Serialization.XmlArrayItemAttribute("Reference", IsNullable:=False)> _
    Public References() As ReferenceType

    <System.Xml.Serialization.XmlArrayItemAttribute("Comment", IsNullable:=False)> _
    Public Comments() As CommentType

    <System.Xml.Serialization.XmlArrayItemAttribute("CCRSignature", IsNullable:=False)> _
    Public Signatures() As SignatureType

End Class

#End Region ' "ContinuityOfCareRecord"

#Region "ContinuityOfCareRecordBody"

''' <summary>
''' Each field is an XmlArrayItem array, so every section is written as a wrapper named after the
''' field, holding items named by the attribute. Sections that are Nothing are left out one by one.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class ContinuityOfCareRecordBody


    <System.Xml.Serialization.XmlArrayItemAttribute("Payer", IsNullable:=False)> _
    Public Payers() As InsuranceType

    <System.Xml.Serialization.XmlArrayItemAttribute("AdvanceDirective", IsNullable:=False)> _
    Public AdvanceDirectives() As CCRCodedDataObjectType

    <System.Xml.Serialization.XmlArrayItemAttribute("SupportProvider", IsNullable:=False)> _
    Public Support() As ActorReferenceType

    <System.Xml.Serialization.XmlArrayItemAttribute("Function", IsNullable:=False)> _
    Public FunctionalStatus() As FunctionType

    <System.Xml.Serialization.XmlArrayItemAttribute("Problem", IsNullable:=False)> _
    Public Problems() As ProblemType

    <System.Xml.Serialization.XmlArrayItemAttribute("FamilyProblemHistory", IsNullable:=False)> _
    Public FamilyHistory() As FamilyHistoryType

    <System.Xml.Serialization.XmlArrayItemAttribute("SocialHistoryElement", IsNullable:=False)> _
    Public SocialHistory() As SocialHistoryType

    <System.Xml.Serialization.XmlArrayItemAttribute("Alert", IsNullable:=False)> _
    Public Alerts() As AlertType

    <System.Xml.Serialization.XmlArrayItemAttribute("Medication", IsNullable:=False)> _
    Public Medications() As StructuredProductType

    <System.Xml.Serialization.XmlArrayItemAttribute("Equipment", IsNullable:=False)> _
    Public MedicalEquipment() As StructuredProductType

    <System.Xml.Serialization.XmlArrayItemAttribute("Immunization", IsNullable:=False)> _
    Public Immunizations() As StructuredProductType

    ''' <summary>
    ''' VitalSigns and Results both use the item name Result. They stay distinct only because their
    ''' wrapper elements, VitalSigns and Results, have different names.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Result", IsNullable:=False)> _
    Public VitalSigns() As ResultType

    ''' <summary>
    ''' Same ResultType items as VitalSigns. Which list a result lands in is set only by which
    ''' wrapper it was found under on read.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Result", IsNullable:=False)> _
    Public Results() As ResultType

    <System.Xml.Serialization.XmlArrayItemAttribute("Procedure", IsNullable:=False)> _
    Public Procedures() As ProcedureType

    <System.Xml.Serialization.XmlArrayItemAttribute("Encounter", IsNullable:=False)> _
    Public Encounters() As EncounterType

    <System.Xml.Serialization.XmlArrayItemAttribute("Plan", IsNullable:=False)> _
    Public PlanOfCare() As PlanType

    <System.Xml.Serialization.XmlArrayItemAttribute("Provider", IsNullable:=False)> _
    Public HealthCareProviders() As ActorReferenceType

End Class

#End Region

#Region "CodedDescriptionType"

''' <summary>
''' The XmlInclude list registers subclasses, so a field typed CodedDescriptionType can hold any of
''' them and is written with xsi:type naming the subclass. A subclass left off this list cannot be
''' written through a base-typed field. As a standalone root, the element is named Description.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(DirectionRoute)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(MethodType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PositionType)), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductTypeProductForm)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductTypeProductSize)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(VehicleTypeProductForm)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(VehicleTypeProductSize)), _
 System.Xml.Serialization.XmlRootAttribute("Description", Namespace:="urn:astm-org:CCR", IsNullable:=False), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SiteType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(InstructionType))> _
Public Class CodedDescriptionType

    Public Text As String

    ''' <summary>
    ''' Repeated ObjectAttribute elements sit inline beside Text and Code, with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ObjectAttribute")> _
    Public ObjectAttribute() As CodedDescriptionTypeObjectAttribute

    ''' <summary>
    ''' Any number of codes can describe the same text. Each becomes its own Code element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class CodedDescriptionTypeObjectAttribute

    Public Attribute As String

    <System.Xml.Serialization.XmlElementAttribute("AttributeValue")> _
    Public AttributeValue() As CodedDescriptionTypeObjectAttributeAttributeValue

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class
#End Region

''' <summary>
''' One value of an ObjectAttribute, optionally coded, repeated inline under its parent.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class CodedDescriptionTypeObjectAttributeAttributeValue

    ''' <summary>
    ''' Typed Object, so the serializer writes the runtime type with an xsi:type marker, and the
    ''' type read back depends on the xsi:type in the input. Setting it to a type the serializer
    ''' does not know makes writing fail.
    ''' </summary>
    Public Value As Object

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class

''' <summary>
''' Derives from CCRCodedDataObjectType, so the inherited identity, date and source elements come
''' first, followed by PaymentProvider, Subscriber and Authorizations.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class InsuranceType
    Inherits CCRCodedDataObjectType

    Public PaymentProvider As ActorReferenceType

    Public Subscriber As ActorReferenceType

    ''' <summary>
    ''' The Authorizations wrapper holds Authorization items. AuthorizationType shares the same
    ''' coded base, so each item repeats the full set of base fields.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Authorization", IsNullable:=False)> _
    Public Authorizations() As AuthorizationType

End Class

''' <summary>
''' Base of FamilyHistoryTypeFamilyMember, which XmlInclude registers so a field typed as this class
''' can carry the richer member and be tagged with xsi:type. As a root, the element is named Actor.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FamilyHistoryTypeFamilyMember)), _
 System.Xml.Serialization.XmlRootAttribute("Actor", Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
Public Class ActorReferenceType

    ''' <summary>
    ''' Plain text. Nothing in these classes checks that it matches an entry in the root's Actors
    ''' list.
    ''' </summary>
    Public ActorID As String

    ''' <summary>
    ''' Roles repeat inline as ActorRole elements, each a full coded description.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ActorRole")> _
    Public ActorRole() As CodedDescriptionType

End Class

''' <summary>
''' Adds health status, sourcing, links and signatures to an actor reference. Its own elements
''' follow ActorID and ActorRole in the output.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class FamilyHistoryTypeFamilyMember
    Inherits ActorReferenceType

    Public HealthStatus As CurrentHealthStatusType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' Health status with optional cause of death. It has the same source, link, reference, comment and
''' signature tail as the coded data objects, but it does not inherit from them.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class CurrentHealthStatusType

    ''' <summary>
    ''' Repeated DateTime elements inline, unlike the single DateTime on the root record.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    Public Description As CodedDescriptionType

    ''' <summary>
    ''' Free text. No code or coded description is attached to it here.
    ''' </summary>
    Public CauseOfDeath As String

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' DirectionAdministrationTiming is registered as a subclass, so any DateTimeType field can carry
''' timing data tagged with xsi:type. Nothing here limits how many of the exact, age, approximate
''' and range forms are set at once. Each one that is not Nothing is written.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(DirectionAdministrationTiming)), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DateTimeType

    Public [Type] As CodedDescriptionType

    ''' <summary>
    ''' Kept as a string, so whatever date text is read comes back unparsed and unchanged.
    ''' </summary>
    Public ExactDateTime As String

    Public Age As MeasureType

    Public ApproximateDateTime As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("DateTimeRange")> _
    Public DateTimeRange() As DateTimeTypeDateTimeRange

End Class

''' <summary>
''' Base for every measured quantity below. Registering the subclasses lets a MeasureType field such
''' as DateTimeType.Age hold any of them and be written tagged with xsi:type. As a root, the element
''' is named Age.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductTypeProductStrength)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(IndicationTypePhysiologicalParameter)), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(QuantityType)), _
 System.Xml.Serialization.XmlRootAttribute("Age", Namespace:="urn:astm-org:CCR", IsNullable:=False), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductTypeProductConcentration)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductTypeProductSizeDimension)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DirectionDose)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(DoseCalculationTypeVariable)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(VehicleTypeProductStrength)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(VehicleTypeProductConcentration)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(VehicleTypeQuantity))> _
Public Class MeasureType

    ''' <summary>
    ''' Kept as text, so a reading like 98.6 keeps its exact digits with no numeric conversion or
    ''' range check.
    ''' </summary>
    Public Value As String

    Public Units As MeasureTypeUnits

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class

''' <summary>
''' Unit text with optional codes. Its shape matches DurationTypeUnits, but it is a separate XML
''' type, so one cannot stand in for the other.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class MeasureTypeUnits

    Public Unit As String

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class

''' <summary>
''' Value, CodingSystem and Version are each written only when they are not Nothing, so a code may
''' appear with no system named.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class CodeType

    Public Value As String

    Public CodingSystem As String

    Public Version As String

End Class

''' <summary>
''' Adds a sequence position and a modifier on top of Value, Units and Code, which are inherited and
''' written first.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class IndicationTypePhysiologicalParameter
    Inherits MeasureType

    ''' <summary>
    ''' DataType integer types the element as xs:integer while the field stays a string. Setting it
    ''' to 2 writes the text 2 unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public ParameterSequencePosition As String

    Public VariableParameterModifier As CodedDescriptionType

End Class

''' <summary>
''' Same pattern as the other sequenced measures: the inherited measure first, then its own position
''' and modifier.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class VehicleTypeQuantity
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public QuantitySequencePosition As String

    Public VariableQuantityModifier As CodedDescriptionType

End Class

''' <summary>
''' Same field shape as StructuredProductTypeProductConcentration. As separate classes they get
''' distinct XML type names and cannot be swapped.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class VehicleTypeProductConcentration
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public ConcentrationSequencePosition As String

    Public VariableConcentrationModifier As CodedDescriptionType

End Class

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class VehicleTypeProductStrength
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public StrengthSequencePosition As String

    Public VariableStrengthModifier As CodedDescriptionType

End Class

''' <summary>
''' Adds a VariableIdentifier string ahead of the sequence position and modifier.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DoseCalculationTypeVariable
    Inherits MeasureType

    Public VariableIdentifier As String

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public VariableSequencePosition As String

    Public VariableModifier As CodedDescriptionType

End Class

''' <summary>
''' A dose measure that can also carry repeated Rate elements, written after the inherited measure
''' fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DirectionDose
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute("Rate")> _
    Public Rate() As RateType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public DoseSequencePosition As String

    Public VariableDoseModifier As CodedDescriptionType

End Class

''' <summary>
''' Not derived from MeasureType, though it repeats Value and Code. It reuses DurationTypeUnits for
''' its units.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class RateType

    Public Description As CodedDescriptionType

    Public Value As String

    Public Units As DurationTypeUnits

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

    ''' <summary>
    ''' Same xs:integer-typed text as the other sequence positions.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public RateSequencePosition As String

    Public VariableRateModifier As CodedDescriptionType

End Class

''' <summary>
''' Unit text with optional codes, shared by RateType and DurationType.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DurationTypeUnits

    Public Unit As String

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

End Class

''' <summary>
''' A measure with an extra coded Description, used for product size dimensions.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class StructuredProductTypeProductSizeDimension
    Inherits MeasureType

    Public Description As CodedDescriptionType

End Class

''' <summary>
''' Sequenced concentration measure. The inherited measure comes first, then position and modifier.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class StructuredProductTypeProductConcentration
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public ConcentrationSequencePosition As String

    Public VariableConcentrationModifier As CodedDescriptionType

End Class

''' <summary>
''' Sequenced strength measure with the same layout as the concentration classes.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class StructuredProductTypeProductStrength
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public StrengthSequencePosition As String

    Public VariableStrengthModifier As CodedDescriptionType

End Class

''' <summary>
''' Sequenced quantity measure. Its members match VehicleTypeQuantity, but it is a distinct XML
''' type.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class QuantityType
    Inherits MeasureType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public QuantitySequencePosition As String

    Public VariableQuantityModifier As CodedDescriptionType

End Class

''' <summary>
''' Either end may be Nothing, which gives an open-ended range in the output.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DateTimeTypeDateTimeRange

    Public BeginRange As DateTimeTypeDateTimeRangeBeginRange

    Public EndRange As DateTimeTypeDateTimeRangeEndRange

End Class

''' <summary>
''' Offers the same three date forms as DateTimeType, without Type or a nested range.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DateTimeTypeDateTimeRangeBeginRange

    Public ExactDateTime As String

    Public Age As MeasureType

    Public ApproximateDateTime As CodedDescriptionType

End Class

''' <summary>
''' Same shape as BeginRange but a separate class, so the two ends carry different XML type names.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DateTimeTypeDateTimeRangeEndRange

    Public ExactDateTime As String

    Public Age As MeasureType

    Public ApproximateDateTime As CodedDescriptionType

End Class

''' <summary>
''' Timing that extends DateTimeType with a sequence position and modifier, written after the
''' inherited date fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DirectionAdministrationTiming
    Inherits DateTimeType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public TimingSequencePosition As String

    Public VariableTimingModifier As CodedDescriptionType

End Class

''' <summary>
''' Registers InternalCCRLinkSource so SourceType fields can carry it tagged with xsi:type.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(InternalCCRLinkSource)), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class SourceType

    Public Description As CodedDescriptionType

    ''' <summary>
    ''' Repeated Actor elements inline. The element name here comes from this attribute, not from
    ''' ActorReferenceType's root name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Actor")> _
    Public Actor() As ActorReferenceType

    Public [DateTime] As DateTimeType

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

End Class

''' <summary>
''' Adds no members, so its content matches SourceType. Being its own class, it gets its own XML
''' type name.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class InternalCCRLinkSource
    Inherits SourceType

End Class

''' <summary>
''' Can be serialized alone as a root element. Inside other types it appears inline through their
''' XmlElement arrays.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
Public Class InternalCCRLink

    Public LinkID As String

    ''' <summary>
    ''' Relationships repeat inline as plain strings, with no coding.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("LinkRelationship")> _
    Public LinkRelationship() As String

    Public Source As InternalCCRLinkSource

End Class

''' <summary>
''' Holds only a SignatureID string. Nothing here resolves it against the root's Signatures list.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class PatientKnowledgeTypeSignature

    Public SignatureID As String

End Class

''' <summary>
''' Inherits the coded base, so the base fields are written before its purposes and wrapped lists.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class AuthorizationType
    Inherits CCRCodedDataObjectType

    <System.Xml.Serialization.XmlElementAttribute("Purpose")> _
    Public Purpose() As PurposeType

    <System.Xml.Serialization.XmlArrayItemAttribute("Practitioner", IsNullable:=False)> _
    Public Practitioners() As ActorReferenceType

    <System.Xml.Serialization.XmlArrayItemAttribute("Procedure", IsNullable:=False)> _
    Public Procedures() As ProcedureType

    <System.Xml.Serialization.XmlArrayItemAttribute("Product", IsNullable:=False)> _
    Public Products() As StructuredProductType

    <System.Xml.Serialization.XmlArrayItemAttribute("Medication", IsNullable:=False)> _
    Public Medications() As StructuredProductType

    <System.Xml.Serialization.XmlArrayItemAttribute("Immunization", IsNullable:=False)> _
    Public Immunizations() As StructuredProductType

    ''' <summary>
    ''' Services and Encounters both hold EncounterType items. Only the wrapper and item names tell
    ''' them apart in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Service", IsNullable:=False)> _
    Public Services() As EncounterType

    <System.Xml.Serialization.XmlArrayItemAttribute("Encounter", IsNullable:=False)> _
    Public Encounters() As EncounterType

End Class

''' <summary>
''' Every field is an array, so a purpose may carry several dates, descriptions and order requests.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class PurposeType

    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    <System.Xml.Serialization.XmlElementAttribute("Description")> _
    Public Description() As CodedDescriptionType

    ''' <summary>
    ''' PlanOfCareType can hold goals, and goals derive from EncounterType, so orders can nest to
    ''' any depth. An object graph that refers back to itself cannot be written by XmlSerializer.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("OrderRequest")> _
    Public OrderRequest() As PlanOfCareType

    <System.Xml.Serialization.XmlArrayItemAttribute("Indication", IsNullable:=False)> _
    Public Indications() As IndicationType

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

End Class

''' <summary>
''' Extends InterventionType with goals and an order position. Registered on CCRCodedDataObjectType,
''' so it can appear wherever that base is expected.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class PlanOfCareType
    Inherits InterventionType

    ''' <summary>
    ''' The Goals wrapper holds Goal items, each a full GoalType.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Goal", IsNullable:=False)> _
    Public Goals() As GoalType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public OrderSequencePosition As String

    Public MultipleOrderModifier As CodedDescriptionType

End Class

''' <summary>
''' A goal is an encounter, with all its fields, plus milestones.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class GoalType
    Inherits EncounterType

    ''' <summary>
    ''' Items are named Outcome and typed as the coded base. Any registered subclass placed here is
    ''' written with xsi:type.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Outcome", IsNullable:=False)> _
    Public Milestones() As CCRCodedDataObjectType

End Class

''' <summary>
''' The shared base of the section items. Its XmlInclude list names every subclass that may sit in a
''' base-typed slot such as GoalType.Milestones. Base members are written before those of any
''' subclass.
''' </summary>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(ProblemType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PlanOfCareType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AuthorizationType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FunctionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ResultType)), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(PlanType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EpisodeType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(GoalType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(EncounterType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(OrderRxHistoryType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(AlertType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(StructuredProductType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(TestType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(InterventionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(InsuranceType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(SocialHistoryType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FamilyHistoryType))> _
Public Class CCRCodedDataObjectType

    ''' <summary>
    ''' Identifier text. These classes do not check it for uniqueness or check that link targets
    ''' exist.
    ''' </summary>
    Public CCRDataObjectID As String

    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    ''' <summary>
    ''' IDs elements repeat inline, each one a full IDType.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDs")> _
    Public IDs() As IDType

    Public [Type] As CodedDescriptionType

    Public Description As CodedDescriptionType

    Public Status As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    ''' <summary>
    ''' Reference and comment IDs are kept as plain strings, and nothing in these classes resolves
    ''' them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' Holds an identifier with its type, issuer and dates. As a root element it is named IDs.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR"), _
 System.Xml.Serialization.XmlRootAttribute("IDs", Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
Public Class IDType

    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    Public [Type] As CodedDescriptionType

    Public ID As String

    Public IssuedBy As ActorReferenceType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' Coded plan whose order requests repeat inline as OrderRequest elements.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class PlanType
    Inherits CCRCodedDataObjectType

    <System.Xml.Serialization.XmlElementAttribute("OrderRequest")> _
    Public OrderRequest() As PlanOfCareType

End Class

''' <summary>
''' Coded entry that lists family members and their problems inline.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class FamilyHistoryType
    Inherits CCRCodedDataObjectType

    <System.Xml.Serialization.XmlElementAttribute("FamilyMember")> _
    Public FamilyMember() As FamilyHistoryTypeFamilyMember

    <System.Xml.Serialization.XmlElementAttribute("Problem")> _
    Public Problem() As FamilyHistoryTypeProblem

End Class

''' <summary>
''' Repeats the coded base's tail fields but does not inherit from it, so it cannot fill a slot
''' typed as CCRCodedDataObjectType.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class FamilyHistoryTypeProblem

    Public [Type] As CodedDescriptionType

    Public Description As CodedDescriptionType

    Public Episodes As EpisodesType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' Groups episodes with a count and frequency, plus the usual source, link and signature fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class EpisodesType

    ''' <summary>
    ''' A string, so the count is not parsed or checked against how many Episode elements are
    ''' present.
    ''' </summary>
    Public Number As String

    Public Frequency As MeasureType

    <System.Xml.Serialization.XmlElementAttribute("Episode")> _
    Public Episode() As EpisodeType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

''' <summary>
''' A coded episode that adds a single Duration, written after the base fields.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class EpisodeType
    Inherits CCRCodedDataObjectType

    Public Duration As DurationType

End Class

''' <summary>
''' Duration given as a value with units, as dates, or both. Nothing here stops the two from
''' disagreeing.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class DurationType

    Public Description As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    Public Value As String

    Public Units As DurationTypeUnits

    <System.Xml.Serialization.XmlElementAttribute("Code")> _
    Public Code() As CodeType

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public DurationSequencePosition As String

    Public VariableDurationModifier As CodedDescriptionType

End Class

''' <summary>
''' Functional status entry that can hold nested problems and test results inline.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class FunctionType
    Inherits CCRCodedDataObjectType

    <System.Xml.Serialization.XmlElementAttribute("Problem")> _
    Public Problem() As ProblemType

    ''' <summary>
    ''' The element is named Test, but each item is a full ResultType.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Test")> _
    Public Test() As ResultType

End Class

''' <summary>
''' Problem entry that adds episodes, health status and patient knowledge to the coded base.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class ProblemType
    Inherits CCRCodedDataObjectType

    Public Episodes As EpisodesType

    Public HealthStatus As CurrentHealthStatusType

    Public PatientKnowledge As PatientKnowledgeType

End Class

''' <summary>
''' Records whether and how the patient knows of a problem, with the usual source and signature
''' tail.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class PatientKnowledgeType

    ''' <summary>
    ''' Plain text with no boolean parsing, so any value read is kept exactly as written.
    ''' </summary>
    Public PatientAware As String

    Public Description As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature

End Class

#End Region ' "API implementation"

End Namespace
