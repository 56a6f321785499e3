Namespace Cylaza.Mediware.CAS.Core

    Public Class LabResultBLL

        ''' <summary>
        ''' PG_CODE and PGC_DESC of the procedure groups of the module that the user may see.
        ''' </summary>
        Public Function GetProcedureGroups(ByVal moduleCode As String, ByVal userCode As String) As DataTable
            Return DataAccess.GetDataTable("SELECT g.pg_code, g.pgc_desc FROM procedure_group g JOIN user_procedure_group u ON u.pg_code = g.pg_code " &
                                           "WHERE g.pgc_module = @p0 AND u.us_code = @p1", moduleCode, userCode)
        End Function

    End Class

End Namespace
