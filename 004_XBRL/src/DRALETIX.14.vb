Partial Module DRALETIX

    ''' <summary>
    ''' Screen names; a member's name is the table name passed to LoadVerticleSpreadDetails.
    ''' </summary>
    Public Enum EnumScreens
        NotesSegmentReporting
    End Enum

    ''' <summary>
    ''' The values intNatureOfReport holds: 0 standalone, 1 consolidated. ReportType (a project
    ''' import alias) names this enum too.
    ''' </summary>
    Public Enum enumNatureOfReport As Byte
        Standalone = 0
        Consolidated = 1
    End Enum

    ''' <summary>
    ''' Status of a row of the validation grid, which picks the back colour of the flagged cell.
    ''' </summary>
    Public Enum enumValidationStatus
        Valid
        NotValid
        Information
        NoAuditingProcedure
    End Enum

End Module
