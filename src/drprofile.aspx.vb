Imports System.Web
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Configuration

Partial Public Class PP_DrProfile
    Inherits System.Web.UI.Page
    Public sAllowedTypes As String
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Runs on every request, first load and postback alike. On first load the hospital list is
    ''' bound before the doctor list because LoadDoctor filters doctors by
    ''' cmbHospital.SelectedValue. The image type list is fetched each time, and ViewState is only
    ''' overwritten when the list is not blank.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            If Not IsPostBack Then
                LoadHospital()
                LoadDoctor()
                txtprofile.Text = ""
                Image1.ImageUrl = "img/nophoto.png"
            End If

            ' The stored list is upper-cased so later comparisons can ignore case, e.g. "jpg,png"
            ' is kept as "JPG,PNG".
            Dim _allowedFiles As New AppsettingsBLL()
            sAllowedTypes = _allowedFiles.GetImageFileTypes()
            If sAllowedTypes.Trim() <> "" Then
                Me.ViewState("sFileTypes") = sAllowedTypes.ToUpper()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the doctor combo with active doctors of the selected hospital and puts a "Select"
    ''' item with value 0 at index 0. The checks in the click and change handlers (SelectedIndex =
    ''' 0, &lt;= 0, &gt; 0) rely on that placeholder always being at index 0.
    ''' </summary>
    Private Sub LoadDoctor()
        Try
            Dim _bdbllDr As New DoctorBLL
            Dim _drCriteria As New Criteria

            _drCriteria.Clear()

            _drCriteria.Add("Active", "=", "Y", " ")
            cmbDoctor.DataSource = _bdbllDr.RetrieveAsDt(_drCriteria, cmbHospital.SelectedValue)
            cmbDoctor.DataTextField = "DocName"
            cmbDoctor.DataValueField = "DoCode"
            cmbDoctor.DataBind()

            cmbDoctor.Items.Insert(0, New ListItem("Select", 0))
            cmbDoctor.SelectedIndex = 0
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' The default hospital comes from the first record returned by an empty Criteria. It is read
    ''' before the "Active" filter is added, so the filter applies only to the combo's data. If that
    ''' retrieve returns no rows, the index throws, the error is logged and the combo stays unbound.
    ''' </summary>
    Private Sub LoadHospital()
        Try
            Dim _hosbll As New HospitalBLL
            Dim _hosbllmulti As New MultiHospitalBLL
            Dim _hosCriteria As New Criteria
            Dim _dto As New HospitalDto
            _dto = _hosbll.Retrieve(_hosCriteria)(0)

            _hosCriteria.Add("Active", "=", "Y", "")
            cmbHospital.DataSource = _hosbllmulti.RetrieveAsDt(_hosCriteria)
            cmbHospital.DataTextField = "MultiHospitalName"
            cmbHospital.DataValueField = "MH_Code"
            cmbHospital.DataBind()

            cmbHospital.SelectedValue = _dto.HospitalCode
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Validates that a doctor and a profile text are present, then saves the text with the image
    ''' name held in hidsavedfilename. That is the name last set by loadprofile, so a text-only
    ''' update keeps the doctor's current image.
    ''' </summary>
    Protected Sub updatecontact_ServerClick(sender As Object, e As EventArgs) Handles updatecontact.ServerClick
        Dim _portalUserDto As New PortalUserDto
        Try

            If cmbDoctor.SelectedIndex = 0 Then
                divmessage.InnerText = "Please Select Any Doctor"
                _genFun.RunScript(Me, "ShowMessage();", False)
                Exit Sub
            End If
            If txtprofile.Text.Trim.Length = 0 Then
                divmessage.InnerText = "Enter Profile Description"
                _genFun.RunScript(Me, "ShowMessage();", False)
                Exit Sub
            End If
            Dim _physicianCode As String = cmbDoctor.SelectedValue
            Dim _docprofile As String = txtprofile.Text
            Dim _docimage As String = hidsavedfilename.Value

            Dim fReturn As Object = New PortalUserBLL().UpdateProfile(_physicianCode, _docprofile, _docimage)
            ' UpdateProfile returns Object here, and a message is shown only for a Boolean True.
            ' Any other result leaves the page without feedback.
            If TypeOf fReturn Is Boolean Then
                If CBool(fReturn) Then
                    divmessage.InnerText = "Data Updated Successfully"
                    _genFun.RunScript(Me, "ShowMessage();", False)
                End If
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the upload dialog only after a real doctor is chosen, because UploadImage names the
    ''' file after the doctor code.
    ''' </summary>
    Protected Sub btnAttach_ServerClick(sender As Object, e As EventArgs) Handles btnAttach.ServerClick

        If cmbDoctor.SelectedIndex <= 0 Then
            divmessage.InnerText = "Please Select Doctor"
            _genFun.RunScript(Me, "ShowMessage();", False)
        Else
            divFiledialog.Visible = True
        End If

    End Sub

    Protected Sub btnClose_ServerClick(sender As Object, e As EventArgs) Handles btnClose.ServerClick
        Try

            divFiledialog.Visible = False

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is the "Select" placeholder, so choosing it leaves the current profile fields as
    ''' they were.
    ''' </summary>
    Protected Sub cmbDoctor_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDoctor.SelectedIndexChanged

        If (cmbDoctor.SelectedIndex > 0) Then
            loadprofile(cmbDoctor.SelectedValue)
        End If


    End Sub

    ''' <summary>
    ''' Any selection reloads the doctors of the new hospital and resets the profile text and photo,
    ''' because the previous doctor no longer belongs to the list.
    ''' </summary>
    Protected Sub cmbHospital_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHospital.SelectedIndexChanged
        If (cmbHospital.SelectedIndex >= 0) Then
            LoadDoctor()
            txtprofile.Text = ""
            Image1.ImageUrl = "img/nophoto.png"
        End If
    End Sub
    ''' <summary>
    ''' Builds the public image URL from the portal image path plus the configured folder, then
    ''' fills the photo, the hidden image name and the profile text. The doctor is taken from
    ''' cmbDoctor.SelectedValue.
    ''' </summary>
    Private Sub loadprofile(ByVal docode As String)

        Dim drProfile As DataRow
        Dim _dtUploadedData As DataTable
        Dim _fullTempPath, _pathFolder, _virtualPath As String
        Dim _hossettingsdto As New HospitalSettingsDto
        Dim _settbll As New SettingsBLL
        Dim mhcode As String = "PatientApp"
        Dim _returnedPath As String = ""

        _returnedPath = New PortalUserBLL().GetImagePath(mhcode)
        _virtualPath = ConfigurationManager.AppSettings("PatientFileFolder")

        ' A missing or empty PatientFileFolder setting falls back to "/PatientDocs/". Otherwise
        ' the value is wrapped in slashes, so "Docs" becomes "/Docs/". UploadImage repeats the
        ' same rule, so both methods point at one folder.
        If IsNothing(_virtualPath) Then
            _virtualPath = "/PatientDocs/"
        Else
            If String.IsNullOrEmpty(_virtualPath) Then
                _virtualPath = "/PatientDocs/"
            Else
                _virtualPath = "/" & _virtualPath & "/"
            End If
        End If

        _pathFolder = _virtualPath & "/PPImages/"
        _returnedPath = New PortalUserBLL().GetImagePath(mhcode)
        _returnedPath = _returnedPath.TrimEnd("/")
        _fullTempPath = _returnedPath & "/" & _pathFolder

        _dtUploadedData = New PortalUserBLL().GetUploadedData(cmbDoctor.SelectedValue)
        If _dtUploadedData.Rows.Count > 0 Then


            ' Each row overwrites the same controls, so when several rows come back the last one
            ' decides what is shown.
            For Each drProfile In _dtUploadedData.Rows
                If Not IsDBNull(drProfile("doc_imagepath")) Then
                    hidsavedfilename.Value = drProfile("doc_imagepath")
                    Image1.ImageUrl = _fullTempPath & drProfile("doc_imagepath")
                Else
                    ' Clearing the hidden name matters because updatecontact_ServerClick saves
                    ' that value as the image name.
                    hidsavedfilename.Value = ""
                    Image1.ImageUrl = "img/nophoto.png"
                End If

                If Not IsDBNull(drProfile("doc_profile")) Then
                    txtprofile.Text = drProfile("doc_profile")
                Else
                    txtprofile.Text = ""
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Page method called from client script with the image as a Base64 string. It is shared and
    ''' has no page instance, so it creates its own GenFunction and reports only through the
    ''' returned "Flag" entry, "Success" or "Failure". The steps run in order: read FTP settings,
    ''' validate the names, create the FTP folder, write a local temp copy, upload, then save the
    ''' profile with the new image name.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function UploadImage(ByVal data As String, ByVal ext As String, ByVal docode As String, ByVal profile As String) As Dictionary(Of String, String)
        Dim _genFun As New GenFunction
        Dim binaryData() As Byte = Convert.FromBase64String(data)
        Dim bin As New MemoryStream(binaryData, 0, binaryData.Length)
        bin.Write(binaryData, 0, binaryData.Length)

        Dim fStream As FileStream
        Dim newfilename As String
        Dim sentPath As String
        Dim _ftpImagePath As String = ""
        Dim _ftpUserName As String = ""
        Dim _ftpPassword As String = ""
        Dim _folderName As String = ""
        Dim _virtualFolder As String = ""

        Dim _dictionaryMessage As New Dictionary(Of String, String)
        Try
            Dim _hospSettingsBll As New SettingsBLL
            Dim _hospSettings As New Cylaza.Sysatro.CAS.Core.HospitalSettingsDto

            _hospSettings = _hospSettingsBll.GetHospitalSettings()
            _ftpImagePath = _hospSettings.FtpImagePath
            _ftpUserName = _hospSettings.FtpUserName
            _ftpPassword = _hospSettings.FtpPassword

            If _ftpImagePath = "" Then
                _ftpImagePath = _hospSettings.FtpImagePath
                _ftpUserName = _hospSettings.FtpUserName
                _ftpPassword = _hospSettings.FtpPassword
            End If
            _virtualFolder = ConfigurationManager.AppSettings("PatientFileFolder")

            If IsNothing(_virtualFolder) Then
                _virtualFolder = "/PatientDocs/"
            Else
                If String.IsNullOrEmpty(_virtualFolder) Then
                    _virtualFolder = "/PatientDocs/"
                Else
                    _virtualFolder = "/" & _virtualFolder & "/"
                End If
            End If

            _folderName = _virtualFolder & "/PPImages/"
            _ftpImagePath = _ftpImagePath.TrimEnd("/")

            ' The doctor code and extension become part of a file name and an FTP path. Any
            ' character from Path.GetInvalidFileNameChars, such as a slash or backslash, rejects
            ' the upload.
            If Not IsPlainFileNamePart(docode) OrElse Not IsPlainFileNamePart(ext) Then
                _dictionaryMessage.Add("Flag", "Failure")
                Return _dictionaryMessage
            End If
            Dim _imageTypes As String = New AppsettingsBLL().GetImageFileTypes()
            ' This is a substring test against the whole list text. With types "JPG,PNG" and ext
            ' "png", "PNG" is found and the upload continues. A blank or missing list skips the
            ' check.
            If _imageTypes IsNot Nothing AndAlso _imageTypes.Trim() <> "" AndAlso Not _imageTypes.ToUpper().Contains(If(ext, "").Trim().ToUpper()) Then
                _dictionaryMessage.Add("Flag", "Failure")
                Return _dictionaryMessage
            End If

            If _genFun.FtpCreateFolder(_ftpImagePath, _ftpUserName, _ftpPassword, _folderName) Then
                ' The name is the doctor code plus day, month, year, hour, minute, second and
                ' millisecond. FileMode.CreateNew throws if the same name already exists in the
                ' temp folder, and the Catch then returns "Failure".
                newfilename = docode & "_" & DateTime.Now.ToString("ddMMyyyyHHmmssfff")
                If bin IsNot Stream.Null Or Not IsNothing(bin) Then
                    Dim tempfolder As String = System.Web.HttpContext.Current.Server.MapPath(".") + "/../Documents/Temp/"

                    If Not System.IO.Directory.Exists(tempfolder) Then
                        System.IO.Directory.CreateDirectory(tempfolder)
                    End If
                    fStream = New FileStream(tempfolder & newfilename & "." & ext, FileMode.CreateNew, FileAccess.ReadWrite)
                    fStream.Write(binaryData, 0, binaryData.Length)
                    fStream.Dispose()
                    sentPath = _ftpImagePath & "/" & _folderName & "/" & newfilename & "." & ext
                    If _genFun.FtpUploadFile(binaryData, sentPath, _ftpUserName, _ftpPassword) Then
                        '****************************Update Image*****************************
                        Dim _imagename As String = newfilename & "." & ext
                        ' The profile text sent by the client is saved together with the new image
                        ' name, so the text and the photo are stored in one call.
                        Dim _fReturn As Boolean = New PortalUserBLL().UpdateProfile(docode, profile, _imagename)
                        If _fReturn Then
                            _dictionaryMessage.Add("Flag", "Success")
                        Else
                            _dictionaryMessage.Add("Flag", "Failure")
                        End If
                        Return _dictionaryMessage
                    Else
                        _dictionaryMessage.Add("Flag", "Failure")
                        Return _dictionaryMessage
                    End If
                End If
            Else
                ' Execution reaches the final Return below with only the "Failure" entry in the
                ' dictionary.
                _dictionaryMessage.Add("Flag", "Failure")
            End If


        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name.ToString & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _dictionaryMessage.Add("Flag", "Failure")
            Return _dictionaryMessage
        Finally
            ' Finally disposes the memory stream on every path, including the early returns.
            bin.Flush()
            bin.Dispose()
        End Try
        Return _dictionaryMessage
    End Function

    ''' <summary>
    ''' Returns True for Nothing, so a missing value passes this test. For example, "D01" passes and
    ''' "a\b" fails.
    ''' </summary>
    Private Shared Function IsPlainFileNamePart(ByVal value As String) As Boolean
        Return value Is Nothing OrElse value.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function

    ''' <summary>
    ''' Runs after the client-side upload. It hides the dialog, shows the message, and reloads the
    ''' profile so the new photo and image name appear.
    ''' </summary>
    Protected Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        divFiledialog.Visible = False
        divmessage.InnerText = "Data Updated Successfully"
        _genFun.RunScript(Me, "ShowMessage();", False)
        If (cmbDoctor.SelectedIndex > 0) Then
            loadprofile(cmbDoctor.SelectedValue)
        End If
        Dim tempfolder As String = Server.MapPath(".") + "/../Documents/Temp/"
        ' CreateDirectory does nothing when the folder already exists and keeps GetFiles from
        ' throwing when it is absent.
        Directory.CreateDirectory(tempfolder)
        Dim files() As String = Directory.GetFiles(tempfolder)
        Dim tempFile As String
        ' Every file in the shared temp folder is deleted, including copies written by other
        ' users' uploads.
        For Each tempFile In files
            File.Delete(tempFile)
        Next
    End Sub

End Class
