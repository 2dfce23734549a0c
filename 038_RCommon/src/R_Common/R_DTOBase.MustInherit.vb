Namespace R_Common
    ''' <summary>
    ''' Every entity used with R_ICommonServicebase must inherit from this class.
    ''' </summary>
    Partial Public MustInherit Class R_DTOBase

    End Class
End Namespace
