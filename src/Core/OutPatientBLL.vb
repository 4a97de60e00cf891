Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Out-patient business class; the appointment page only creates it.</summary>
    Public Class OutPatientBLL
    End Class
End Namespace
