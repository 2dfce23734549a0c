' Ties a Crystal report class to the parameter object that goes with it.
Imports System.Data.SqlClient

Namespace Reporting
    Public Interface R_ICrystalProcess
        '=============================================================================================
        '   property
        '=============================================================================================
        Property R_CrystalClass As R_ICrystalClass
        ''' <summary>
        ''' Typed as Object, so any parameter shape fits and users must cast it back.
        ''' </summary>
        Property R_ReportParameter() As Object

    End Interface

End Namespace
