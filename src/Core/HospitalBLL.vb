Namespace Cylaza.Sysatro.CAS.Core
    ' The portal's own hospital.
    Public Class HospitalBLL
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of Domain.HospitalDto)
            Dim values As New List(Of Object)
            Dim hospitals As New List(Of Domain.HospitalDto)
            For Each row As DataRow In Query("SELECT hospitalcode FROM hospital WHERE " & criteria.ToSql(values), values.ToArray()).Rows
                hospitals.Add(New Domain.HospitalDto With {.HospitalCode = CStr(row("hospitalcode"))})
            Next
            Return hospitals
        End Function
    End Class

    ' The hospitals of the group.
    Public Class MultiHospitalBLL
        ''' <summary>
        ''' The quoted aliases keep the mixed-case column names, which PostgreSQL would otherwise
        ''' fold to lower case, so readers of the table can use "MH_Code" and "MultiHospitalName".
        ''' </summary>
        Public Function RetrieveAsDt(ByVal criteria As Criteria) As DataTable
            Dim values As New List(Of Object)
            Return Query("SELECT mh_code AS ""MH_Code"", multihospitalname AS ""MultiHospitalName"" FROM multi_hospital WHERE " & criteria.ToSql(values) & " ORDER BY multihospitalname", values.ToArray())
        End Function
    End Class

    ' The doctors of a hospital.
    Public Class DoctorBLL
        Public Function RetrieveAsDt(ByVal criteria As Criteria, ByVal hospitalCode As String) As DataTable
            ' The hospital code goes in first to take @p0, and ToSql numbers the conditions after
            ' it. One condition gives "mh_code = @p0 AND (x = @p1)". The parentheses keep an OR
            ' inside the conditions from escaping the hospital filter.
            Dim values As New List(Of Object) From {hospitalCode}
            Return Query("SELECT docode AS ""DoCode"", docname AS ""DocName"" FROM doctor WHERE mh_code = @p0 AND (" & criteria.ToSql(values) & ") ORDER BY docname", values.ToArray())
        End Function
    End Class
End Namespace
