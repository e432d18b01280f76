' Defines the license kinds as integer codes starting at 1.
Imports Microsoft.Office.Interop

Partial Module DRALETIX

#Region "API Functions"
    Public Enum License_Type As Integer
        DEMO_ACTIVE = 1

        ''' <summary>
        ''' Unnumbered members count up from DEMO_ACTIVE, so this is 2 and the last is 7.
        ''' </summary>
        LIC_GOLD
        LIC_GOLDMultiuser

        LIC_PLATINUM
        LIC_PLATINUMMultiuser

        LIC_STANDARD
        LIC_STANDARDMultiuser

    End Enum

#End Region

End Module
