Namespace melralin.solutions.globals

    ''' <summary>The program's shared settings and current ids, and the helpers every screen calls.</summary>
    Public Module swglobals

        Public gnCurrentPatientId As Integer

    End Module

End Namespace
