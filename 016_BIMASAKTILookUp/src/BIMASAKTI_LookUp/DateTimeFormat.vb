Namespace BIMASAKTI_LookUp
    ''' <summary>
    ''' Members take implicit values from 0 (DateOnly) to 6, so inserting or reordering members
    ''' shifts them.
    ''' </summary>
    Public Enum DateTimeFormat
        DateOnly
        TimeOnly
        DateAndTime
        DateChar8
        TimeChar5
        SmallDateAndTime
        LongDateAndTime
    End Enum
End Namespace
