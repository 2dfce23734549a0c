Imports R_Common

''' <summary>
''' Base of the back classes that serve one record: R_GetRecord, R_Save and R_Delete run the
''' subclass's R_Display, R_Saving and R_Deleting and raise any error as an R_Exception.
''' </summary>
Public MustInherit Class R_BusinessObject(Of T)

    Protected MustOverride Function R_Display(ByVal poEntity As T) As T

    Protected MustOverride Sub R_Saving(ByVal poNewEntity As T, ByVal poCRUDMode As eCRUDMode)

    Protected MustOverride Sub R_Deleting(ByVal poEntity As T)

    Public Function R_GetRecord(ByVal poEntity As T) As T
        Dim loEx As New R_Exception()
        Dim loResult As T = Nothing

        Try
            loResult = R_Display(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    ''' <summary>
    ''' Returns the stored record: R_Display of the entity as R_Saving left it.
    ''' </summary>
    Public Function R_Save(ByVal poNewEntity As T, ByVal poCRUDMode As eCRUDMode) As T
        Dim loEx As New R_Exception()
        Dim loResult As T = Nothing

        Try
            R_Saving(poNewEntity, poCRUDMode)
            loResult = R_Display(poNewEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
        Return loResult
    End Function

    Public Sub R_Delete(ByVal poEntity As T)
        Dim loEx As New R_Exception()

        Try
            R_Deleting(poEntity)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

End Class
