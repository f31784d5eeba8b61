' Shows the application and data memory figures and, when the system reports a file system, a list
' of drives with their free and total space. Load first sets the captions, then fills the values.
' On a file system the drive list replaces the data-memory row. Each USB drive gets an eject
' button whose click handler ejects the drive and rebuilds the list, so button names and the list
' builder must agree on the drive-root format.
Imports System.Runtime.InteropServices
Public Class CheckMemoryForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' ANSI import; VBByRefStr lets the API write into the preallocated String passed by
    ''' getFormatByteSize.
    ''' </summary>
    <DllImport("SHLWAPI.DLL", EntryPoint:="StrFormatByteSize64A", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
   Private Shared Function StrFormatByteSize64A( _
       ByVal qdw As Long, _
       <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszBuf As String, _
       ByVal uiBufSize As Integer) As Integer
    End Function

    Private Sub CheckMemoryForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An out-of-memory failure closes the form. Any other failure shows a localized error and
        ' leaves the form open.
        Try
            Call SetupMenuLabel()
            Me.OpenTextData("LORLANIA-PanDASupport")

            lblValAppMem.Text = GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.AppMemory).ToString
            lblValDataMem.Text = GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.DataMemory).ToString
            ' With a file system, the drive list takes the place of the data-memory label, its
            ' value and LabelEx2.
            If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.HasFileSystem) Then
                editDriveCapacityList()
                lblDataMem.Visible = False
                lblValDataMem.Visible = False
                LabelEx2.Visible = False
            End If
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        Catch ex As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception

            End Try
        Catch ex As Exception
            ' Text data is reopened here so that GetText works even if the failure happened before
            ' SetupMenuLabel ran.
            Me.OpenTextData("LORLANIA-PanDASupport")
            Dim strTitle As String = GetText("ErrorTitle")
            Dim strMsg As String = GetText("ErrorMemory1") & vbCrLf & GetText("ErrorMemory2")
            ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    ''' <summary>
    ''' Attached only to eject buttons created in editDriveCapacityList, where Name holds a root
    ''' such as "E:\"; Left(…, 2) turns it into "E:".
    ''' </summary>
    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim btn As FZ_CustomControl.ImageButton = CType(sender, FZ_CustomControl.ImageButton) '押されたボタンを取得
        Dim retEject As Boolean = EjectUSBDrive(Strings.Left(btn.Name, 2))
        If retEject Then '取り外し成功
            FZ_CustomControl.MessageDialog.Show(btn.Name & GetText("EjectResultTrue"), GetText("EjectResult"), MessageBoxButtons.OK)
            ' Rebuilding the list disposes every panel control, including the button that raised
            ' this event.
            Call editDriveCapacityList() '容量リストの再作成
        Else
            FZ_CustomControl.MessageDialog.Show(btn.Name & GetText("EjectResultFalse"), GetText("EjectResult"), MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Formats a byte count with the shell API into a 64-character null-filled buffer, then strips
    ''' the unused trailing nulls. The API's return value is discarded.
    ''' </summary>
    Private Function getFormatByteSize(ByVal myFileSize As Decimal) As String
        Dim buf As String = New String(Chr(0), 64)
        Dim res As Integer = 0
        res = StrFormatByteSize64A(Convert.ToInt64(myFileSize), buf, buf.Length)
        Return buf.TrimEnd(ControlChars.NullChar)
    End Function

    ''' <summary>
    ''' Rebuilds the drive panel from scratch, so it can be called again after an eject.
    ''' </summary>
    Private Sub editDriveCapacityList()
        Dim btn As FZ_CustomControl.ImageButton
        Dim NewLocation As Point

        Dim lngSize, lngTotalSize, lngFreeSize, lngAvailSize As Long
        Dim i As Integer = 0
        Dim listDriveLetter() As String
        Dim rows As Integer = GetDrives().Length
        ReDim listDriveLetter(rows)
        listDriveLetter = GetDrives()

        lblDriveCapacityHeader.Visible = True

        ' Disposing a control removes it from its parent's collection, so walking backwards keeps
        ' the remaining indexes valid.
        For idx As Integer = pnlDriveCapacity.Controls.Count - 1 To 0 Step -1
            pnlDriveCapacity.Controls(idx).Dispose()
        Next
        pnlDriveCapacity.Controls.Clear()
        pnlDriveCapacity.Location = New Point(20, lblDriveCapacityHeader.Top + lblDriveCapacityHeader.Height)
        pnlDriveCapacity.Width = Me.Width - 40
        pnlDriveCapacity.Height = 300
        For Each strDriveName As String In listDriveLetter
            If strDriveName = "A:\" Or strDriveName = "B:\" Or strDriveName = "C:\" Or strDriveName = "D:\" Then
                'ドライブA、B、C、Dはシステムドライブのため除外
                Continue For
            End If

            ' Only drives whose query returns nonzero get a row, and i counts those rows for
            ' positioning.
            lngSize = CType(GetDiskFreeSpaceEx(strDriveName, lngAvailSize, lngTotalSize, lngFreeSize), Long)
            If lngSize <> 0 Then
                'ドライブの名前を表示するラベルを用意
                Dim myLabel As New Label
                pnlDriveCapacity.Controls.Add(myLabel)
                myLabel.Text = strDriveName
                myLabel.Width = 280
                ' Rows are spaced by label height plus 20; with a label height of 23, row 0 sits
                ' at 20 and row 1 at 63.
                myLabel.Location = New Point(20, (myLabel.Height + 20) * i + 20)
                myLabel.Text = myLabel.Text & Space(12) & getFormatByteSize(lngFreeSize) & " / " & getFormatByteSize(lngTotalSize)

                'イジェクトボタン生成処理開始
                If IsUsbDrive(Strings.Left(strDriveName, 2)) Then
                    btn = New FZ_CustomControl.ImageButton
                    pnlDriveCapacity.Controls.Add(btn)
                    AddHandler btn.Click, AddressOf btn_Click
                    ' The button's top is 15 pixels above the label's top, so the two line up on
                    ' the same row.
                    btn.Location = New Point(320, (myLabel.Height + 20) * i + 5)
                    btn.Text = GetText("EjectDrive")
                    btn.Width = 80
                    ' The full root is stored because btn_Click derives the drive and its messages
                    ' from Name.
                    btn.Name = strDriveName
                End If
                'イジェクトボタン生成処理修了

                i = i + 1
            End If
        Next
        ' No listed drive leaves a single placeholder row at the first row position.
        If i = 0 Then
            'use drive not exist
            Dim myLabel As New Label
            pnlDriveCapacity.Controls.Add(myLabel)
            myLabel.Text = "no drive"
            myLabel.Width = 280
            myLabel.Location = New Point(20, (myLabel.Height + 20) * i + 20)
        End If
        ' The form height follows the fixed 300-pixel panel plus the close button and a 60-pixel
        ' margin.
        Me.Height = pnlDriveCapacity.Top + pnlDriveCapacity.Height + btnClose.Height + 60
    End Sub

    ''' <summary>
    ''' Opens the text data before any GetText call, since every caption comes from it.
    ''' </summary>
    Private Sub SetupMenuLabel()
        Me.OpenTextData("LORLANIA-PanDASupport")
        Me.Text = GetText("CheckMemTitle")
        lblAppMem.Text = GetText("CheckMemApp")
        lblDataMem.Text = GetText("CheckMemData")

        btnClose.Text = GetText("MenuClose")

        lblDriveCapacityHeader.Text = GetText("CheckDriveCapacityHeder")
    End Sub

    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
