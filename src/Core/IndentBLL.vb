Namespace Cylaza.Mediware.CAS.Core
    Public Class IndentBLL

        ' The department requests not yet served that match the condition the page builds on STRMEDMAST.
        Public Function GetPendingDepartmentRequest(ByVal condition As String) As DataTable
            Return GetDataTable("SELECT STRMEDMAST.SRC_SLNO, STRMEDMAST.SRD_PRIORITY, STRMEDMAST.SR_NO, STRMEDMAST.SRD_DATE, " &
                                "OUCODEMAST.OUC_DESC, STRMEDMAST.SRC_REQUEST FROM STRMEDMAST " &
                                "LEFT JOIN OUCODEMAST ON OUCODEMAST.OUC_CODE = STRMEDMAST.SRC_OUCODE " &
                                "WHERE NOT STRMEDMAST.SRC_SERVED AND " & condition &
                                " ORDER BY STRMEDMAST.SRD_DATE, STRMEDMAST.SRC_SLNO")
        End Function
    End Class
End Namespace
