' Declares XmlSerializer mappings for the coded parts of a CCR test and for the actor data around
' it, all in the urn:astm-org:CCR namespace. MethodType and PositionType extend
' CodedDescriptionType with a sequence position and a modifier. TestType nests Agent,
' TestResultType and NormalType, while Agent, AlertType and InterventionType gather products,
' problems, procedures and results through wrapped arrays. The Actor* and PersonNameType classes
' describe addresses, information systems, organizations and names. Inherited members are written
' before a subclass's own fields, and fields follow declaration order, so reordering them changes
' the element order in the XML.
Namespace CCR
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class MethodType
        Inherits CodedDescriptionType
        
        ''' <summary>
        ''' DataType integer maps this element to xs:integer while the field stays a String. The
        ''' text is therefore carried without conversion to a .NET number, and callers must parse it
        ''' themselves. For example, 12345678901234567890 is beyond Long's range but still
        ''' round-trips unchanged. Every *SequencePosition field below follows this pattern.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public MethodSequencePosition As String
        
        Public MultipleMethodModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class PositionType
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public PositionSequencePosition As String
        
        Public MultiplePositionModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class TestType
        Inherits CCRCodedDataObjectType
        
        ''' <summary>
        ''' Method here is the plain CodedDescriptionType, not MethodType, so a test's method cannot
        ''' carry a sequence position or modifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Method")>  _
        Public Method() As CodedDescriptionType
        
        ''' <summary>
        ''' Each Agent is written as its own repeated Agent element with no wrapper, and AlertType
        ''' reuses the same Agent class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Agent")>  _
        Public Agent() As Agent
        
        Public TestResult As TestResultType
        
        ''' <summary>
        ''' The wrapper element takes the field name NormalResult, while each item is written as
        ''' Normal, because XmlArrayItem names only the children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Normal", IsNullable:=false)>  _
        Public NormalResult() As NormalType
        
        <System.Xml.Serialization.XmlElementAttribute("Flag")>  _
        Public Flag() As CodedDescriptionType
        
        Public ConfidenceValue As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' XmlRoot gives Agent a top-level element in the CCR namespace when it is serialized on its
    ''' own. Its five wrapped lists are independent, and any of them may be Nothing, which omits
    ''' that wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:astm-org:CCR", IsNullable:=false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class Agent
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Product", IsNullable:=false)>  _
        Public Products() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("EnvironmentalAgent", IsNullable:=false)>  _
        Public EnvironmentalAgents() As CCRCodedDataObjectType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Problem", IsNullable:=false)>  _
        Public Problems() As ProblemType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Procedure", IsNullable:=false)>  _
        Public Procedures() As ProcedureType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Result", IsNullable:=false)>  _
        Public Results() As ResultType
        
    End Class
    
    ''' <summary>
    ''' Value holds the result as text next to its Units, and Code repeats for several codings.
    ''' ResultSequencePosition and VariableResultModifier follow the same position and modifier
    ''' pattern as MethodType.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class TestResultType
        
        Public Value As String
        
        Public Units As DurationTypeUnits
        
        <System.Xml.Serialization.XmlElementAttribute("Code")>  _
        Public Code() As CodeType
        
        <System.Xml.Serialization.XmlElementAttribute("Description")>  _
        Public Description() As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public ResultSequencePosition As String
        
        Public VariableResultModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Besides its value fields, a normal range repeats the provenance fields Source,
    ''' InternalCCRLink, ReferenceID, CommentID and Signature, each as repeated sibling elements.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class NormalType
        
        Public Description As CodedDescriptionType
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword, and the element is still written as Type.
        ''' </summary>
        Public [Type] As CodedDescriptionType
        
        Public Value As String
        
        Public Units As DurationTypeUnits
        
        <System.Xml.Serialization.XmlElementAttribute("Code")>  _
        Public Code() As CodeType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public ValueSequencePosition As String
        
        Public VariableNormalModifier As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Source")>  _
        Public Source() As SourceType
        
        <System.Xml.Serialization.XmlElementAttribute("InternalCCRLink")>  _
        Public InternalCCRLink() As InternalCCRLink
        
        <System.Xml.Serialization.XmlElementAttribute("ReferenceID")>  _
        Public ReferenceID() As String
        
        <System.Xml.Serialization.XmlElementAttribute("CommentID")>  _
        Public CommentID() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Signature")>  _
        Public Signature() As PatientKnowledgeTypeSignature
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class SocialHistoryType
        Inherits CCRCodedDataObjectType
        
        Public Episodes As EpisodesType
        
    End Class
    
    ''' <summary>
    ''' XmlInclude registers PlanOfCareType, so the serializer recognizes it where an
    ''' InterventionType is declared and records its runtime type with xsi:type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(PlanOfCareType))>  _
    Public Class InterventionType
        Inherits CCRCodedDataObjectType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Procedure", IsNullable:=false)>  _
        Public Procedures() As ProcedureType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Product", IsNullable:=false)>  _
        Public Products() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Medication", IsNullable:=false)>  _
        Public Medications() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Immunization", IsNullable:=false)>  _
        Public Immunizations() As StructuredProductType
        
        ''' <summary>
        ''' Services and Encounters share EncounterType as the item class, and only their wrapper
        ''' and item names (Services/Service versus Encounters/Encounter) tell them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Service", IsNullable:=false)>  _
        Public Services() As EncounterType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Encounter", IsNullable:=false)>  _
        Public Encounters() As EncounterType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Authorization", IsNullable:=false)>  _
        Public Authorizatons() As AuthorizationType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class AlertType
        Inherits CCRCodedDataObjectType
        
        ''' <summary>
        ''' AlertType reuses the Agent and Reaction classes found on TestType and
        ''' OrderRxHistoryType, again as repeated elements with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Agent")>  _
        Public Agent() As Agent
        
        <System.Xml.Serialization.XmlElementAttribute("Reaction")>  _
        Public Reaction() As Reaction
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ContinuityOfCareRecordPatient
        
        Public ActorID As String
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ActorTypeAddress
        
        Public [Type] As CodedDescriptionType
        
        Public Line1 As String
        
        Public Line2 As String
        
        Public City As String
        
        Public County As String
        
        Public State As String
        
        Public Country As String
        
        Public PostalCode As String
        
        Public Priority As String
        
        Public Status As CodedDescriptionType
        
        ''' <summary>
        ''' XmlAttribute writes Preferred as an attribute on the address element rather than as a
        ''' child element. Because it is a String, no boolean conversion takes place.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Preferred As String
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ActorTypeInformationSystem
        
        Public Name As String
        
        Public [Type] As String
        
        Public Version As String
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ActorTypeOrganization
        
        Public Name As String
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class PersonNameType
        
        ''' <summary>
        ''' Every name part is an array written as repeated sibling elements, so a person can carry
        ''' several Given or Family names in order. A null array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Given")>  _
        Public Given() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Middle")>  _
        Public Middle() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Family")>  _
        Public Family() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Suffix")>  _
        Public Suffix() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Title")>  _
        Public Title() As String
        
        ''' <summary>
        ''' NickName is typed Object, so the serializer writes an xsi:type attribute with each value
        ''' to record its runtime type, unlike the String arrays above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NickName")>  _
        Public NickName() As Object
        
    End Class
    
    ''' <summary>
    ''' Holds at most one birth name, any number of additional names and one current name, each a
    ''' full PersonNameType, plus a single display string.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ActorTypePersonName
        
        Public BirthName As PersonNameType
        
        <System.Xml.Serialization.XmlElementAttribute("AdditionalName")>  _
        Public AdditionalName() As PersonNameType
        
        Public CurrentName As PersonNameType
        
        Public DisplayName As String
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ActorTypePerson
        
        Public Name As ActorTypePersonName
        
        Public DateOfBirth As DateTimeType
        
        Public Gender As CodedDescriptionType
        
    End Class
    
End Namespace
