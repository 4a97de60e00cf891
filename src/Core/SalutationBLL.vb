Namespace Cylaza.Mediware.CAS.Core
    Public Class SalutationBLL
        ''' <summary>The salutations, columns SaCode and SaAlias.</summary>
        Public Function RetrieveAsDt() As DataTable
            ' Rows are ordered by SA_CODE, not by alias, so the list keeps the stored code order.
            Return Db.Query("SELECT SA_CODE AS ""SaCode"", SA_ALIAS AS ""SaAlias"" FROM SALUTATION ORDER BY SA_CODE")
        End Function
    End Class
End Namespace
