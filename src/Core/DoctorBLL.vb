Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class DoctorBLL
        ''' <summary>The doctors, columns DoCode and DocName; each filter that is not empty narrows the list.</summary>
        Public Function GetDatatable(doctorCode As String, doctorName As String, department As String, speciality As String) As DataTable
            ' WHERE 1=1 lets each filter below append " AND ..." without checking whether it is
            ' the first condition.
            Dim sql As String = "SELECT DO_CODE AS ""DoCode"", DOC_NAME AS ""DocName"" FROM DOCTOR WHERE 1=1"
            Dim parameters As New List(Of NpgsqlParameter)
            ' In Visual Basic, Nothing compares equal to "", so a null filter is skipped the same
            ' way an empty one is.
            If doctorCode <> "" Then sql &= " AND DO_CODE = @code" : parameters.Add(New NpgsqlParameter("code", doctorCode))
            ' The name is matched anywhere in DOC_NAME, ignoring case: "meera" becomes '%' ||
            ' 'MEERA' || '%' and matches Meera Nair. The typed text stays a bound parameter and is
            ' never spliced into the SQL.
            If doctorName <> "" Then sql &= " AND UPPER(DOC_NAME) LIKE '%' || UPPER(@name) || '%'" : parameters.Add(New NpgsqlParameter("name", doctorName))
            If department <> "" Then sql &= " AND DOC_DEPARTMENT = @department" : parameters.Add(New NpgsqlParameter("department", department))
            If speciality <> "" Then sql &= " AND DOC_SPECIALITY = @speciality" : parameters.Add(New NpgsqlParameter("speciality", speciality))
            Return Db.Query(sql & " ORDER BY DOC_NAME", parameters.ToArray())
        End Function
    End Class
End Namespace
