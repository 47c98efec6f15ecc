Namespace Cylaza.Sysatro.CAS.Core
    ' The portal's settings.
    Public Class AppsettingsBLL
        ' The image file types that may be uploaded, such as ".JPG,.JPEG,.PNG"; empty when none is set.
        Public Function GetImageFileTypes() As String
            Dim table As DataTable = Query("SELECT setting_value FROM app_settings WHERE setting_key = @p0", "ImageFileTypes")
            Return If(table.Rows.Count = 0, "", CStr(table.Rows(0)(0)))
        End Function
    End Class

    ' The hospital's settings: where the FTP server keeps the portal's images.
    Public Class SettingsBLL
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            Dim table As DataTable = Query("SELECT ftp_image_path, ftp_user_name, ftp_password FROM hospital_settings")
            If table.Rows.Count > 0 Then
                settings.FtpImagePath = CStr(table.Rows(0)("ftp_image_path"))
                settings.FtpUserName = CStr(table.Rows(0)("ftp_user_name"))
                settings.FtpPassword = CStr(table.Rows(0)("ftp_password"))
            End If
            Return settings
        End Function
    End Class

    Public Class HospitalSettingsDto
        Public Property FtpImagePath As String = ""
        Public Property FtpUserName As String = ""
        Public Property FtpPassword As String = ""
    End Class
End Namespace
