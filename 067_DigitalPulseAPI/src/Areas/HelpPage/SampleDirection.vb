Namespace Areas.HelpPage
    ''' <summary>
    ''' Indicates whether the sample is a request or a response.
    ''' </summary>
    Public Enum SampleDirection
        Request = 0
        Response
    End Enum
End Namespace
