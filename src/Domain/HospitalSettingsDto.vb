Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>The hospital's settings row (table HOSPITAL_SETTINGS).</summary>
    Public Class HospitalSettingsDto
        ''' <summary>Letters put in front of a patient number typed as digits only, e.g. PT.</summary>
        Public Property PatientNoPrefix As String = ""
        ''' <summary>How many digits follow the prefix, zero padded.</summary>
        Public Property PatientNoDigits As Integer
    End Class
End Namespace
