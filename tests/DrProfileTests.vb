' What the page does, tried against the site that ./site.sh starts, with the seeded database.
Public Class DrProfileTests
    ''' <summary>
    ''' Sixteen random bytes for each run, so a downloaded photo can match only this run's upload.
    ''' </summary>
    Private Shared ReadOnly Photo As Byte() = Guid.NewGuid().ToByteArray()

    ''' <summary>
    ''' Posts to the page's UploadImage method and returns the raw JSON answer. The values are put
    ''' into the JSON unescaped, so they must hold no quotes or backslashes.
    ''' </summary>
    Private Shared Function UploadImage(ByVal data As String, ByVal ext As String, ByVal docode As String, ByVal profile As String) As String
        Dim json As String = String.Format("{{""data"":""{0}"",""ext"":""{1}"",""docode"":""{2}"",""profile"":""{3}""}}", data, ext, docode, profile)
        Dim content As New StringContent(json, System.Text.Encoding.UTF8, "application/json")
        Return PageSession.Client.PostAsync(PageSession.PageAddress & "/UploadImage", content).Result.Content.ReadAsStringAsync().Result
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheActiveHospitalsAndTheOwnHospitalsActiveDoctors()
        Dim page As PageSession = PageSession.Open()
        ' Options come as "value:text". The own hospital JNC is the one selected, and the doctor
        ' list starts with the "0:Select" entry.
        Assert.Equal({"JCH:Jalvoria Central Hospital", "JNC:Jalvoria North Clinic"}, page.Options("cmbHospital"))
        Assert.Equal("JNC", page.Field("cmbHospital"))
        Assert.Equal({"0:Select", "D201:Dr. Amara Okafor", "D202:Dr. Bruno Lindqvist"}, page.Options("cmbDoctor"))
        Assert.Equal("0", page.Field("cmbDoctor"))
        Assert.Equal("", page.Field("txtprofile").Trim())
        ' A doctor with no photo is shown the default image.
        Assert.Equal("img/nophoto.png", page.ImageUrl)
        ' The allowed file types from the app settings are written into the page's script.
        Assert.Contains("var sAllowedTypes = '.JPG,.JPEG,.PNG';", page.Html)
    End Sub

    <Fact>
    Public Sub ChangingTheHospitalListsItsActiveDoctorsAndClearsTheProfile()
        Dim page As PageSession = PageSession.Open()
        ' A doctor is chosen first, so the hospital change is seen to clear a loaded profile.
        page.PostBack("cmbDoctor", "cmbDoctor", "D201")
        page.PostBack("cmbHospital", "cmbHospital", "JCH")
        Assert.Equal({"0:Select", "D101:Dr. Dana Mercer", "D102:Dr. Emil Novak"}, page.Options("cmbDoctor"))
        Assert.Equal("", page.Field("txtprofile"))
        Assert.Equal("img/nophoto.png", page.ImageUrl)
    End Sub

    <Fact>
    Public Sub ChoosingADoctorShowsTheSavedProfile()
        Dim page As PageSession = PageSession.Open()
        page.PostBack("cmbDoctor", "cmbDoctor", "D201")
        Assert.Equal("Consultant cardiologist with twelve years of practice.", page.Field("txtprofile"))
        Assert.Equal("img/nophoto.png", page.ImageUrl)
    End Sub

    <Fact>
    Public Sub SavingTheProfileStoresItAndSaysSo()
        Dim profile As String = "Orthopaedic surgeon " & Guid.NewGuid().ToString()
        Dim page As PageSession = PageSession.Open()
        page.PostBack("cmbDoctor", "cmbDoctor", "D202")
        page.PostBack("updatecontact", "txtprofile", profile)
        Assert.Equal("Data Updated Successfully", page.Message)
        Assert.Contains("ShowMessage();", page.StartupScripts)
        ' Switching to another doctor and back reloads the profile from the database. This proves
        ' the profile was stored and not just kept in the text box.
        page.PostBack("cmbDoctor", "cmbDoctor", "D201")
        page.PostBack("cmbDoctor", "cmbDoctor", "D202")
        Assert.Equal(profile, page.Field("txtprofile"))
    End Sub

    <Fact>
    Public Sub SavingWithoutADoctorOrAProfileIsRefused()
        Dim page As PageSession = PageSession.Open()
        page.PostBack("updatecontact", "txtprofile", "Some text")
        Assert.Equal("Please Select Any Doctor", page.Message)
        Assert.Contains("ShowMessage();", page.StartupScripts)
        page.PostBack("cmbDoctor", "cmbDoctor", "D201")
        page.PostBack("updatecontact", "txtprofile", "   ")
        Assert.Equal("Enter Profile Description", page.Message)
        Assert.Contains("ShowMessage();", page.StartupScripts)
    End Sub

    <Fact>
    Public Sub AFailedSaveIsWrittenToTheLogFile()
        Dim logFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "site", "Logs", "ErrorLog.txt")
        ' The log's length before the test is kept, so only entries written after it are searched.
        Dim logged As Long = If(IO.File.Exists(logFile), New IO.FileInfo(logFile).Length, 0)
        Dim page As PageSession = PageSession.Open()
        page.PostBack("cmbDoctor", "cmbDoctor", "D202")
        ' The 4001-character profile makes this save fail. The test checks the failure by the
        ' missing message script and the new log entry.
        page.PostBack("updatecontact", "txtprofile", New String("x"c, 4001))
        Assert.DoesNotContain("ShowMessage();", page.StartupScripts)
        Assert.Contains("Method : updatecontact_ServerClick", IO.File.ReadAllText(logFile).Substring(CInt(logged)))
    End Sub

    <Fact>
    Public Sub ThePhotoDialogOpensOnlyForADoctorAndCloses()
        Dim page As PageSession = PageSession.Open()
        ' cmbDoctor is still "0" here, so the dialog must not open.
        page.PostBack("btnAttach")
        Assert.Equal("Please Select Doctor", page.Message)
        Assert.DoesNotContain("id=""divFiledialog""", page.Html)
        page.PostBack("cmbDoctor", "cmbDoctor", "D201")
        page.PostBack("btnAttach")
        Assert.Contains("id=""divFiledialog""", page.Html)
        page.PostBack("btnClose")
        Assert.DoesNotContain("id=""divFiledialog""", page.Html)
    End Sub

    <Fact>
    Public Sub AnUploadedPhotoIsStoredOverFtpAndShown()
        Dim page As PageSession = PageSession.Open()
        page.PostBack("cmbHospital", "cmbHospital", "JCH")
        page.PostBack("cmbDoctor", "cmbDoctor", "D101")
        page.PostBack("btnAttach")
        ' The method answers in the {"d":...} wrapper, with Flag "Success" once the photo is
        ' stored. The btnUpload postback then refreshes the panel.
        Assert.Equal("{""d"":{""Flag"":""Success""}}", UploadImage(Convert.ToBase64String(Photo), "png", "D101", "General practitioner"))
        page.PostBack("btnUpload")
        Assert.DoesNotContain("id=""divFiledialog""", page.Html)
        Assert.Equal("Data Updated Successfully", page.Message)
        Assert.Equal("General practitioner", page.Field("txtprofile"))
        ' The file name is the doctor code, an underscore, seventeen digits and the extension.
        ' "/+" allows the doubled slashes that can appear where the path parts join.
        Assert.Matches("^http://127\.0\.0\.1:8080/ftp/+PatientDocs/+PPImages/D101_\d{17}\.png$", page.ImageUrl)
        Assert.Equal(Photo, PageSession.Client.GetByteArrayAsync(page.ImageUrl).Result)
    End Sub

    <Fact>
    Public Sub AnUploadOfATypeNotAllowedOrOfNoPlainFileNameIsRefusedAndNothingStored()
        Dim page As PageSession = PageSession.Open()
        page.PostBack("cmbHospital", "cmbHospital", "JCH")
        page.PostBack("cmbDoctor", "cmbDoctor", "D102")
        Dim shown As String = page.ImageUrl & "|" & page.Field("txtprofile")
        Dim data As String = Convert.ToBase64String(Photo)
        ' The three refusals are a type outside the allowed list, a doctor code with a path step,
        ' and an extension holding path parts.
        Assert.Equal("{""d"":{""Flag"":""Failure""}}", UploadImage(data, "gif", "D102", "Refused"))
        Assert.Equal("{""d"":{""Flag"":""Failure""}}", UploadImage(data, "png", "../D102", "Refused"))
        Assert.Equal("{""d"":{""Flag"":""Failure""}}", UploadImage(data, "png/../x", "D102", "Refused"))
        page.PostBack("cmbDoctor", "cmbDoctor", "D101")
        page.PostBack("cmbDoctor", "cmbDoctor", "D102")
        ' Image and profile are unchanged after the reload, so none of the refused uploads stored
        ' anything.
        Assert.Equal(shown, page.ImageUrl & "|" & page.Field("txtprofile"))
    End Sub
End Class
