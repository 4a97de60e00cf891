Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class PatientBLL
        ''' <summary>The patient number as the patient table stores it: trimmed, upper case, and
        ''' when only digits were typed, the hospital's prefix and zero padding in front.</summary>
        Public Function PatientNumberConvert(patientNo As String) As String
            Dim ptNo As String = patientNo.Trim().ToUpperInvariant()
            If ptNo = "" OrElse Not ptNo.All(AddressOf Char.IsDigit) Then Return ptNo
            Dim settings As HospitalSettingsDto = New SettingsBLL().GetHospitalSettings()
            Return settings.PatientNoPrefix & ptNo.PadLeft(settings.PatientNoDigits, "0"c)
        End Function

        ''' <summary>The front desk's appointment list; condition is a WHERE fragment that starts with AND,
        ''' over patients A, salutations B, appointments C and doctors D.</summary>
        Public Function GetFrontDeskDatatable(condition As String) As DataTable
            Return Db.Query("SELECT A.PT_NO AS ""PtNo"", B.SA_ALIAS AS ""Salutation"", C.PTC_NAME AS ""PtFullName"", " &
                "TO_CHAR(C.PTD_DATE, 'DD/MM/YYYY HH12:MI AM') AS ""APPOINMENTDATE"", " &
                "C.PTC_ADD1 || ', ' || COALESCE(A.PTC_ADD2, '') AS ""ADDRESS"", C.PTC_ADD1 AS ""PtAddress1"", " &
                "A.PTC_LOPHONE AS ""PtPhone"", C.PTC_MOBILE AS ""PtMobile"", D.DOC_NAME AS ""DOCTORNAME"", " &
                "TO_CHAR(C.ADD_DATE, 'DD/MM/YYYY HH12:MI AM') AS ""BOOKINGDATE"", C.ADN_TOKEN AS ""TOKEN"", E.USC_NAME AS ""USC_NAME"", " &
                "A.PTC_ALERT_REMARKS AS ""PtAlertRemarks"", CASE WHEN C.ADC_CANCEL = 'Y' THEN 'Cancelled' ELSE 'Active' END AS ""CANCELED"", " &
                "CASE WHEN C.ADC_STANDBY = 'Y' THEN 'Yes' ELSE 'No' END AS ""STANDBY"" " &
                "FROM APPOINTMENT C JOIN PATIENT A ON A.PT_NO = C.PT_NO JOIN SALUTATION B ON B.SA_CODE = A.SA_CODE " &
                "JOIN DOCTOR D ON D.DO_CODE = C.DO_CODE LEFT JOIN USERS E ON E.USR_ID = C.USR_ID " &
                "WHERE 1=1 " & condition & " ORDER BY C.PTD_DATE")
        End Function
    End Class
End Namespace
