' Defines culture, process-result and WCF binding-mode enums; the result enum gives many alias
' names to just two values.
Namespace R_Common
    Public Enum eCulture
        ''' <summary>
        ''' Numbering starts at 1, so the default value 0 names no culture.
        ''' </summary>
        English = 1
        Indonesian = 2
        Japan = 3
    End Enum

    Public Enum eProcessResultMode
        Success
        Fail
        ' Other names the screens use for the same two outcomes.
        Normal = Success
        eSuccessfull = Success
        Sukses = Success
        Succedded = Success
        NoError = Success
        Complete = Success
        SimpleProcessCompleteWithoutWarningAndError = Success
        ''' <summary>
        ''' Bracketed because Error is a Visual Basic keyword; like the aliases below it, it equals
        ''' Fail, which is 1.
        ''' </summary>
        [Error] = Fail
        eCompleteWithError = Fail
        Gagal = Fail
        Failed = Fail
        PartialFinish = Fail
        ErrorHeader = Fail
        ErrorBatchMode = Fail
        ErrorProcess = Fail
        ErrorMessageFromBackend = Fail
        SimpleProcessCompleteWithWarningAndError = Fail
    End Enum

    Public Enum eBindingMode
        Regular
        Streaming
    End Enum

End Namespace
