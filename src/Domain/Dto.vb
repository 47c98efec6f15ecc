Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Carries only the code that HospitalBLL.Retrieve reads.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalCode As String
    End Class

    Public Class PortalUserDto
    End Class
End Namespace
