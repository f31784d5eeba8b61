' Copies the training temp folder between a remote module and this PC over FTP while remote
' operation is active. DownloadTmpFiles pulls the remote folder and its cache and img subfolders
' into a local folder under the user's Documents. UploadTmpFiles then waits for archived1.bin and
' classify.params to be fully written locally, sends them back and calls deleteAllLocalFiles.
' dltime and ultime are zeroed at the start and hold elapsed milliseconds only after a fully
' successful transfer.
Imports System.Runtime.InteropServices.WindowsRuntime
Imports System.IO
Imports System.Net
Imports System.Net.WebClient

Module RemoteLoader
    Public dltime As Long
    Public ultime As Long

    'sdディスクとusbディスクの中に保存するように
    'リモコネが何か調べる
    Public Function GetFTPTmpDirPath(jobNo As Integer) As String
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation <> 0 Then
            Try
                ' The module IP info is split on spaces and only the first token is used as the
                ' FTP host.
                Dim infoArr = FZ_PanDAForm.FZ_PanDAForm.GetRemoteOperationInfo(FZ_PanDAForm.FZ_PanDAForm.RemoteOperationInfoKind.MODULE_IP).Split(" ")

                ' Major version 256 stores under SDDisk in a per-job folder; any other version
                ' uses a single USBDisk TRAINTMP folder with no job number.
                If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.MajorVersion) _
                    = 256 Then
                    Return "ftp://" + infoArr(0) + "/SDDisk/IMAGES/" _
                        + jobNo.ToString + "/TRAINTMP/"
                Else
                    Return "ftp://" + infoArr(0) + "/USBDisk/TRAINTMP/"
                End If

            Catch ex As Exception
                ' Any failure reading the remote info yields an empty string, which both transfer
                ' methods treat as "cannot transfer".
                Return ""
            End Try
        End If
        Return ""
    End Function


    Public Function GetRemoteOpTmpDirPath(jobNo As Integer) As String
        ' The job number is joined straight onto TRAINTMP with no separator, so job 3 gives
        ' ...\IMAGES\3TRAINTMP.
        Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) + "\OMRON FZ\IMAGES\" + jobNo.ToString + "TRAINTMP"
    End Function

    Public Function DownloadTmpFiles(jobNo As Integer) As Boolean
        Dim stopWatch As New Stopwatch()
        stopWatch.Start()
        dltime = 0

        Dim localDirPath As String = GetRemoteOpTmpDirPath(jobNo)
        Dim ftpDirPath As String = GetFTPTmpDirPath(jobNo)
        If "" = ftpDirPath Then Return False
        If Not System.IO.Directory.Exists(localDirPath) Then
            System.IO.Directory.CreateDirectory(localDirPath)
        End If
        ' The top folder, then cache, then img are fetched; the first failure stops the sequence
        ' and leaves files already downloaded in place.
        If Not DownloadDirectory(ftpDirPath, localDirPath) Then
            Return False
        End If

        If Not DownloadDirectory(ftpDirPath & "/cache", localDirPath & "\cache") Then
            Return False
        End If

        If Not DownloadDirectory(ftpDirPath & "/img", localDirPath & "\img") Then
            Return False
        End If

        stopWatch.Stop()
        dltime = stopWatch.ElapsedMilliseconds
        Return True
    End Function

    Private Function DownloadDirectory(ftpDirectoryUrl As String, localDirectoryPath As String) As Boolean
        If Not System.IO.Directory.Exists(localDirectoryPath) Then
            System.IO.Directory.CreateDirectory(localDirectoryPath)
        End If

        Try
            Dim ftpRequest = DirectCast(FtpWebRequest.Create(ftpDirectoryUrl), FtpWebRequest)
            ' NLST returns bare names one per line; only names containing a dot are kept, so the
            ' dotless cache and img entries are skipped here and fetched by their own calls.
            ftpRequest.Method = WebRequestMethods.Ftp.ListDirectory
            ftpRequest.KeepAlive = True
            ftpRequest.UsePassive = True
            Dim fileNameList = New List(Of String)()
            Using ftpResponse = DirectCast(ftpRequest.GetResponse(), FtpWebResponse)
            Using fileReader = New StreamReader(ftpResponse.GetResponseStream())
            Dim fileName = fileReader.ReadLine()

            Do While fileName IsNot Nothing
                If fileName.IndexOf(".") >= 0 Then
                    fileNameList.Add(fileName)
                End If

                fileName = fileReader.ReadLine()
            Loop

            fileReader.Close()
            ftpResponse.Close()
            End Using
            End Using
            Dim ftpClient = New WebClient()

            For Each fn In fileNameList
                Dim remotePath = ftpDirectoryUrl & "/" & fn
                Dim localPath = IO.Path.Combine(localDirectoryPath, fn)
                ' A listed name that resolves outside the local folder, for example one containing
                ' ..\, is skipped rather than downloaded.
                If Not IsInsideDirectory(localDirectoryPath, localPath) Then
                    Continue For
                End If

                Try
                    ftpClient.DownloadFile(remotePath, localPath)
                Catch ex As Exception
                    ftpClient.Dispose()
                    Return False
                End Try
            Next

            ftpClient.Dispose()

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Private Function IsInsideDirectory(baseDir As String, candidate As String) As Boolean
        ' The appended separator stops a sibling such as C:\tmp\job10 from matching the base
        ' C:\tmp\job1; case is ignored.
        Dim basePath = IO.Path.GetFullPath(baseDir).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim fullPath = IO.Path.GetFullPath(candidate)
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function WaitForWriteFile(path As String) As Boolean
        ' A file counts as written once two checks 100 ms apart see the same non-zero size, so
        ' polling lasts about ten seconds at most. The sleep sits inside the existence check, so
        ' when the file is missing all 101 checks run back to back and the method returns False.
        Dim fileSzOld As Long = 0
        For i = 0 To 100
            If (File.Exists(path)) Then
                Dim fileSz As Long = (New FileInfo(path)).Length
                If (fileSzOld > 0 And fileSzOld = fileSz) Then
                    Return True
                End If
                fileSzOld = fileSz
                Threading.Thread.Sleep(100)
            End If
        Next
        Return False
    End Function

    Public Function UploadTmpFiles(jobNo) As Boolean
        Dim stopWatch As New Stopwatch()
        stopWatch.Start()
        ultime = 0

        Dim localDirPath As String = GetRemoteOpTmpDirPath(jobNo)
        Dim ftpDirPath As String = GetFTPTmpDirPath(jobNo)
        If "" = ftpDirPath Then Return False

        'ファイルを待つ
        If Not WaitForWriteFile(localDirPath + "\archived1.bin") Then
            Return False
        End If

        If Not WaitForWriteFile(localDirPath + "\classify.params") Then
            Return False
        End If

        Dim ftpClient = New WebClient()

        Try
            ' An upload failure returns False and keeps the local files; cleanup runs only after
            ' both uploads succeed.
            ftpClient.UploadFile(ftpDirPath & "/archived1.bin", localDirPath + "\archived1.bin")
            ftpClient.UploadFile(ftpDirPath & "/classify.params", localDirPath + "\classify.params")

        Catch ex As Exception
            ftpClient.Dispose()
            Return False
        End Try

        ftpClient.Dispose()

        stopWatch.Stop()
        ultime = stopWatch.ElapsedMilliseconds
        ' The cleanup result is ignored, so the upload reports success even if deletion fails.
        deleteAllLocalFiles(jobNo)
        Return True
    End Function

    Public Function deleteAllLocalFiles(jobNo As Integer) As Boolean
        Dim deleted As Boolean = False
        ' Up to 21 passes; any exception, such as a file still held open, waits 100 ms and
        ' restarts the whole pass. deleted becomes True only when a pass completes, and Exit For
        ' then ends the loop.
        For i As Integer = 0 To 20
            Try
                Dim dirPath As String = GetRemoteOpTmpDirPath(jobNo)
                If File.Exists(dirPath + "\archived0.bin") Then
                    File.Delete(dirPath + "\archived0.bin")
                End If
                If File.Exists(dirPath + "\archived1.bin") Then
                    File.Delete(dirPath + "\archived1.bin")
                End If
                If File.Exists(dirPath + "\classify.params") Then
                    File.Delete(dirPath + "\classify.params")
                End If
                If File.Exists(dirPath + "\archived_backup.bin") Then
                    File.Delete(dirPath + "\archived_backup.bin")
                End If
                If File.Exists(dirPath + "\tmplate.ifz") Then
                    File.Delete(dirPath + "\tmplate.ifz")
                End If
                If Directory.Exists(dirPath + "\img") Then
                    Directory.Delete(dirPath + "\img", True)
                End If
                If Directory.Exists(dirPath + "\cache") Then
                    Directory.Delete(dirPath + "\cache", True)
                End If
                If Directory.Exists(dirPath) Then
                    ' This recursive delete removes the folder itself, along with anything the
                    ' named deletions above did not cover.
                    Directory.Delete(dirPath, True)
                End If
                deleted = True
            Catch ex As Exception
                'にしないとうまく消えないときがある
                Threading.Thread.Sleep(100)
                Continue For
            End Try
            Exit For
        Next
        Return deleted
    End Function

End Module
