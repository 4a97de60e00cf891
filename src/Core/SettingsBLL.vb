Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class SettingsBLL
        ''' <summary>The hospital's settings row.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            ' The query expects one settings row: with none, Rows(0) throws. Any row after the
            ' first is ignored.
            Dim row As DataRow = Db.Query("SELECT HS_PTNO_PREFIX, HS_PTNO_DIGITS FROM HOSPITAL_SETTINGS LIMIT 1").Rows(0)
            ' CInt converts the stored digit count, so the column must hold a number.
            Return New HospitalSettingsDto With {.PatientNoPrefix = row("HS_PTNO_PREFIX").ToString(), .PatientNoDigits = CInt(row("HS_PTNO_DIGITS"))}
        End Function
    End Class
End Namespace
