' Copies training work files between a local folder in the user's Documents and a TrainTmp folder
' on the controller's FTP server, used only during remote operation. DownloadTmpFiles fetches the
' root folder plus its cache and img subfolders, while UploadTmpFiles sends back archived1.bin and
' classify.params and then deletes the local work files. Both time their transfer into the public
' dltime and ultime fields, in milliseconds, and return False as soon as any step fails.
Imports System.Net

Module RemoteLoader

    Function GetControllerTmpDirPath() As String
        Return "E:\TrainTmp"
    End Function

    Function GetFTPTmpDirPath() As String
        Dim ftpDirPath As String

        ' When remote operation is off, ftpDirPath is never assigned and Nothing is returned. VB's
        ' = treats Nothing as equal to "", so callers return False in that case.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() <> 0 Then
            Try
                ' Only the first space-separated token of the reported server address is used as
                ' the host.
                Dim ipaddr() As String = FZ_PanDAForm.FZ_PanDAForm.GetRemoteOperationInfo(FZ_PanDAForm.FZ_PanDAForm.RemoteOperationInfoKind.REMOTEINFO_FTPSERVER_IPADDR).Split(" ")
                ' A disk type of 256 selects the SDDisk folder; any other value selects usbdisk.
                If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.SYSIF_DISKTYPE) = 256 Then
                    ftpDirPath = "ftp://" + ipaddr(0) + "/SDDisk/TrainTmp/"
                Else
                    ftpDirPath = "ftp://" + ipaddr(0) + "/usbdisk/TrainTmp/"
                End If
            Catch ex As Exception
                ftpDirPath = ""
            End Try
        End If
        Return ftpDirPath
    End Function

    Function GetRemoteOpTmpDirPath() As String
        Return System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\OMRON FZ\TrainTmp"
    End Function

    Public dltime As Long
    Public ultime As Long

    Public Function DownloadTmpFiles() As Boolean

        Dim sw As Stopwatch = New Stopwatch
        sw.Start()
        dltime = 0

        Dim localUserDirPath As String = GetRemoteOpTmpDirPath()
        Dim ftpUserDirUrl As String = GetFTPTmpDirPath()

        ' An empty URL means no remote operation or a failed lookup; dltime then stays 0.
        If "" = ftpUserDirUrl Then
            Return False
        End If

        If Not IO.Directory.Exists(localUserDirPath) Then
            IO.Directory.CreateDirectory(localUserDirPath)
        End If

        ' The three folders are fetched in order, and the first failure stops the rest, leaving
        ' files already downloaded in place.
        If DownloadDirectory(ftpUserDirUrl, localUserDirPath) = False Then
            'SDCardが入っていないときはFTP serverの応答が無くなるため,timeoutになる
            Return False
        End If

        If DownloadDirectory(ftpUserDirUrl + "/cache", localUserDirPath + "\cache") = False Then
            'SDCardが入っていないときはFTP serverの応答が無くなるため,timeoutになる
            Return False
        End If

        If DownloadDirectory(ftpUserDirUrl + "/img", localUserDirPath + "\img") = False Then
            'SDCardが入っていないときはFTP serverの応答が無くなるため,timeoutになる
            Return False
        End If

        sw.Stop()
        dltime = sw.ElapsedMilliseconds
        Return True

    End Function

    ''' <summary>
    ''' Lists the FTP folder and downloads each listed file into the local folder, creating that
    ''' folder if needed. It stops with False at the first failed download.
    ''' </summary>
    Private Function DownloadDirectory(ftpDirectoryUrl As String, localDirectoryPath As String) As Boolean

        If Not IO.Directory.Exists(localDirectoryPath) Then
            IO.Directory.CreateDirectory(localDirectoryPath)
        End If
        Dim ftpRes As Net.FtpWebResponse = Nothing
        Dim responseReader As IO.StreamReader = Nothing
        Try
            'FTPサーバーにリクエストを送る
            Dim ftpReq As Net.FtpWebRequest = Net.WebRequest.Create(ftpDirectoryUrl)
            ftpReq.Method = Net.WebRequestMethods.Ftp.ListDirectory
            ftpReq.KeepAlive = True
            ftpReq.UsePassive = True
            'FTPサーバーからのレスポンスを受け取る
            ftpRes = ftpReq.GetResponse()
            'ディレクトリの一覧を取得する
            responseReader = New IO.StreamReader(ftpRes.GetResponseStream())
            Dim fileNames As New List(Of String)
            Dim currentFileName As String = responseReader.ReadLine()
            While currentFileName IsNot Nothing
                ' Only names containing a dot are kept as files. The cache and img subfolders are
                ' fetched by their own calls.
                If currentFileName.IndexOf(".") >= 0 Then
                    fileNames.Add(currentFileName)
                End If
                currentFileName = responseReader.ReadLine()
            End While
            'クローズ
            responseReader.Close()
            ftpRes.Close()

            Dim webClient As New Net.WebClient
            For Each ftpFileName As String In fileNames
                Dim ftpFileUrl As String = ftpDirectoryUrl + "/" + ftpFileName
                Dim localFilePath As String = IO.Path.Combine(localDirectoryPath, ftpFileName)
                ' Skips any listed name whose combined path resolves outside the local folder.
                If Not IsInsideDirectory(localDirectoryPath, localFilePath) Then
                    Continue For
                End If
                Try
                    webClient.DownloadFile(ftpFileUrl, localFilePath)
                Catch ex As Exception
                    webClient.Dispose()
                    Return False
                End Try
            Next
            webClient.Dispose()

        Catch ex As Exception
            If responseReader IsNot Nothing Then responseReader.Close()
            If ftpRes IsNot Nothing Then ftpRes.Close()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Both paths are made absolute and the base gets exactly one trailing separator before a
    ''' case-insensitive prefix test. For base C:\t and file C:\t\..\x.bin, the full path is
    ''' C:\x.bin, which does not start with C:\t\, so the result is False. The separator also keeps
    ''' C:\tx from matching C:\t.
    ''' </summary>
    Private Function IsInsideDirectory(baseDir As String, filePath As String) As Boolean
        Dim basePath As String = IO.Path.GetFullPath(baseDir).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) + IO.Path.DirectorySeparatorChar
        Dim fullPath As String = IO.Path.GetFullPath(filePath)
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function UploadTmpFiles() As Boolean

        Dim sw As Stopwatch = New Stopwatch
        sw.Start()
        ultime = 0

        Dim localUserDirPath As String = GetRemoteOpTmpDirPath()
        Dim ftpUserDirUrl As String = GetFTPTmpDirPath()

        If "" = ftpUserDirUrl Then
            Return False
        End If

        Dim Http As New WebClient
        Try
            ' Either upload failing returns False before any local file is deleted.
            Http.UploadFile(ftpUserDirUrl + "/archived1.bin", localUserDirPath + "\archived1.bin")
            Http.UploadFile(ftpUserDirUrl + "/classify.params", localUserDirPath + "\classify.params")
        Catch ex As Exception
            Http.Dispose()
            Return False
        End Try
        Http.Dispose()

        ' ultime covers the two uploads only, not the deletions that follow.
        sw.Stop()
        ultime = sw.ElapsedMilliseconds

        Dim fileName As String
        fileName = localUserDirPath + "\archived0.bin"
        ' File.Delete raises no error for a file that does not exist, so each of these five files
        ' is removed only if present.
        IO.File.Delete(fileName)
        fileName = localUserDirPath + "\archived1.bin"
        IO.File.Delete(fileName)
        fileName = localUserDirPath + "\classify.params"
        IO.File.Delete(fileName)
        fileName = localUserDirPath + "\archived_backup.bin"
        IO.File.Delete(fileName)
        fileName = localUserDirPath + "\tmplate.ifz"
        IO.File.Delete(fileName)


        Return True
    End Function
End Module
