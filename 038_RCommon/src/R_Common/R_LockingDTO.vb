' Defines the locking service's parameters and result; the lock and unlock parameters carry
' identical fields naming company, user, program, table and key.
Namespace R_Common
    <Serializable()>
    Public Structure R_LockPar
        Public Company_Id As String
        Public User_Id As String
        Public Program_Id As String
        Public Table_Name As String

        ''' <summary>
        ''' A single string, so a composite key has to be packed into it.
        ''' </summary>
        Public Key_Value As String
    End Structure

    <Serializable()>
    Public Structure R_UnlockPar
        Public Company_Id As String
        Public User_Id As String
        Public Program_Id As String
        Public Table_Name As String

        Public Key_Value As String
    End Structure

    <Serializable()>
    Public Structure R_StructureLockResult
        Public IsSuccess As Boolean
        Public LockBy As String
        Public Message As String

    End Structure
End Namespace
