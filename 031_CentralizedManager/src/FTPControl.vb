Imports System.IO
Imports System.Net

''' <summary>
''' File transfer with a unit's FTP server (ftp://address/RAMDisk/name), through .NET's FtpWebRequest.
''' Each call answers True when the whole file was sent or received.
''' </summary>
Public Class FTPControl

    ''' <summary>Sends the local file to the uri.</summary>
    Public Shared Function UploadFile(ByVal uri As String, ByVal user As String, ByVal password As String, ByVal localPath As String, ByVal useBinary As Boolean) As Boolean
        ' Any exception, such as a missing local file, a refused login or a network failure, makes
        ' the upload return False.
        Try
            Dim request As FtpWebRequest = CreateRequest(uri, user, password, useBinary, WebRequestMethods.Ftp.UploadFile)
            Using source As FileStream = File.OpenRead(localPath)
                request.ContentLength = source.Length
                Using target As Stream = request.GetRequestStream()
                    ' The request stream must close, here at the end of its Using, before
                    ' GetResponse, so the server sees the data as complete.
                    source.CopyTo(target)
                End Using
            End Using
            Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
                ' The server's final status decides: ClosingData (226) or FileActionOK (250)
                ' return True, and any other status returns False.
                Return response.StatusCode = FtpStatusCode.ClosingData OrElse response.StatusCode = FtpStatusCode.FileActionOK
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Fetches the uri into the local file (replaced when it exists).</summary>
    Public Shared Function DownloadFile(ByVal uri As String, ByVal user As String, ByVal password As String, ByVal localPath As String, ByVal useBinary As Boolean) As Boolean
        ' Stays False until File.Create has run, so a failure before then leaves an existing local
        ' file untouched.
        Dim created As Boolean = False
        Try
            Dim request As FtpWebRequest = CreateRequest(uri, user, password, useBinary, WebRequestMethods.Ftp.DownloadFile)
            Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
                Using source As Stream = response.GetResponseStream()
                    ' File.Create truncates a file already at localPath.
                    Using target As FileStream = File.Create(localPath)
                        created = True
                        source.CopyTo(target)
                    End Using
                End Using
            End Using
            ' Success here rests on the copy finishing without an exception; unlike UploadFile, no
            ' status code is checked.
            Return True
        Catch ex As Exception
            ' A partly written file is not kept.
            If created AndAlso File.Exists(localPath) Then File.Delete(localPath)
            Return False
        End Try
    End Function

    Private Shared Function CreateRequest(ByVal uri As String, ByVal user As String, ByVal password As String, ByVal useBinary As Boolean, ByVal method As String) As FtpWebRequest
        Dim request As FtpWebRequest = CType(WebRequest.Create(uri), FtpWebRequest)
        request.Method = method
        request.Credentials = New NetworkCredential(user, password)
        request.UseBinary = useBinary
        ' In passive mode the client opens the data connection, and KeepAlive False closes the
        ' control connection after each request, so every call logs in anew.
        request.UsePassive = True
        request.KeepAlive = False
        Return request
    End Function
End Class
