' Defines XmlSerializer-mapped classes for documents in the urn:astm-org:CCR namespace. Each
' public field becomes a child element named after the field unless an attribute renames it, and
' field order sets the order elements are written. Small wrapper classes marked XmlRoot each hold
' one repeated element array, so a list such as Medications or Encounters can be read or written
' as a document of its own. ActorType, SignatureType, ReferenceType and CommunicationType refer to
' each other and to other CCR types, so the serializer walks the whole graph from whichever root
' type it is built for.
Namespace CCR
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class CommunicationType
    ''' <summary>
    ''' Plain String fields map to text elements; a field left Nothing is left out of the output
    ''' rather than written as an empty element.
    ''' </summary>
    Public Value As String

    Public Type As CodedDescriptionType

    Public Priority As String

    Public Status As CodedDescriptionType
End Class
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class SignatureType

    Public SignatureObjectID As String

    Public ExactDateTime As String

    Public Type As CodedDescriptionType

    ''' <summary>
    ''' XmlElement on an array writes each item as a repeated IDs sibling with no wrapper element;
    ''' an empty or Nothing array writes nothing, and reading zero such elements leaves the field
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDs")> _
    Public IDs() As IDType

    Public Source As ActorReferenceType

    ''' <summary>
    ''' With no type mapping, this Object field is written with an xsi:type naming its runtime type,
    ''' so the value must be of a type the serializer can handle.
    ''' </summary>
    Public Signature As Object
End Class
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class ReferenceType

    Public ReferenceObjectID As String

    ''' <summary>
    ''' The brackets let the field share the name DateTime, and the attribute fixes the element name
    ''' to match.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DateTime")> _
    Public [DateTime]() As DateTimeType

    Public Type As CodedDescriptionType

    Public Description As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As ActorReferenceType

    ''' <summary>
    ''' Unlike the XmlElement arrays, this array is written inside a single Locations wrapper
    ''' element with one Location child per item; IsNullable False skips Nothing items instead of
    ''' writing them as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
    Public Locations() As Location
End Class
''' <summary>
''' XmlRoot lets an XmlSerializer built for this class read or write it as a top-level Directions
''' element in the CCR namespace.
''' </summary>
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Directions

    <System.Xml.Serialization.XmlElementAttribute("Direction")> _
    Public Direction() As Direction
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Encounters

    <System.Xml.Serialization.XmlElementAttribute("Encounter")> _
    Public Encounter() As EncounterType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Goals

    <System.Xml.Serialization.XmlElementAttribute("Goal")> _
    Public Goal() As GoalType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Immunizations
    <System.Xml.Serialization.XmlElementAttribute("Immunization")> _
    Public Immunization() As StructuredProductType

End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Indications

    <System.Xml.Serialization.XmlElementAttribute("Indication")> _
    Public Indication() As IndicationType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Instructions

    <System.Xml.Serialization.XmlElementAttribute("Instruction")> _
    Public Instruction() As CodedDescriptionType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Locations
    Inherits Object

    ''' <summary>
    ''' This gives the same Locations wrapper holding repeated Location children that
    ''' ReferenceType.Locations produces, but as a standalone root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Location")> _
    Public Location() As Location
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Medications

    <System.Xml.Serialization.XmlElementAttribute("Medication")> _
    Public Medication() As StructuredProductType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Practitioners
    <System.Xml.Serialization.XmlElementAttribute("Practitioner")> _
    Public Practitioner() As ActorReferenceType

End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Procedures

    <System.Xml.Serialization.XmlElementAttribute("Procedure")> _
    Public Procedure() As ProcedureType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Products

    <System.Xml.Serialization.XmlElementAttribute("Product")> _
    Public Product() As StructuredProductType
End Class
<System.Xml.Serialization.XmlRootAttribute(Namespace:="urn:astm-org:CCR", IsNullable:=False)> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class Services

    <System.Xml.Serialization.XmlElementAttribute("Service")> _
    Public Service() As EncounterType
End Class
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:astm-org:CCR")> _
Public Class ActorType
    Public ActorObjectID As String

    ''' <summary>
    ''' The element name selects the class. When reading, an InformationSystem, Organization or
    ''' Person element creates the matching type. When writing, Item's runtime type picks the
    ''' element name, and an object of any other type makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("InformationSystem", GetType(ActorTypeInformationSystem))> _
    <System.Xml.Serialization.XmlElementAttribute("Organization", GetType(ActorTypeOrganization))> _
    <System.Xml.Serialization.XmlElementAttribute("Person", GetType(ActorTypePerson))> _
    Public Item As Object

    <System.Xml.Serialization.XmlElementAttribute("IDs")> _
    Public IDs() As IDType

    <System.Xml.Serialization.XmlElementAttribute("Relation")> _
    Public Relation() As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("Specialty")> _
    Public Specialty() As CodedDescriptionType

    ''' <summary>
    ''' Address, Telephone, EMail and URL each repeat once per entry, in that order, after
    ''' Specialty.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Address")> _
    Public Address() As ActorTypeAddress

    <System.Xml.Serialization.XmlElementAttribute("Telephone")> _
    Public Telephone() As CommunicationType

    <System.Xml.Serialization.XmlElementAttribute("EMail")> _
    Public EMail() As CommunicationType

    <System.Xml.Serialization.XmlElementAttribute("URL")> _
    Public URL() As CommunicationType

    Public Status As CodedDescriptionType

    <System.Xml.Serialization.XmlElementAttribute("Source")> _
    Public Source() As SourceType

    <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")> _
    Public InternalCCRLink() As InternalCCRLink

    ''' <summary>
    ''' ReferenceID and CommentID hold plain identifier strings, written as one repeated element per
    ''' entry.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ReferenceID")> _
    Public ReferenceID() As String

    <System.Xml.Serialization.XmlElementAttribute("CommentID")> _
    Public CommentID() As String

    ''' <summary>
    ''' Signatures here use PatientKnowledgeTypeSignature, not the SignatureType class declared
    ''' above.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Signature")> _
    Public Signature() As PatientKnowledgeTypeSignature
End Class
End Namespace
