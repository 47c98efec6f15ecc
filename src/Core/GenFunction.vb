Namespace Cylaza.Sysatro.CAS.Core
    ' The page's common work: the error log, scripts for the browser, and the FTP server of images.
    Public Class GenFunction
        ' Adds the message and the exception to the site's log file Logs/ErrorLog.txt.
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal remarks As String)
            Dim folder As String = System.IO.Path.Combine(System.Web.HttpRuntime.AppDomainAppPath, "Logs")
            System.IO.Directory.CreateDirectory(folder)
            System.IO.File.AppendAllText(System.IO.Path.Combine(folder, "ErrorLog.txt"),
                String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} {3}{4}{5}{4}", DateTime.Now, message, userName, remarks, Environment.NewLine, ex))
        End Sub

        ' Runs the script in the browser once the page, or its partial postback, is loaded.
        Public Sub RunScript(ByVal page As System.Web.UI.Page, ByVal script As String, ByVal runOnLoad As Boolean)
            If runOnLoad Then script = "window.onload = function () { " & script & " };"
            System.Web.UI.ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript", script, True)
        End Sub

        ' Creates the folder, and each folder above it, under the FTP address ftpBase; a folder
        ' that is there already is kept. False when the server refuses otherwise.
        Public Function FtpCreateFolder(ByVal ftpBase As String, ByVal userName As String, ByVal password As String, ByVal folder As String) As Boolean
            Dim address As String = ftpBase.TrimEnd("/"c)
            For Each part As String In folder.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
                address &= "/" & part
                Try
                    FtpRequest(address, System.Net.WebRequestMethods.Ftp.MakeDirectory, userName, password).GetResponse().Close()
                Catch ex As System.Net.WebException When TypeOf ex.Response Is System.Net.FtpWebResponse AndAlso
                        CType(ex.Response, System.Net.FtpWebResponse).StatusCode = System.Net.FtpStatusCode.ActionNotTakenFileUnavailable
                    ' The folder is there already.
                Catch ex As System.Net.WebException
                    Return False
                End Try
            Next
            Return True
        End Function

        ' Stores the bytes at the FTP address ftpPath.
        Public Function FtpUploadFile(ByVal bytes() As Byte, ByVal ftpPath As String, ByVal userName As String, ByVal password As String) As Boolean
            Dim request As System.Net.FtpWebRequest = FtpRequest(ftpPath, System.Net.WebRequestMethods.Ftp.UploadFile, userName, password)
            request.ContentLength = bytes.Length
            Try
                Using stream As System.IO.Stream = request.GetRequestStream()
                    stream.Write(bytes, 0, bytes.Length)
                End Using
                Using response As System.Net.FtpWebResponse = CType(request.GetResponse(), System.Net.FtpWebResponse)
                    Return response.StatusCode = System.Net.FtpStatusCode.ClosingData
                End Using
            Catch ex As System.Net.WebException
                Return False
            End Try
        End Function

        Private Function FtpRequest(ByVal address As String, ByVal method As String, ByVal userName As String, ByVal password As String) As System.Net.FtpWebRequest
            Dim request As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(address), System.Net.FtpWebRequest)
            request.Method = method
            request.Credentials = New System.Net.NetworkCredential(userName, password)
            request.UseBinary = True
            Return request
        End Function
    End Class
End Namespace
