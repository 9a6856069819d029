Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class SettingsBLL

        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            ' Only the first row is used, whatever the table holds.
            Dim table As DataTable = GetDataTable("SELECT HS_WEBIMAGEPATH FROM HOSPITALSETTINGS")
            If table.Rows.Count > 0 Then
                ' A NULL column becomes an empty string through ToString, while no row at all
                ' leaves WebImagePath as Nothing.
                settings.WebImagePath = table.Rows(0)("HS_WEBIMAGEPATH").ToString()
            End If
            Return settings
        End Function
    End Class
End Namespace
