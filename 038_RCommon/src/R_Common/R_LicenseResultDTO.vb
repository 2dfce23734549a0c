Namespace R_Common
End Namespace
