Namespace R_Common
    ''' <summary>
    ''' Starts at 1, so an unset value of 0 matches no member.
    ''' </summary>
    Public Enum eCulture
        English = 1
        Indonesian = 2
        Japan = 3
    End Enum

    Public Enum eProcessResultMode
        Success
        Fail
    End Enum

    Public Enum eBindingMode
        Regular
        Streaming
    End Enum

End Namespace
