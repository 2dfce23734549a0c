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
        ' Names other screens use. The server keeps dates as yyyyMMdd text and times as HH:mm, so
        ' these share the values of DateChar8, TimeChar5 and DateAndTime (YYYYMMDD is yyyyMMdd).
        yyyyMMdd = DateChar8
        YearMonthDate = DateChar8
        UTCDATE = DateChar8
        ClFormat = DateChar8
        compact_Date = DateChar8
        IS_DATE = DateChar8
        Time = TimeChar5
        DateTime2 = DateAndTime
        ddMMyyyy = 7
    End Enum
End Namespace
