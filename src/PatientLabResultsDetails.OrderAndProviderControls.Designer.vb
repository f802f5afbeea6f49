Imports Melralin.Solutions.swWindowControls

Partial Public Class PatientLabResultsDetails
    Inherits Melralin.Solutions.swfrmStandard.swfrmStandard

    Friend WithEvents txtOrdSpecimenAction As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel36 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPgUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel40 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPgUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel41 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPgNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel42 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdPgNumberIdent As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel43 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdFoUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel23 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdFoUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel37 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdFoNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel38 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOrdFoNumberIdent As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel39 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOIndentifierType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel1 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel3 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel19 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPONamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel47 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel45 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOCountry As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel46 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOCounty As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel44 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPOName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel17 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatRace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel16 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatGender As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel11 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatDateofBirth As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOPNameType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel48 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPUniversalType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel49 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPUniversalId As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel50 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPNamespace As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel51 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPSuffix As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents txtOPPrefix As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel54 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents SwLabel55 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPMiddle As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel56 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPIdentifier As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel57 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPLastName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel60 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPFirstName As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel62 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtOPIdentifierType As Melralin.Solutions.swWindowControls.swTextBox
    Friend WithEvents SwLabel61 As Melralin.Solutions.swWindowControls.swLabel
    Friend WithEvents txtPatSuffix As Melralin.Solutions.swWindowControls.swTextBox
End Class
