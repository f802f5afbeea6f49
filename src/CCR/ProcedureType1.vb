' Defines XmlSerializer mappings for a CCR procedure and for the medication structures reached
' from it and from related records. These cover structured products with their dose directions,
' vehicles, refills, fulfillment history and reactions. ProcedureType declares its own identifying
' and provenance fields and then the same location, timing, indication, instruction and consent
' run as EncounterType, plus product, substance, method, position and site. Direction ties the
' timing classes to DoseCalculationType, whose two subclasses are registered through XmlInclude.
' Reaction and ReactionIntervention lead back into ProcedureType, StructuredProductType and
' EncounterType, so the types nest recursively.
Namespace CCR
    
    ''' <summary>
    ''' Unlike EncounterType and ResultType, ProcedureType inherits nothing. Its header fields are
    ''' declared here directly, so edits to CCRCodedDataObjectType do not reach it.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ProcedureType
        
        Public CCRDataObjectID As String
        
        ''' <summary>
        ''' DateTime is an array, so a procedure may carry several dates, each written as a DateTime
        ''' sibling.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DateTime")>  _
        Public DateTime() As DateTimeType
        
        Public IDs As IDType
        
        Public [Type] As CodedDescriptionType
        
        Public Description As CodedDescriptionType
        
        Public Status As CodedDescriptionType
        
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
        
        ''' <summary>
        ''' From here through Consent the fields, element names and order match EncounterType, so
        ''' both serialize this run identically. Edits to one side need the same change on the other
        ''' to keep them matching.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Locations() As Location
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Practitioner", IsNullable:=false)>  _
        Public Practitioners() As ActorReferenceType
        
        <System.Xml.Serialization.XmlElementAttribute("Frequency")>  _
        Public Frequency() As FrequencyType
        
        <System.Xml.Serialization.XmlElementAttribute("Interval")>  _
        Public Interval() As IntervalType
        
        <System.Xml.Serialization.XmlElementAttribute("Duration")>  _
        Public Duration() As DurationType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Indication", IsNullable:=false)>  _
        Public Indications() As IndicationType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Instruction", IsNullable:=false)>  _
        Public Instructions() As CodedDescriptionType
        
        Public Consent As CCRCodedDataObjectType
        
        ''' <summary>
        ''' Products wraps StructuredProductType items as Product children. Method, Position and
        ''' Site below use the subclasses that add sequence positions, unlike TestType.Method.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Product", IsNullable:=false)>  _
        Public Products() As StructuredProductType
        
        Public Substance As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Method")>  _
        Public Method() As MethodType
        
        <System.Xml.Serialization.XmlElementAttribute("Position")>  _
        Public Position() As PositionType
        
        ''' <summary>
        ''' Site uses SiteType, the same class Direction uses, so both carry a site position and
        ''' modifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Site")>  _
        Public Site() As SiteType
        
    End Class
    
    ''' <summary>
    ''' XmlRoot lets Location be serialized on its own as a top-level CCR element. As an item inside
    ''' a Locations wrapper it is written under the element name Location.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:astm-org:CCR", IsNullable:=false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class Location
        
        Public Description As CodedDescriptionType
        
        Public Actor As ActorReferenceType
        
    End Class
    
    ''' <summary>
    ''' FrequencyType and IntervalType share one shape: a coded description, a text Value with
    ''' Units, repeated codes and a position and modifier pair.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class FrequencyType
        
        Public Description As CodedDescriptionType
        
        Public Value As String
        
        Public Units As DurationTypeUnits
        
        <System.Xml.Serialization.XmlElementAttribute("Code")>  _
        Public Code() As CodeType
        
        ''' <summary>
        ''' Like the other sequence positions, this is xs:integer held as String and is never parsed
        ''' into a number, so text such as 007 keeps its leading zeros.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public FrequencySequencePosition As String
        
        Public VariableFrequencyModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class IntervalType
        
        Public Description As CodedDescriptionType
        
        Public Value As String
        
        Public Units As DurationTypeUnits
        
        <System.Xml.Serialization.XmlElementAttribute("Code")>  _
        Public Code() As CodeType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public IntervalSequencePosition As String
        
        Public VariableIntervalModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' An indication combines a PRN flag with repeated descriptions, problems and physiological
    ''' parameters. It then repeats NormalType's provenance fields before its own position and
    ''' modifier.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class IndicationType
        
        Public PRNFlag As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Description")>  _
        Public Description() As CodedDescriptionType
        
        ''' <summary>
        ''' Reuses ProblemType, the class Agent lists under its Problems wrapper, but here as
        ''' unwrapped repeated elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Problem")>  _
        Public Problem() As ProblemType
        
        <System.Xml.Serialization.XmlElementAttribute("PhysiologicalParameter")>  _
        Public PhysiologicalParameter() As IndicationTypePhysiologicalParameter
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public IndicationSequencePosition As String
        
        Public MultipleIndicationModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' StructuredProductType extends CCRCodedDataObjectType and is the item class for the Product,
    ''' Medication and Immunization lists on InterventionType, ReactionIntervention, Agent and
    ''' ProcedureType.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class StructuredProductType
        Inherits CCRCodedDataObjectType
        
        <System.Xml.Serialization.XmlElementAttribute("Product")>  _
        Public Product() As StructuredProductTypeProduct
        
        <System.Xml.Serialization.XmlElementAttribute("Quantity")>  _
        Public Quantity() As QuantityType
        
        ''' <summary>
        ''' No item name is given, so each child takes the type name Direction inside a Directions
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Directions() As Direction
        
        ''' <summary>
        ''' PatientInstructions and FulfillmentInstructions both name their items Instruction, so
        ''' only the wrapper element tells a reader which list an instruction belongs to.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Instruction", IsNullable:=false)>  _
        Public PatientInstructions() As InstructionType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Instruction", IsNullable:=false)>  _
        Public FulfillmentInstructions() As InstructionType
        
        ''' <summary>
        ''' Each Refill item may repeat Number, Quantity, DateTime and Comment, so one refill entry
        ''' can record several of each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Refill", IsNullable:=false)>  _
        Public Refills() As StructuredProductTypeRefill
        
        Public SeriesNumber As String
        
        Public Consent As CCRCodedDataObjectType
        
        ''' <summary>
        ''' Reaction is a single object here but an array on AlertType and OrderRxHistoryType, so at
        ''' most one reaction element is written per product.
        ''' </summary>
        Public Reaction As Reaction
        
        ''' <summary>
        ''' The Fulfillment items are OrderRxHistoryType, which declares its own ProductName,
        ''' BrandName and Strength rather than reusing StructuredProductTypeProduct.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Fulfillment", IsNullable:=false)>  _
        Public FulfillmentHistory() As OrderRxHistoryType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class StructuredProductTypeProduct
        
        Public ProductName As CodedDescriptionType
        
        Public BrandName As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Strength")>  _
        Public Strength() As StructuredProductTypeProductStrength
        
        <System.Xml.Serialization.XmlElementAttribute("Form")>  _
        Public Form() As StructuredProductTypeProductForm
        
        <System.Xml.Serialization.XmlElementAttribute("Concentration")>  _
        Public Concentration() As StructuredProductTypeProductConcentration
        
        <System.Xml.Serialization.XmlElementAttribute("Size")>  _
        Public Size() As StructuredProductTypeProductSize
        
        Public Manufacturer As ActorReferenceType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public ProductSequencePosition As String
        
        Public MultipleProductModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Form and Size extend CodedDescriptionType, so each writes the inherited coded fields first
    ''' and then its own position and modifier.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class StructuredProductTypeProductForm
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public FormSequencePosition As String
        
        Public MultipleFormModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class StructuredProductTypeProductSize
        Inherits CodedDescriptionType
        
        ''' <summary>
        ''' Nests a wrapped list inside the Size element, giving Size/Dimensions/Dimension. A null
        ''' array omits the Dimensions wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Dimension", IsNullable:=false)>  _
        Public Dimensions() As StructuredProductTypeProductSizeDimension
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public SizeSequencePosition As String
        
        Public VariableSizeModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Apart from Description, DoseIndicator, DeliveryMethod, StopIndicator and the position and
    ''' modifier pair, every member is an array of repeated siblings. A single direction can
    ''' therefore hold several doses, routes, sites and timings together.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:astm-org:CCR", IsNullable:=false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class Direction
        
        Public Description As CodedDescriptionType
        
        Public DoseIndicator As CodedDescriptionType
        
        Public DeliveryMethod As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Dose")>  _
        Public Dose() As DirectionDose
        
        ''' <summary>
        ''' DoseCalculation and DoseRestriction both derive from DoseCalculationType, so each
        ''' element writes Dose, Variable and CalculationEquation before its own Rate, position and
        ''' modifier.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DoseCalculation")>  _
        Public DoseCalculation() As DirectionDoseCalculation
        
        <System.Xml.Serialization.XmlElementAttribute("Vehicle")>  _
        Public Vehicle() As VehicleType
        
        <System.Xml.Serialization.XmlElementAttribute("Route")>  _
        Public Route() As DirectionRoute
        
        <System.Xml.Serialization.XmlElementAttribute("Site")>  _
        Public Site() As SiteType
        
        <System.Xml.Serialization.XmlElementAttribute("AdministrationTiming")>  _
        Public AdministrationTiming() As DirectionAdministrationTiming
        
        ''' <summary>
        ''' Frequency, Interval and Duration reuse the classes that ProcedureType and EncounterType
        ''' use.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Frequency")>  _
        Public Frequency() As FrequencyType
        
        <System.Xml.Serialization.XmlElementAttribute("Interval")>  _
        Public Interval() As IntervalType
        
        <System.Xml.Serialization.XmlElementAttribute("Duration")>  _
        Public Duration() As DurationType
        
        <System.Xml.Serialization.XmlElementAttribute("DoseRestriction")>  _
        Public DoseRestriction() As DirectionDoseRestriction
        
        ''' <summary>
        ''' Indication is a set of unwrapped repeated elements here, whereas ProcedureType wraps its
        ''' Indications.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Indication")>  _
        Public Indication() As IndicationType
        
        Public StopIndicator As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public DirectionSequencePosition As String
        
        Public MultipleDirectionModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class DirectionDoseCalculation
        Inherits DoseCalculationType
        
        <System.Xml.Serialization.XmlElementAttribute("Rate")>  _
        Public Rate() As RateType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public CalculationSequencePosition As String
        
        Public VariableCalculationModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Both subclasses are registered, so a field declared as DoseCalculationType can hold either
    ''' one and the serializer records the runtime type with xsi:type. Without these attributes,
    ''' serializing a subclass instance through a base-typed field throws an
    ''' InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DirectionDoseRestriction)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DirectionDoseCalculation))>  _
    Public Class DoseCalculationType
        
        Public Dose As MeasureType
        
        <System.Xml.Serialization.XmlElementAttribute("Variable")>  _
        Public Variable() As DoseCalculationTypeVariable
        
        ''' <summary>
        ''' Pairs a text Value with repeated codes, and nothing in these classes evaluates the
        ''' equation text.
        ''' </summary>
        Public CalculationEquation As DoseCalculationTypeCalculationEquation
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class DoseCalculationTypeCalculationEquation
        
        Public Value As String
        
        <System.Xml.Serialization.XmlElementAttribute("Code")>  _
        Public Code() As CodeType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class DirectionDoseRestriction
        Inherits DoseCalculationType
        
        <System.Xml.Serialization.XmlElementAttribute("Rate")>  _
        Public Rate() As RateType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public RestrictionSequencePosition As String
        
        Public VariableRestrictionModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Carries its own product, manufacturer, IDs and quantity fields. Unlike ProcedureType, it
    ''' holds InternalCCRLink as a single object, so at most one link element is written.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class VehicleType
        
        Public Description As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Product")>  _
        Public Product() As VehicleTypeProduct
        
        Public Manufacturer As ActorReferenceType
        
        Public IDs As IDType
        
        <System.Xml.Serialization.XmlElementAttribute("Quantity")>  _
        Public Quantity() As VehicleTypeQuantity
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public VehicleSequencePosition As String
        
        Public MultipleVehicleModifier As CodedDescriptionType
        
        Public InternalCCRLink As InternalCCRLink
        
    End Class
    
    ''' <summary>
    ''' Follows StructuredProductTypeProduct's layout with Vehicle-prefixed part classes, except
    ''' that it has no Manufacturer; that sits on VehicleType instead.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class VehicleTypeProduct
        
        Public ProductName As CodedDescriptionType
        
        Public BrandName As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Strength")>  _
        Public Strength() As VehicleTypeProductStrength
        
        <System.Xml.Serialization.XmlElementAttribute("Form")>  _
        Public Form() As VehicleTypeProductForm
        
        <System.Xml.Serialization.XmlElementAttribute("Concentration")>  _
        Public Concentration() As VehicleTypeProductConcentration
        
        <System.Xml.Serialization.XmlElementAttribute("Size")>  _
        Public Size() As VehicleTypeProductSize
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public ProductSequencePosition As String
        
        Public MultipleProductModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class VehicleTypeProductForm
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public FormSequencePosition As String
        
        Public MultipleFormModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Unlike StructuredProductTypeProductSize, this size has no Dimensions list.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class VehicleTypeProductSize
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public SizeSequencePosition As String
        
        Public VariableSizeModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class DirectionRoute
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public RouteSequencePosition As String
        
        Public MultipleRouteModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class SiteType
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public SiteSequencePosition As String
        
        Public MultipleSiteModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class InstructionType
        Inherits CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public instructionSequencePosition As String
        
        Public MultipleInstructionModifier As CodedDescriptionType
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class StructuredProductTypeRefill
        
        ''' <summary>
        ''' Number repeats and is declared xs:integer but held as String, so several refill numbers
        ''' may appear and none is converted to a .NET number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Number", DataType:="integer")>  _
        Public Number() As String
        
        <System.Xml.Serialization.XmlElementAttribute("Quantity")>  _
        Public Quantity() As QuantityType
        
        Public Status As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("DateTime")>  _
        Public DateTime() As DateTimeType
        
        <System.Xml.Serialization.XmlElementAttribute("Comment")>  _
        Public Comment() As CommentType
        
    End Class
    
    ''' <summary>
    ''' Identifies a comment by CommentObjectID and a single DateTime, and lists its sources as
    ''' ActorReferenceType rather than SourceType.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class CommentType
        
        Public CommentObjectID As String
        
        Public DateTime As DateTimeType
        
        Public [Type] As CodedDescriptionType
        
        Public Description As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Source")>  _
        Public Source() As ActorReferenceType
        
        <System.Xml.Serialization.XmlElementAttribute("ReferenceID")>  _
        Public ReferenceID() As String
        
    End Class
    
    ''' <summary>
    ''' XmlRoot lets Reaction be a top-level CCR element, and its Interventions list wraps
    ''' ReactionIntervention items as Intervention children.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:astm-org:CCR", IsNullable:=false),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class Reaction
        
        Public Description As CodedDescriptionType
        
        Public Status As CodedDescriptionType
        
        Public Severity As CodedDescriptionType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Intervention", IsNullable:=false)>  _
        Public Interventions() As ReactionIntervention
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public ReactionSequencePosition As String
        
        Public MultipleReactionModifier As CodedDescriptionType
        
    End Class
    
    ''' <summary>
    ''' Declares ProcedureType's header fields except IDs, then the first six lists of
    ''' InterventionType with the same wrapper and item names but no authorization list.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ReactionIntervention
        
        Public CCRDataObjectID As String
        
        <System.Xml.Serialization.XmlElementAttribute("DateTime")>  _
        Public DateTime() As DateTimeType
        
        Public [Type] As CodedDescriptionType
        
        Public Description As CodedDescriptionType
        
        Public Status As CodedDescriptionType
        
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
        
        ''' <summary>
        ''' Procedures leads back to ProcedureType, and Products leads to StructuredProductType,
        ''' whose Reaction comes here again. An instance graph that loops through these would make
        ''' XmlSerializer throw, so only tree-shaped data can be written.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Procedure", IsNullable:=false)>  _
        Public Procedures() As ProcedureType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Product", IsNullable:=false)>  _
        Public Products() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Medication", IsNullable:=false)>  _
        Public Medications() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Immunization", IsNullable:=false)>  _
        Public Immunizations() As StructuredProductType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Service", IsNullable:=false)>  _
        Public Services() As EncounterType
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Encounter", IsNullable:=false)>  _
        Public Encounters() As EncounterType
        
    End Class
    
End Namespace
