' Shows a localized guidance banner and relabels the form's controls from text keys. It also
' provides a module that copies training temp files between a remote unit's FTP share and a local
' folder under the user's Documents. DownloadTmpFiles pulls the top-level, cache and img folders
' into that local folder. UploadTmpFiles pushes two files back and then removes the local folder
' through deleteAllLocalFiles. Both build the FTP address from the remote operation info, return
' False when it is empty, and record their elapsed milliseconds in the shared dltime or ultime
' fields.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Threading


Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm


    ''' <summary>
    ''' A negative mode hides the banner. A non-negative mode shows it in pink, even one that
    ''' matches none of the four constants; in that case the text is left as it was.
    ''' </summary>
    Private Sub setGuidance(mode As Integer)
        If (mode >= 0) Then
            If (mode = GUIDANCE_FIGURESET) Then
                txtGuidance.Text = GetText("guidnace_Figure")
            ElseIf (mode = GUIDANCE_LGGING_IMAGES) Then
                ' additionalLearningMode chooses which of the two logging-image texts is shown.
                If (additionalLearningMode = False) Then
                    txtGuidance.Text = GetText("guidnace_LoggingImages1")
                Else
                    txtGuidance.Text = GetText("guidnace_LoggingImages2")
                End If
            ElseIf (mode = GUIDANCE_ANNOTATION) Then
                txtGuidance.Text = GetText("guidnace_Annotation")
            ElseIf (mode = GUIDANCE_LEARNING) Then
                ' Once learningFinishedFLg is set, the learning step shows the finish text instead
                ' of the learning text.
                If (learningFinishedFLg = True) Then
                    txtGuidance.Text = GetText("guidnace_Finish")
                Else
                    txtGuidance.Text = GetText("guidnace_Learning")
                End If
            End If
            txtGuidance.Visible = True
            txtGuidance.BackColor = Color.Pink
        Else
            txtGuidance.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Every caption is reassigned from a GetText key, so calling this again refreshes the whole
    ''' form. The combo boxes are cleared before refilling so that repeated calls do not duplicate
    ''' items.
    ''' </summary>
    Private Sub setMessage()
        Me.tabFigureSet.Text = GetText("tabFigureSet")
        Me.GroupPanelFigure.TitleText = GetText("GroupPanelFigure")
        Me.tabAnnotation.Text = GetText("tabAnnotation")
        Me.grpNGImages.TitleText = GetText("lblNGimages")
        Me.grpOKImages.TitleText = GetText("lblOKimages")

        Me.ngColFilename.Text = GetText("ngColFilename")
        Me.okColFilename.Text = GetText("okColFilename")
        Me.ngColMaxScore.Text = GetText("ngColMaxScore")
        Me.okColScore.Text = GetText("okColScore")
        Me.ngColNgScore.Text = GetText("ngColNgScore")
        Me.ngColDefs.Text = GetText("ngColDefs")
        Me.ngColPredDefs.Text = GetText("ngColPredDefs")
        Me.okColDefs.Text = GetText("okColDefs")
        Me.okColPredDefs.Text = GetText("okColPredDefs")

        Me.grpPixelAnnotation.TitleText = GetText("grpPixelAnnotation")
        Me.lblAnntClass.Text = GetText("lblAnntClass")
        Me.lblAnntClassName.Text = GetText("lblAnntClassName")
        Me.lblAnnotPenSize.Text = GetText("lblAnnotPenSize")
        ' Joins two separate keys with CRLF to make a two-line label.
        Me.labelAnnotExpress.Text = GetText("labelAnnotExpressL") + vbCrLf + GetText("labelAnnotExpressR")
        Me.chkShowAnnotImg.Text = GetText("chkShowAnnotImg")
        Me.chkDispScoreImage.Text = GetText("chkDispScoreImage")

        Me.btnCheckFiles.Text = GetText("btnCheckFiles")
        Me.btnToOK.Text = GetText("btnLogImg2OK")
        Me.btnToNG.Text = GetText("btnLogImg2NG")
        ' Both delete buttons use the same btnImg2Log key.
        Me.btmDelNGimg.Text = GetText("btnImg2Log")
        Me.btnDelOKImg.Text = GetText("btnImg2Log")
        Me.btnAnnotFinish.Text = GetText("btnAnnotFinish")
        Me.btnUndo.Text = GetText("btnUndo")
        Me.btnDeleteImages.Text = GetText("btnDeleteImages")

        Me.tabTrainTest.Text = GetText("tabTrainTest")
        Me.TabBasic.Text = GetText("TabBasic")
        Me.TabDetail0.Text = GetText("TabDetail0")

        Me.lblTmpDir.Text = GetText("lblTmpDir")
        Me.lblDefOrientation.Text = GetText("lblDefOrientation")
        ' The order of the added items fixes each option's index: the NoRatating text is item 0,
        ' FullRatating is 1 and PerpendicularFlipping is 2.
        Me.comboRotate.Items.Clear()
        Me.comboRotate.Items.Add(GetText("NoRatating"))
        Me.comboRotate.Items.Add(GetText("FullRatating"))
        Me.comboRotate.Items.Add(GetText("PerpendicularFlipping"))

        Me.lblBGflip.Text = GetText("lblBGflip")
        Me.chkBGXflip.Text = GetText("chkBGXflip")
        Me.chkBGYflip.Text = GetText("chkBGYflip")
        Me.chkFneMode.Text = GetText("chkFneMode")
        Me.BtnActiveLearn.Text = GetText("BtnActiveLearn")
        Me.btnDispResult.Text = GetText("btnTestAll")
        Me.lblDefFlip.Text = GetText("lblDefFlip")
        Me.chkDefXflip.Text = GetText("chkDefXflip")
        Me.chkDefYflip.Text = GetText("chkDefYflip")

        Me.lblDefKindThresh.Text = GetText("lblDefKindThresh")
        ' Same clear-then-add pattern; the three entries map to indexes 0 to 2.
        Me.comboNgTrainMode.Items.Clear()
        Me.comboNgTrainMode.Items.Add(GetText("chkActiveLearnMaxTrainRate1"))
        Me.comboNgTrainMode.Items.Add(GetText("chkActiveLearnMaxTrainRate2"))
        Me.comboNgTrainMode.Items.Add(GetText("DataTitle_activeLearnFPRThresh"))

        Me.tabLoggingImages.Text = GetText("tabMeasureParams")
        Me.grpMeasure.TitleText = GetText("grpMeasure")
        Me.lblScoreThresh.Text = GetText("lblScoreThresh")

        Me.grpLoggingImage.TitleText = GetText("grpLoggingImage")
        Me.btnLogImg2NG.Text = GetText("btnLogImg2NG")
        Me.btnLogImg2OK.Text = GetText("btnLogImg2OK")
        Me.rdoLoggingImages.Text = GetText("rdoLoggingImages")
        Me.rdoLoggingFiles.Text = GetText("rdoLoggingFiles")
        Me.btnLogImgFinish.Text = GetText("btnLogImgFinish")
        ' btnOK is given the btnSuspend text, not an OK caption.
        Me.btnOK.Text = GetText("btnSuspend")
        Me.btnCancel.Text = GetText("btnCancel")
        Me.btnDeleteLogImages.Text = GetText("btnDeleteLogImages")
    End Sub

    '------------------------------------------------------------------------
    ' layout settings
    '------------------------------------------------------------------------

End Class

Module RemoteLoader

    ''' <summary>
    ''' dltime and ultime are set to 0 when a transfer starts and are set only on success, so a
    ''' failed transfer leaves 0.
    ''' </summary>
    Public dltime As Long
    Public ultime As Long

    Public Function GetControllerTmpDirPath() As String
        Return "E:\TrainTmp"
    End Function

    Public Function GetFTPTmpDirPath() As String
        Dim address As String
        If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()) Then
            Try
                ' The own-IP info is split on spaces and only the first entry is used; a value
                ' with no spaces gives a one-element array.
                Dim ips() As String = FZ_PanDAForm.FZ_PanDAForm.GetRemoteOperationInfo(FZ_PanDAForm.FZ_PanDAForm.RemoteOperationInfoKind.kindOfOwnIPaddress).Split(CChar(" "))
                ' A unit type of 256 selects the SDDisk share; any other value selects usbdisk.
                If (FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.kindOfUnitType) = 256) Then
                    address = "ftp://" + ips(0) + "/SDDisk/TrainTmp/"
                Else
                    address = "ftp://" + ips(0) + "/usbdisk/TrainTmp/"
                End If
                Return address
            Catch e As Exception
                Return ""
            End Try
        End If
    End Function

    Public Function GetRemoteOpTmpDirPath() As String
        ' This local folder is the target of downloads, the source of uploads, and what
        ' deleteAllLocalFiles removes.
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\OMRON FZ\TrainTmp"
    End Function

    Public Function DownloadTmpFiles() As Boolean
        Dim st As New Stopwatch()
        st.Start()
        dltime = 0
        Dim srcDirPath As String = GetRemoteOpTmpDirPath()
        Dim ftpDirPath As String = GetFTPTmpDirPath()
        If ("" = ftpDirPath) Then
            Return False
        End If
        If Not Directory.Exists(srcDirPath) Then
            Directory.CreateDirectory(srcDirPath)
        End If
        ' The top level is fetched first, then cache and img into matching subfolders. The first
        ' failure stops the sequence and leaves already-copied files in place.
        If (False = DownloadDirectory(ftpDirPath, srcDirPath)) Then
            Return False
        End If
        If (False = DownloadDirectory(ftpDirPath + "/cache", srcDirPath + "\cache")) Then
            Return False
        End If
        If (False = DownloadDirectory(ftpDirPath + "/img", srcDirPath + "\img")) Then
            Return False
        End If
        st.Stop()
        dltime = st.ElapsedMilliseconds
        Return True
    End Function

    ''' <summary>
    ''' Copies only the files directly in one FTP folder, without recursion, and returns False on
    ''' any listing or download error.
    ''' </summary>
    Private Function DownloadDirectory(ByVal ftpDirectoryUrl As String, ByVal localDirectoryPath As String) As Boolean
        If Not Directory.Exists(localDirectoryPath) Then
            Directory.CreateDirectory(localDirectoryPath)
        End If

        Dim ftpResponse As System.Net.FtpWebResponse = Nothing
        Dim responseStreamReader As StreamReader = Nothing
        Try
            Dim ftpRequest As System.Net.FtpWebRequest = System.Net.FtpWebRequest.Create(ftpDirectoryUrl)
            ' ListDirectory returns bare entry names, one per line, with no type information.
            ftpRequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            ftpRequest.KeepAlive = True
            ftpRequest.UsePassive = True
            ftpResponse = ftpRequest.GetResponse()
            responseStreamReader = New StreamReader(ftpResponse.GetResponseStream())
            Dim filePaths As New List(Of String)()
            Dim line As String = responseStreamReader.ReadLine()
            While (Not line Is Nothing)
                ' An entry with no dot is taken as a subfolder and skipped, so "cache" is ignored
                ' while "a.png" is downloaded. A file without an extension is skipped as well.
                If (line.IndexOf(".") >= 0) Then
                    filePaths.Add(line)
                End If
                line = responseStreamReader.ReadLine()
            End While
            responseStreamReader.Close()
            ftpResponse.Close()
            ' Normalizes the base path to exactly one trailing separator, for example "C:\x\img\".
            ' That way a sibling such as "C:\x\img2\a.png" does not pass the prefix check below.
            Dim baseFullPath As String = Path.GetFullPath(localDirectoryPath).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar
            Dim downloader As New System.Net.WebClient()
            For Each filePath In filePaths
                Dim fileUri As String = ftpDirectoryUrl + "/" + filePath
                Dim fileLocalPath As String = Path.GetFullPath(Path.Combine(localDirectoryPath, filePath))
                ' A listed name such as "..\a.txt" resolves outside the local folder and is
                ' skipped rather than written.
                If Not fileLocalPath.StartsWith(baseFullPath, StringComparison.OrdinalIgnoreCase) Then
                    Continue For
                End If
                Try
                    downloader.DownloadFile(fileUri, fileLocalPath)
                Catch ex As Exception
                    ' A single failed file aborts the whole folder; files downloaded before it
                    ' stay on disk.
                    downloader.Dispose()
                    Return False
                End Try
            Next filePath
            downloader.Dispose()
        Catch ex As Exception
            ' Cleanup errors are swallowed so that the function still returns False.
            Try
                If (Not ftpResponse Is Nothing) Then ftpResponse.Close()
                If (Not responseStreamReader Is Nothing) Then responseStreamReader.Close()
            Catch
            End Try
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Sends only archived1.bin and classify.params from the local folder to the FTP folder.
    ''' </summary>
    Public Function UploadTmpFiles() As Boolean
        Dim st As New Stopwatch()
        st.Start()
        ultime = 0
        Dim srcDirPath As String = GetRemoteOpTmpDirPath()
        Dim ftpDirPath As String = GetFTPTmpDirPath()
        If ("" = ftpDirPath) Then
            Return False
        End If
        Dim uploader As New System.Net.WebClient()
        Try
            ' If the first upload fails, the second is not attempted.
            uploader.UploadFile(ftpDirPath + "/archived1.bin", srcDirPath + "\archived1.bin")
            uploader.UploadFile(ftpDirPath + "/classify.params", srcDirPath + "\classify.params")
        Catch ex As Exception
            uploader.Dispose()
            Return False
        End Try
        uploader.Dispose()
        st.Stop()
        ultime = st.ElapsedMilliseconds
        ' The local folder is removed only after both uploads succeed. The result of the delete is
        ' ignored, so True is returned even if it fails.
        deleteAllLocalFiles()
        Return True
    End Function

    ''' <summary>
    ''' Makes up to 21 attempts (n from 0 to 20), sleeping 100 ms after each exception, for example
    ''' while a file is still locked. Returns True only if one pass completes without an error.
    ''' </summary>
    Public Function deleteAllLocalFiles() As Boolean
        Dim ret As Boolean = False
        For n = 0 To 20
            Try
                Dim dstDirPath As String = GetRemoteOpTmpDirPath()

                ' The named files and subfolders are deleted first. The attempt restarts from the
                ' top on any error, so items already removed are skipped by the Exists checks.
                If (File.Exists(dstDirPath + "\archived0.bin")) Then
                    File.Delete(dstDirPath + "\archived0.bin")
                End If

                If (File.Exists(dstDirPath + "\archived1.bin")) Then
                    File.Delete(dstDirPath + "\archived1.bin")
                End If

                If (File.Exists(dstDirPath + "\classify.params")) Then
                    File.Delete(dstDirPath + "\classify.params")
                End If

                If (File.Exists(dstDirPath + "\archived_backup.bin")) Then
                    File.Delete(dstDirPath + "\archived_backup.bin")
                End If

                If (File.Exists(dstDirPath + "\tmplate.ifz")) Then
                    File.Delete(dstDirPath + "\tmplate.ifz")
                End If

                If (Directory.Exists(dstDirPath + "\img")) Then
                    Directory.Delete(dstDirPath + "\img", True)
                End If

                If (Directory.Exists(dstDirPath + "\cache")) Then
                    Directory.Delete(dstDirPath + "\cache", True)
                End If

                ' The final recursive delete removes the whole folder, including anything the
                ' named deletions did not cover.
                If (Directory.Exists(dstDirPath)) Then
                    Directory.Delete(dstDirPath, True)
                End If
                ret = True
            Catch ex As Exception
                System.Threading.Thread.Sleep(100)
                Continue For
            End Try
            ' Reached only after a pass without exceptions, so the loop ends at the first success.
            Exit For
        Next n
        Return ret
    End Function

End Module
