' Copies directory trees between a local disk and an FTP server, in both directions, through
' FtpWebRequest. Every request is built from the server URL and credentials stored by the
' constructor, and every remote path is that URL followed by a relative path. A download lists a
' remote folder, sends a file-size request to classify each entry as file or folder, recurses into
' folders, and skips any entry whose local path would resolve outside the target folder. An upload
' first makes the remote folder, sends the files in it, and then recurses into its subfolders.
' Both directions can restrict files to a list of extensions.
Imports System.IO
Imports System.Net

Public Class FtpTransferClient
    ''' <summary>
    ''' These three values are set once by the constructor and read by every request method; each
    ''' request gets a new NetworkCredential built from the user and password.
    ''' </summary>
    Private ftpServer As String
    Private ftpUser As String
    Private ftpPass As String

    Public Sub New(serverUrl As String, username As String, password As String)
        If Not serverUrl.EndsWith("/") Then
            serverUrl = serverUrl & "/"
        End If
        ftpServer = serverUrl
        ftpUser = username
        ftpPass = password
    End Sub

    ' ダウンロード: 全てのファイルを取得（フィルタなし）
    Public Sub DownloadDirectory(remotePath As String, localPath As String)
        DownloadDirectoryWithFilter(remotePath, localPath, Nothing)
    End Sub

    ' ダウンロード: フィルタ付き（例：.txt, .jpg などを指定）
    Public Sub DownloadDirectoryWithFilter(remotePath As String, localPath As String, Optional allowedExtensions As String() = Nothing)
        ' CreateDirectory also builds any missing parent folders, so a deep recursion target is
        ' created in one call.
        If Not Directory.Exists(localPath) Then
            Directory.CreateDirectory(localPath)
        End If

        Dim items As List(Of String) = ListDirectory(remotePath)
        For Each item In items
            Dim localItemPath As String = Path.Combine(localPath, item)
            ' A listed name such as "..\x" under "C:\out" resolves to "C:\x" and fails the check,
            ' so that entry is skipped and never written.
            If Not IsInsideFolder(localPath, localItemPath) Then
                Continue For
            End If
            ' Each entry costs one extra round trip for the size probe before it is downloaded or
            ' recursed into.
            If IsDirectory(remotePath, item) Then
                DownloadDirectoryWithFilter(remotePath & "/" & item, localItemPath, allowedExtensions)
            Else
                ' The extension is lower-cased before the lookup, so the filter array must hold
                ' lower-case values with the dot; "Photo.JPG" gives ".jpg", which matches ".jpg"
                ' but not ".JPG".
                Dim ext As String = Path.GetExtension(item).ToLower()
                If allowedExtensions Is Nothing OrElse allowedExtensions.Contains(ext) Then
                    DownloadFile(remotePath & "/" & item, localItemPath)
                End If
            End If
        Next
    End Sub

    ' 指定されたパスがベースフォルダの配下にあるか判定する
    Private Shared Function IsInsideFolder(baseFolder As String, targetPath As String) As Boolean
        ' The separator is appended so that the base "C:\out" is not treated as a prefix of the
        ' sibling "C:\outside\f"; the comparison ignores case.
        Dim basePath As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim fullTarget As String = Path.GetFullPath(targetPath)
        Return fullTarget.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ' ファイルをダウンロードする
    Private Sub DownloadFile(remoteFilePath As String, localFilePath As String)
        Dim request As FtpWebRequest = CType(WebRequest.Create(ftpServer & remoteFilePath), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.DownloadFile
        request.Credentials = New NetworkCredential(ftpUser, ftpPass)
        Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Using responseStream As Stream = response.GetResponseStream()
                ' File.Create overwrites any existing local file of the same name; the loop copies
                ' 8192-byte chunks until Read returns zero.
                Using fileStream As FileStream = File.Create(localFilePath)
                    Dim buffer(8191) As Byte
                    Dim bytesRead As Integer
                    Do
                        bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                        If bytesRead > 0 Then
                            fileStream.Write(buffer, 0, bytesRead)
                        End If
                    Loop While bytesRead > 0
                End Using
            End Using
        End Using
    End Sub

    ' FTPサーバ上のディレクトリの内容を取得する
    Private Function ListDirectory(remotePath As String) As List(Of String)
        Dim request As FtpWebRequest = CType(WebRequest.Create(ftpServer & remotePath), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.ListDirectory
        request.Credentials = New NetworkCredential(ftpUser, ftpPass)
        Dim results As New List(Of String)()
        Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            Using reader As New StreamReader(response.GetResponseStream())
                ' Each line of the name-list response is one entry name; an empty folder yields an
                ' empty list.
                While Not reader.EndOfStream
                    results.Add(reader.ReadLine())
                End While
            End Using
        End Using
        Return results
    End Function

    ' 指定されたFTPアイテムがディレクトリかどうか判定する
    Private Function IsDirectory(remotePath As String, name As String) As Boolean
        Try
            ' A file answers a size request normally, so a WebException from this request is taken
            ' to mean the entry is a directory.
            Dim request As FtpWebRequest = CType(WebRequest.Create(ftpServer & remotePath & "/" & name), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.GetFileSize
            request.Credentials = New NetworkCredential(ftpUser, ftpPass)
            Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            End Using
            Return False
        Catch ex As WebException
            Return True
        End Try
    End Function

    ' ■ アップロード処理の追加

    ' アップロード: 全てのファイルをアップロード（フィルタなし）
    Public Sub UploadDirectory(localPath As String, remotePath As String)
        UploadDirectoryWithFilter(localPath, remotePath, Nothing)
    End Sub

    ' アップロード: フィルタ付き
    Public Sub UploadDirectoryWithFilter(localPath As String, remotePath As String, Optional allowedExtensions As String() = Nothing)
        If Not Directory.Exists(localPath) Then
            Throw New DirectoryNotFoundException("指定されたローカルディレクトリが存在しません: " & localPath)
        End If

        ' ディレクトリをFTPサーバ上に作成
        CreateFtpDirectory(remotePath)

        ' ローカルのファイルをアップロード
        For Each filePath As String In Directory.GetFiles(localPath)
            Dim ext As String = Path.GetExtension(filePath).ToLower()
            ' The same lower-case rule as the download filter applies to the extensions given
            ' here.
            If allowedExtensions Is Nothing OrElse allowedExtensions.Contains(ext) Then
                Dim fileName As String = Path.GetFileName(filePath)
                UploadFile(filePath, remotePath & "/" & fileName)
            End If
        Next

        ' 再帰的にサブディレクトリを処理
        For Each dirPath As String In Directory.GetDirectories(localPath)
            Dim dirName As String = Path.GetFileName(dirPath)
            ' Subfolders are handled after all files of this level, each with its own remote path
            ' built from the folder name.
            UploadDirectoryWithFilter(dirPath, remotePath & "/" & dirName, allowedExtensions)
        Next
    End Sub

    ' ファイルのアップロード
    Private Sub UploadFile(localFilePath As String, remoteFilePath As String)
        Dim request As FtpWebRequest = CType(WebRequest.Create(ftpServer & remoteFilePath), FtpWebRequest)
        request.Method = WebRequestMethods.Ftp.UploadFile
        request.Credentials = New NetworkCredential(ftpUser, ftpPass)

        ' The request stream is closed by leaving these blocks before GetResponse is called; that
        ' call then completes the transfer and raises any error the server reports for the upload.
        Using fileStream As FileStream = File.OpenRead(localFilePath)
            Using requestStream As Stream = request.GetRequestStream()
                Dim buffer(8191) As Byte
                Dim bytesRead As Integer
                Do
                    bytesRead = fileStream.Read(buffer, 0, buffer.Length)
                    If bytesRead > 0 Then
                        requestStream.Write(buffer, 0, bytesRead)
                    End If
                Loop While bytesRead > 0
            End Using
        End Using
        Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
        End Using
    End Sub

    ' FTPサーバ上にディレクトリを作成する
    Private Sub CreateFtpDirectory(remotePath As String)
        ' Because any WebException is swallowed here, a folder that could not be made only shows
        ' up as a failure of a later upload into it.
        Try
            Dim request As FtpWebRequest = CType(WebRequest.Create(ftpServer & remotePath), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            request.Credentials = New NetworkCredential(ftpUser, ftpPass)
            Using response As FtpWebResponse = CType(request.GetResponse(), FtpWebResponse)
            End Using
        Catch ex As WebException
            ' ディレクトリが既に存在している場合は無視する
        End Try
    End Sub
End Class
