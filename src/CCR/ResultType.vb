' Declares the CCR result record: a CCRCodedDataObjectType extended with repeated Procedure and
' Test elements and one coded Substance, in the urn:astm-org:CCR namespace.
Namespace CCR
    
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:astm-org:CCR")>  _
    Public Class ResultType
        Inherits CCRCodedDataObjectType
        
        <System.Xml.Serialization.XmlElementAttribute("Procedure")>  _
        Public Procedure() As ProcedureType
        
        Public Substance As CodedDescriptionType
        
        <System.Xml.Serialization.XmlElementAttribute("Test")>  _
        Public Test() As TestType
        
    End Class
    
End Namespace
