Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class PharmacyBLL

        Public Function GetPharmacyByOuCode(ByVal ouCode As String) As DataTable
            ' The OU code goes in as a bound parameter rather than SQL text, and an unknown code
            ' gives zero rows.
            Return GetDataTable("SELECT PH_CODE, PH_OUCODE FROM PHARMACYMAST WHERE PH_OUCODE = @ouCode", New NpgsqlParameter("ouCode", ouCode))
        End Function
    End Class
End Namespace
