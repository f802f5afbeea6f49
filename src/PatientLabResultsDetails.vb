' Declares part of a form class deriving from swfrmStandard: three integer key fields and a set of
' text box and label controls, with no behavior of its own in this part.
Imports PatientActivities


Imports Melralin.SmartForms
Imports Melralin.SmartForms.Templates
Imports Melralin.SOAP
Imports Melralin.SOAP.Elements
Imports OfficeActivities


Partial Public Class PatientLabResultsDetails
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    ''' <summary>
    ''' A class-level Dim is Private, and like the other integer keys it starts at 0 until code
    ''' elsewhere in the class assigns it.
    ''' </summary>
    Dim _LabResultId As Integer
    Dim _LabResultTestId As Integer
    ''' <summary>
    ''' WithEvents lets methods in any part of this partial class handle these controls' events
    ''' through Handles clauses, and Friend exposes the controls across the assembly.
    ''' </summary>
    Friend WithEvents txtDirFirstName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel29 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirIdentifierType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents lblIdentifierType As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel58 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel59 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel63 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtDirSuffix As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtDirPrefix As Melralin.Solutions.swWindowControls.swTextBox
    Dim _LabResultObservId As Integer
    ''' <summary>
    ''' Stays Nothing until something assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
