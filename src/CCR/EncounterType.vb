' Maps two CCR records onto XmlSerializer in the urn:astm-org:CCR namespace. The first is an
' encounter with its locations, practitioners, timing, indications, instructions and consent. The
' second is a fulfillment-history entry that names how, by whom and what product was dispensed.
' Both extend CCRCodedDataObjectType, whose members are written first, followed by the fields here
' in declaration order.
Namespace CCR
    
    ''' <summary>
    ''' XmlInclude registers GoalType so the serializer recognizes it where EncounterType is
    ''' declared and writes its runtime type with xsi:type.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GoalType))>  _
    Public Class EncounterType
        Inherits CCRCodedDataObjectType
        
        ''' <summary>
        ''' Written as a Locations wrapper with Location children. A null array omits the wrapper,
        ''' an empty one writes it empty, and null entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Locations() As Location
        
        <System.Xml.Serialization.XmlArrayItemAttribute("Practitioner", IsNullable:=false)>  _
        Public Practitioners() As ActorReferenceType
        
        ''' <summary>
        ''' XmlElement flattens the array into repeated Frequency siblings with no wrapper element,
        ''' and Interval and Duration do the same.
        ''' </summary>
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
        
    End Class
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class OrderRxHistoryType
        Inherits CCRCodedDataObjectType
        
        Public FulfillmentMethod As CodedDescriptionType
        
        Public Provider As ActorReferenceType
        
        Public Location As ActorReferenceType
        
        <System.Xml.Serialization.XmlElementAttribute("Reaction")>  _
        Public Reaction() As Reaction
        
        Public ProductName As CodedDescriptionType
        
        ''' <summary>
        ''' Plain text here, whereas StructuredProductTypeProduct holds BrandName as a
        ''' CodedDescriptionType.
        ''' </summary>
        Public BrandName As String
        
        Public Manufacturer As ActorReferenceType
        
        <System.Xml.Serialization.XmlElementAttribute("Strength")>  _
        Public Strength() As MeasureType
        
        <System.Xml.Serialization.XmlElementAttribute("Form")>  _
        Public Form() As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Concentration")>  _
        Public Concentration() As MeasureType
        
        <System.Xml.Serialization.XmlElementAttribute("Quantity")>  _
        Public Quantity() As MeasureType
        
        <System.Xml.Serialization.XmlElementAttribute("LabelInstructions")>  _
        Public LabelInstructions() As InstructionType
        
        Public SeriesNumber As String
        
    End Class
    
End Namespace
