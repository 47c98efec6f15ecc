Namespace Cylaza.Sysatro.CAS.Core
    ' The doctors' profiles and photos that the portal shows.
    Public Class PortalUserBLL
        ' Stores the doctor's profile text and photo file name (no photo when it is empty).
        Public Function UpdateProfile(ByVal doctorCode As String, ByVal profile As String, ByVal imageName As String) As Boolean
            Return Execute("UPDATE doctor SET doc_profile = @p1, doc_imagepath = @p2 WHERE docode = @p0", doctorCode, profile, If(imageName = "", Nothing, imageName)) > 0
        End Function

        ' The address where the FTP server's folder is served over HTTP for the given application.
        Public Function GetImagePath(ByVal mhCode As String) As String
            Dim table As DataTable = Query("SELECT image_path FROM image_path WHERE mh_code = @p0", mhCode)
            Return If(table.Rows.Count = 0, "", CStr(table.Rows(0)(0)))
        End Function

        Public Function GetUploadedData(ByVal doctorCode As String) As DataTable
            Return Query("SELECT doc_profile, doc_imagepath FROM doctor WHERE docode = @p0", doctorCode)
        End Function
    End Class
End Namespace
