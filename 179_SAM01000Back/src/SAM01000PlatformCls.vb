Imports R_Common
Imports R_BackEnd

''' <summary>
''' A company's platforms (SAX_COMPANY_PLATFORM, one a platform type), with the names of the type
''' (SAB_PLATFORM_TYPE) and of the platform (SAB_PLATFORM).
''' </summary>
Public Class SAM01000PlatformCls
    Inherits R_BusinessObject(Of PlatformDTO)

    Public Function GetPlatformList(pcCompanyId As String) As List(Of PlatformDTOnon)
        ' Only the type and platform ID are read; the rows are ordered by type.
        Return R_Utility.R_ConvertTo(Of PlatformDTOnon)(_Query("SELECT CPLATFORM_TYPE, CPLATFORM_ID FROM SAX_COMPANY_PLATFORM (NOLOCK) WHERE CCOMPANY_ID = @CCOMPANY_ID ORDER BY CPLATFORM_TYPE",
                                                               "@CCOMPANY_ID", pcCompanyId)).ToList()
    End Function

    Protected Overrides Function R_Display(poEntity As PlatformDTO) As PlatformDTO
        ' A.* supplies the stored columns, and the joins add the type and platform names, which
        ' are NULL when those rows are missing. The result is Nothing when the company has no
        ' platform of that type.
        Return R_Utility.R_ConvertTo(Of PlatformDTO)(_Query("SELECT A.*, T.CPLATFORM_TYPE_NAME, P.CPLATFORM_NAME FROM SAX_COMPANY_PLATFORM A (NOLOCK) " &
                                                            "LEFT JOIN SAB_PLATFORM_TYPE T (NOLOCK) ON T.CPLATFORM_TYPE = A.CPLATFORM_TYPE " &
                                                            "LEFT JOIN SAB_PLATFORM P (NOLOCK) ON P.CPLATFORM_ID = A.CPLATFORM_ID " &
                                                            "WHERE A.CCOMPANY_ID = @CCOMPANY_ID AND A.CPLATFORM_TYPE = @CPLATFORM_TYPE",
                                                            "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CPLATFORM_TYPE", poEntity.CPLATFORM_TYPE)).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Add fails on a type the company has already (the table's key).
    ''' </summary>
    Protected Overrides Sub R_Saving(poNewEntity As PlatformDTO, poCRUDMode As eCRUDMode)
        With poNewEntity
            ' A blank CDATENOW takes the server time; otherwise it must match yyyy-MM-dd HH:mm:ss
            ' exactly or ParseExact throws. The same date is used for creation and update.
            Dim loPar As Object() = {"@CCOMPANY_ID", .CCOMPANY_ID, "@CPLATFORM_TYPE", .CPLATFORM_TYPE, "@CPLATFORM_ID", .CPLATFORM_ID, "@CASSEMBLY_NAME", .CASSEMBLY_NAME,
                                     "@LVERIFICATION_SERVICE", .LVERIFICATION_SERVICE, "@CUSER_ID", .CUSER_ID,
                                     "@DDATE", If(String.IsNullOrWhiteSpace(.CDATENOW), Date.Now, Date.ParseExact(.CDATENOW, "yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture))}
            If poCRUDMode = eCRUDMode.AddMode Then
                ' On add, CUSER_ID is stored as both creator and updater.
                _Execute("INSERT INTO SAX_COMPANY_PLATFORM (CCOMPANY_ID, CPLATFORM_TYPE, CPLATFORM_ID, CASSEMBLY_NAME, LVERIFICATION_SERVICE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) " &
                         "VALUES (@CCOMPANY_ID, @CPLATFORM_TYPE, @CPLATFORM_ID, @CASSEMBLY_NAME, @LVERIFICATION_SERVICE, @CUSER_ID, @DDATE, @CUSER_ID, @DDATE)", loPar)
            ElseIf poCRUDMode = eCRUDMode.EditMode Then
                ' Edit can change the platform, the assembly and the verification flag, but not
                ' the type, which together with the company is the key.
                _Execute("UPDATE SAX_COMPANY_PLATFORM SET CPLATFORM_ID = @CPLATFORM_ID, CASSEMBLY_NAME = @CASSEMBLY_NAME, LVERIFICATION_SERVICE = @LVERIFICATION_SERVICE, " &
                         "CUPDATE_BY = @CUSER_ID, DUPDATE_DATE = @DDATE WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPLATFORM_TYPE = @CPLATFORM_TYPE", loPar)
            End If
        End With
    End Sub

    Protected Overrides Sub R_Deleting(poEntity As PlatformDTO)
        ' Removes only the one type's row for that company.
        _Execute("DELETE FROM SAX_COMPANY_PLATFORM WHERE CCOMPANY_ID = @CCOMPANY_ID AND CPLATFORM_TYPE = @CPLATFORM_TYPE",
                 "@CCOMPANY_ID", poEntity.CCOMPANY_ID, "@CPLATFORM_TYPE", poEntity.CPLATFORM_TYPE)
    End Sub
End Class
