' Shared helpers for the support application's forms. They wrap platform calls for the module
' name, drive type, disk space, volume eject and screen metrics, and read FZ_FormBase profile and
' system data. They also build tool menu items, I/O menu items and extension buttons on a form
' from ini files, finding the target controls by field name through reflection. The password
' helpers reload Password_SystemData on every call, and ConvertSecuritySetting moves those
' settings into FZ_FormBase access control and then clears them. The only shared mutable state is
' the cached PC flag behind isPC.
Imports System.Runtime.InteropServices
Imports FZ_CustomControl
Imports FZ_FormBase
Imports FZ_PanDAForm


Public Class FZ_SharedClass

#Region "デバイス情報取得関連"

    Public Const DN_HAS_PROBLEM As Integer = 1024
    ''' <summary>
    ''' DIGCF values are separate bits (2, 4 and 16), so they can be combined with Or.
    ''' </summary>
    Public Const DIGCF_PRESENT As Integer = 2
    Public Const DIGCF_ALLCLASSES As Integer = 4
    Public Const DIGCF_DEVICEINTERFACE As Integer = &H10
    Public Const CM_DRP_PHYSICAL_DEVICE_OBJECT_NAME As Integer = 15
    Public Const SPDRP_SERVICE As Integer = 4

#End Region


#Region "USBディスクの排出"

    ''' <summary>
    ''' A failed CreateFile returns this handle, and EjectUSBDrive compares against it with Equals
    ''' before sending any control code.
    ''' </summary>
    Private Shared ReadOnly INVALID_HANDLE_VALUE As IntPtr = New IntPtr(-1)
    ''' <summary>
    ''' The literal &amp;H80000000 is a negative Integer in VB, but it carries the 32-bit pattern
    ''' the native access mask expects.
    ''' </summary>
    Private Const GENERIC_READ As Integer = &H80000000
    Private Const FILE_SHARE_READ As Integer = 1
    Private Const OPEN_EXISTING As Integer = 3
    ''' <summary>
    ''' Control codes that EjectUSBDrive sends in this order: lock, dismount, allow removal, eject.
    ''' </summary>
    Private Const FSCTL_LOCK_VOLUME As Integer = &H90018
    Private Const FSCTL_DISMOUNT_VOLUME As Integer = &H90020
    Private Const IOCTL_STORAGE_MEDIA_REMOVAL As Integer = &H2D4804
    Private Const IOCTL_STORAGE_EJECT_MEDIA As Integer = &H2D4808

    ''' <summary>
    ''' Sequential layout keeps the three Integer fields in declaration order (12 bytes), so the
    ''' class matches a native structure of three 32-bit values.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Class STORAGE_DEVICE_NUMBER
        Public deviceType As Integer
        Public DeviceNumber As Integer
        Public PartitionNumber As Integer
    End Class

#End Region

#Region "フォルダ名称・パス名"

    ''' <summary>
    ''' Output port numbers 0 to 15 equal their own index.
    ''' </summary>
    Public Const PORT_DO0 As Integer = 0
    Public Const PORT_DO1 As Integer = 1
    Public Const PORT_DO2 As Integer = 2
    Public Const PORT_DO3 As Integer = 3
    Public Const PORT_DO4 As Integer = 4
    Public Const PORT_DO5 As Integer = 5
    Public Const PORT_DO6 As Integer = 6
    Public Const PORT_DO7 As Integer = 7
    Public Const PORT_DO8 As Integer = 8
    Public Const PORT_DO9 As Integer = 9
    Public Const PORT_DO10 As Integer = 10
    Public Const PORT_DO11 As Integer = 11
    Public Const PORT_DO12 As Integer = 12
    Public Const PORT_DO13 As Integer = 13
    Public Const PORT_DO14 As Integer = 14
    Public Const PORT_DO15 As Integer = 15

    'TH PA
    Public Const PORT_GATE0 As Integer = &H64
    ''' <summary>
    ''' PORT_GATE0 above is &amp;H64, which is 100, so this group runs from 100 to 105. Its values
    ''' overlap the PI group below (101 is also PORT_STEP0), so a port number alone does not tell
    ''' which group it belongs to.
    ''' </summary>
    Public Const PORT_BUSY As Integer = 101
    Public Const PORT_OR0 As Integer = 102
    Public Const PORT_ERROR As Integer = 103
    Public Const PORT_RUN As Integer = 104
    Public Const PORT_READY0 As Integer = 105

    ''' <summary>
    ''' &amp;H6C, &amp;H6E and &amp;H71 are 108, 110 and 113, and 108 is also PORT_DSA1.
    ''' </summary>
    Public Const PORT_GATE1 As Integer = &H6C
    Public Const PORT_OR1 As Integer = &H6E
    Public Const PORT_READY1 As Integer = &H71


    'PI
    Public Const PORT_DSA0 As Integer = 100
    Public Const PORT_STEP0 As Integer = 101
    Public Const PORT_DSA1 As Integer = 108
    Public Const PORT_STEP1 As Integer = 109

    Public Const PORT_SIGNAL_OFF As Integer = 0
    Public Const PORT_SIGNAL_ON As Integer = 1

    ''' <summary>
    ''' Serial result codes are zero for success and negative for each failure.
    ''' </summary>
    Public Const SERIAL_OK As Integer = 0
    Public Const SERIAL_ER_FAILED As Integer = -1
    Public Const SERIAL_ER_ARGUMENT As Integer = -2

    '画面の表示
    Public Const SERIAL_DISPCOND_THROUGH As Integer = 0
    Public Const SERIAL_DISPCOND_FREEZE As Integer = 1
    Public Const SERIAL_DISPCOND_LASTNG As Integer = 2

    ''' <summary>
    ''' Selects one of the folders that GetFolderPath resolves; the values are 0 to 3.
    ''' </summary>
    Public Enum FOLDERNAME
        Root
        RAMDisk
        USBDisk
        SAVEIMAGE
    End Enum

#End Region

#Region "FZライブラリ関連"

    ''' <summary>
    ''' These relative folder names end in a backslash, so they can be joined to a base path and to
    ''' each other directly. For example, PATH_SYS_ICON &amp; PATH_SYS_ICON_OK gives "ICON\OK\".
    ''' </summary>
    Public Const PATH_SYS_ICON As String = "ICON\"
    Public Const PATH_SYS_ICON_OK As String = "OK\"
    Public Const PATH_SYS_ICON_NG As String = "NG\"

    Public Const FILE_SYS_SYSTEM As String = "SystemData.ini"
    Public Const FILE_SYS_SCENEGROUP As String = "SceneGroup0.scg"

    Public Const EXT_EXE As String = ".exe"
    Public Const EXT_BMP As String = ".bmp"

    ''' <summary>
    ''' Two bindings of the same function. IDENT_FZMAIN calls the CoreDLL one on Windows CE and the
    ''' kernel32 one elsewhere, because each platform exports it from a different library.
    ''' </summary>
    <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetModuleFileName")> _
    Private Shared Function GetModuleFileName_XP( _
        ByVal hModule As Integer,
        ByVal pathName As System.Text.StringBuilder,
        ByVal size As Integer _
    ) As Integer
    End Function

    <DllImport("CoreDLL.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetModuleFileName")> _
    Private Shared Function GetModuleFileName_CE( _
        ByVal hModule As Integer,
        ByVal pathName As System.Text.StringBuilder,
        ByVal size As Integer _
    ) As Integer
    End Function

    ''' <summary>
    ''' Module handle 0 asks for the file of the running executable. The 256-character buffer
    ''' receives the full path, and only the bare name is kept, so a path ending in \Tool.exe yields
    ''' "Tool".
    ''' </summary>
    Public Shared ReadOnly Property IDENT_FZMAIN() As String
        Get
            Dim ret As New System.Text.StringBuilder(256)
            If Environment.OSVersion.Platform = PlatformID.WinCE Then
                GetModuleFileName_CE(0, ret, 256)
            Else
                GetModuleFileName_XP(0, ret, 256)
            End If
            Return System.IO.Path.GetFileNameWithoutExtension(ret.ToString())
        End Get
    End Property

    ''' <summary>
    ''' Returns the data item whose key matches key without regard to case, or "" when the key is
    ''' absent or the file never yields any keys.
    ''' </summary>
    Public Shared Function GetProfileData(ByVal filename As String, ByVal category As String, ByVal key As String) As Object
        Dim keyList As New ArrayList
        Dim dataList As New ArrayList
        Dim recordCount As Integer

        '最大2秒待ち
        For i As Integer = 0 To 100
            ' The section is read up to 101 times, 20 ms apart, so about 2 seconds in all.
            ' Indexing an empty list throws, and the Catch absorbs it so the retry continues; a
            ' first key that is an empty string also compares equal to Nothing and keeps the wait
            ' going.
            FZ_FormBase.FZ_FormBase.GetProfileData(filename, category, keyList, dataList, recordCount)
            Try
                If keyList(0) <> Nothing Then
                    Exit For
                End If
            Catch
            End Try
            System.Threading.Thread.Sleep(20)
        Next

        Dim idx As Integer = 0
        ' Keys and data share positions, so idx tracks the data item that belongs to the current
        ' key.
        For Each c As String In keyList
            If c.ToString().ToUpper() = key.ToUpper() Then
                Return dataList(idx)
            End If
            idx += 1
        Next

        Return ""

    End Function

    ''' <summary>
    ''' IDENT_FZPANDASUPPORT is also the text-data name from which the dialogs in this class load
    ''' their strings.
    ''' </summary>
    Public Const IDENT_FZFLOW As String = "FZ-Flow"
    Public Const IDENT_FZSUB As String = "FZ-Manager"
    Public Const IDENT_FZPANDA As String = "FZ-PanDA"
    Public Const IDENT_FZPANDASUPPORT As String = "FZ-PanDASupport"

    Public Const IDENT_PARALLELIO As String = "ParallelIo"
    Public Const IDENT_SERIALIO As String = "SerialNormal"

#End Region

#Region "FZライブラリ・カメラオプション関連追加"

    Public Const DISPLAY_WIDTH As Integer = 1024
    Public Const DISPLAY_HEIGHT As Integer = 768

    Public Const ENCODER_ANGLE_COUNT As Integer = 6
    Public Const ENCODER_COUNT As Integer = 2
    Public Const ENCODER_FAILED As Integer = -1
    Public Const ENCODER_NORMAL As Integer = 0

#End Region

#Region "共有クラス追加"

    ''' <summary>
    ''' The three ByRef Int64 arguments receive byte counts for the volume that holds the directory,
    ''' and the result is False when the call fails.
    ''' </summary>
    <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetDiskFreeSpaceEx")> _
    Public Shared Function GetDiskFreeSpaceEx( _
        ByVal lpDirectoryName As String, _
        ByRef lpFreeBytesAvailable As Int64, _
        ByRef lpTotalNumberOfBytes As Int64, _
        ByRef lpTotalNumberOfFreeBytes As Int64 _
    ) As Boolean
    End Function

#End Region

    Private Declare Function GetSystemMetrics Lib "user32.dll" _
        Alias "GetSystemMetrics" (ByVal nIndex As Int32) As Int32

    ''' <summary>
    ''' Native event raiser that CheckMemoryRemain uses when the session is not remote. It takes a
    ''' CoreRA number, an event number and a parameter.
    ''' </summary>
    <DllImport("FZ-VBSupport2.dll", CharSet:=CharSet.Unicode, EntryPoint:="RaiseOptionEvent")> _
    Private Shared Function RaiseOptionEvent2(ByVal coreRANo As Int32, _
        ByVal eventNo As Int32, ByVal parameter As Int32) As Int32
    End Function

    <DllImport("kernel32.dll", EntryPoint:="CreateFile")> _
    Private Shared Function CreateFile( _
        ByVal lpFileName As String, _
        ByVal dwDesiredAccess As Int32, _
        ByVal dwShareMode As Int32, _
        ByVal lpSecurityAttributes As IntPtr, _
        ByVal dwCreationDisposition As Int32, _
        ByVal dwFLagsAndAttributes As Int32, _
        ByVal hTemplateFile As IntPtr _
        ) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="CloseHandle")> _
    Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Two overloads of one entry point: this one passes raw pointers (IntPtr.Zero for no buffer),
    ''' and the next takes a managed Byte array as input. The compiler picks between them by the
    ''' type of the third argument.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="DeviceIoControl")> _
    Private Shared Function DeviceIoControl( _
         ByVal hDevice As IntPtr, _
         ByVal dwIoControlCode As Int32, _
         ByVal lpInBuffer As IntPtr, _
         ByVal nInBufferSize As Int32, _
         ByVal lpOutBuffer As IntPtr, _
         ByVal nOutBufferSize As Int32, _
         ByRef lpBytesReturned As Int32, _
         ByVal lpOverlapped As IntPtr _
        ) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="DeviceIoControl")> _
    Private Shared Function DeviceIoControl( _
         ByVal hDevice As IntPtr, _
         ByVal dwIoControlCode As Int32, _
         ByVal lpInBuffer() As Byte, _
         ByVal nInBufferSize As Int32, _
         ByVal lpOutBuffer As IntPtr, _
         ByVal nOutBufferSize As Int32, _
         ByRef lpBytesReturned As Int32, _
         ByVal lpOverlapped As IntPtr _
        ) As Boolean
    End Function


    ''' <summary>
    ''' Opens the volume as \\.\ plus drive, so "E:" gives "\\.\E:". It then makes up to 20
    ''' attempts, 25 ms apart, to lock, dismount, allow removal and eject, and any failed step ends
    ''' that attempt. The result is False only when the volume cannot be opened; once it is open,
    ''' True is returned whatever the attempts achieved.
    ''' </summary>
    Public Shared Function EjectUSBDrive(ByVal drive As String) As Boolean

        Dim fileHandle As IntPtr = CreateFile("\\.\" & drive, GENERIC_READ, FILE_SHARE_READ, IntPtr.Zero, OPEN_EXISTING, 0, IntPtr.Zero)


        If (INVALID_HANDLE_VALUE.Equals(fileHandle)) Then


            Return False
        End If

        For j As Integer = 0 To 19

            Dim bytesReturned As Integer = 0
            ' Dismount is sent only while the lock is held, and a failed lock is simply tried
            ' again on the next pass.
            If (DeviceIoControl(fileHandle, FSCTL_LOCK_VOLUME, IntPtr.Zero, 0, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)) Then

                If (DeviceIoControl(fileHandle, FSCTL_DISMOUNT_VOLUME, IntPtr.Zero, 0, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)) Then

                    ' One-byte input for the removal request: 0 clears the prevent flag so the
                    ' media may be removed before the eject is sent.
                    Dim pbData As Byte() = New Byte(0) {}
                    pbData(0) = &H0

                    If (DeviceIoControl(fileHandle, IOCTL_STORAGE_MEDIA_REMOVAL, pbData, pbData.Length, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)) Then
                        DeviceIoControl(fileHandle, IOCTL_STORAGE_EJECT_MEDIA, IntPtr.Zero, 0, IntPtr.Zero, 0, bytesReturned, IntPtr.Zero)
                        ' The loop ends as soon as the removal request succeeds, so the eject
                        ' call's result never causes a retry.
                        Exit For

                    End If
                End If
            End If
            Threading.Thread.Sleep(25)
        Next

        ' After a successful open, the handle is closed on every path, including when all 20
        ' attempts fail.
        CloseHandle(fileHandle)
        Return True

    End Function

#Region "OP機能：カメラ設定可否"

    ''' <summary>
    ''' Camera settings are refused only when the CoreRA number is above 0, the unit has a camera
    ''' installed and the mode is OptionCheck. A CoreRA number of 0 or less always allows them.
    ''' </summary>
    Public Shared Function isOpenCameraSettings(ByVal unitno As Integer) As Boolean

        If FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo() > 0 Then
            If FZ_FormBase.FZ_FormBase.GetUnitInfo(unitno, FZ_FormBase.FZ_FormBase.UnitInfoKind.RanoCameraInstall) = 0 Then
                'カメラ未実装
                Return True
            End If

            Dim opmode As FZ_FormBase.FZ_FormBase.OperatingMode
            'Remote/Localスイッチの確認
            opmode = FZ_FormBase.FZ_FormBase.GetOperatingMode()
            If opmode = FZ_FormBase.FZ_FormBase.OperatingMode.OptionCheck Then
                'Optionチェックモード時はカメラ編集不可
                Return False
            End If
        End If
        Return True
    End Function

#End Region
#Region "OP機能：ドライブ状態"

    Private Const DRIVE_UNKNOWN As Integer = 0
    Private Const DRIVE_NO_ROOT_DIR As Integer = 1
    Private Const DRIVE_REMOVABLE As Integer = 2
    Private Const DRIVE_FIXED As Integer = 3
    Private Const DRIVE_REMOTE As Integer = 4
    Private Const DRIVE_CDROM As Integer = 5
    Private Const DRIVE_RAMDISK As Integer = 6

    ''' <summary>
    ''' ANSI entry point; the DllImport default character set marshals the string as ANSI to match
    ''' it.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="GetDriveTypeA", SetLastError:=True)> _
    Private Shared Function GetDriveTypeA(ByVal drive As String) As Long
    End Function

    ''' <summary>
    ''' Keeps only the low four bits of the native result, so the value lies in 0 to 15 and can be
    ''' compared against the DRIVE_ codes.
    ''' </summary>
    Public Shared Function GetDriveType(ByVal drive As String) As Long
        Return &HF And GetDriveTypeA(drive)
    End Function

    ''' <summary>
    ''' Turns each drive letter from FZ_FormBase into a root path, so "E" becomes "E:\".
    ''' GetDriveList must assign an array, because its Length is read directly.
    ''' </summary>
    Public Shared Function GetDrives() As String()
        Dim drives() As String = Nothing
        FZ_FormBase.FZ_FormBase.GetDriveList(drives)
        For i As Integer = 0 To drives.Length - 1
            drives(i) &= ":\"
        Next
        Return drives
    End Function

    ''' <summary>
    ''' Only type 2 (removable) returns True. The RAM disk test uses And, so any type whose bits
    ''' include 6 is rejected. A removable drive passes it (2 And 6 = 2) and then matches
    ''' DRIVE_REMOVABLE; fixed, remote and CD drives return False.
    ''' </summary>
    Public Shared Function IsUsbDrive(ByVal DriveLetter As String) As Boolean
        Dim type As Long
        type = GetDriveType(DriveLetter)
        ' A RAM disk is never counted as a USB drive.
        If (type And DRIVE_RAMDISK) = DRIVE_RAMDISK Then
            Return False
        End If
        If type = DRIVE_REMOVABLE Then
            Return True
        End If
        Return False
    End Function

#End Region

    ''' <summary>
    ''' RAMDisk and USBDisk are appended straight to the FZ root, so they get a separator only if
    ''' the root ends in one. SAVEIMAGE comes from the imageLoggingDirectory key of the Logging
    ''' section, made absolute and given a trailing backslash. Unknown values give "".
    ''' </summary>
    Public Shared Function GetFolderPath(ByVal name As FOLDERNAME) As String

        Dim rootpath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root)
        Select Case name
            Case FOLDERNAME.Root
                Return rootpath
            Case FOLDERNAME.RAMDisk
                Return rootpath & "RAMDisk\"
            Case FOLDERNAME.USBDisk
                Return rootpath & "USBDisk\"
            Case FOLDERNAME.SAVEIMAGE
                Return SetTerminateBackslash(FZ_FormBase.FZ_FormBase.GetAbsolutePath(GetSystemDataStr("Logging", "imageLoggingDirectory", "")))
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Nothing and "" pass through unchanged, so an empty setting never becomes a lone backslash.
    ''' "D:\Log" becomes "D:\Log\", and "D:\Log\" is returned as it is.
    ''' </summary>
    Public Shared Function SetTerminateBackslash(ByVal str As String) As String
        If str Is Nothing Then
            Return Nothing
        End If
        If str = "" Then
            Return ""
        End If
        If str.Chars(str.Length - 1) = "\" Then
            Return str
        End If
        Return str & "\"
    End Function

    ''' <summary>
    ''' The DHCP address the Ethernet setting dialogs show: the local host's first IPv4 address, or
    ''' its first address if it has none, or "" when its name does not resolve to any address.
    ''' </summary>
    Public Shared Function GetLocalIPAddress() As String
        Try
            Dim addresses As System.Net.IPAddress() = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList
            ' Addresses are scanned in the order DNS returns them, so the first IPv4 entry wins
            ' even when IPv6 entries come before it. An empty list reaches the Catch through
            ' addresses(0).
            For Each addr As System.Net.IPAddress In addresses
                If addr.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                    Return addr.ToString()
                End If
            Next
            Return addresses(0).ToString()
        Catch
            Return ""
        End Try
    End Function

#Region "ファイルタイプ"

    ''' <summary>
    ''' Values run from All = 0 to LOG = 10 in declaration order, which is what the numbers in
    ''' GetFileExtension's comments follow.
    ''' </summary>
    Public Enum FILE_EXT
        All = 0
        IFZ
        BYR
        BMP
        CSV
        SCN
        SGP
        INI

        BKD
        LOGIMG
        LOG
    End Enum

    ''' <summary>
    ''' Returns the extension with its leading dot: CSV gives ".csv" and All gives ".*". LOGIMG
    ''' gives two extensions joined by "|*", so prefixing "*" yields a pattern for both. Values
    ''' outside the enum give "".
    ''' </summary>
    Public Shared Function GetFileExtension(ByVal no As FILE_EXT) As String
        Select Case no
            Case FILE_EXT.All
                Return ".*"
            Case FILE_EXT.IFZ   '1
                Return ".ifz"
            Case FILE_EXT.BYR   '2
                Return ".byr"
            Case FILE_EXT.BMP   '3
                Return EXT_BMP
            Case FILE_EXT.CSV   '4
                Return ".csv"
            Case FILE_EXT.SCN   '5
                Return ".scn"
            Case FILE_EXT.SGP   '6
                Return ".sgp"
            Case FILE_EXT.INI   '7
                Return ".ini"
            Case FILE_EXT.BKD
                Return ".bkd"
            Case FILE_EXT.LOGIMG
                Return ".ifz|*.byr"
            Case FILE_EXT.LOG
                Return ".log"
            Case Else
                Return ""
        End Select

    End Function

#End Region

#Region "InMode 画面表示関連"

    ''' <summary>
    ''' Starts at 1, so each mode is one more than the matching SERIAL_DISPCOND value (Through is 1
    ''' here and 0 there).
    ''' </summary>
    Public Enum IMG_MODE
        Through = 1
        Freeze = 2
        LastNG = 3
    End Enum

#End Region

    ''' <summary>
    ''' YES_NO_ALL, ALL_YES_NO_CANCEL, CLOSE and EXECUTE_CANCEL need the custom ConfirmForm. OK,
    ''' OK_CANCEL and YES_NO map to standard MessageDialog buttons, and any other type falls back to
    ''' OK. eng_mode reaches only the ConfirmForm path.
    ''' </summary>
    Public Shared Function ShowMsg(ByVal title As String, ByVal msg As String, Optional ByVal type As ConfirmForm.BUTTON_TYPE = ConfirmForm.BUTTON_TYPE.OK, Optional ByVal eng_mode As Boolean = False) As DialogResult

        If type = ConfirmForm.BUTTON_TYPE.YES_NO_ALL Or _
           type = ConfirmForm.BUTTON_TYPE.ALL_YES_NO_CANCEL Or _
           type = ConfirmForm.BUTTON_TYPE.CLOSE Or _
           type = ConfirmForm.BUTTON_TYPE.EXECUTE_CANCEL _
            Then
            Dim result As DialogResult
            Dim form As ConfirmForm
            form = New ConfirmForm(title, type, eng_mode)
            form.Message = msg
            result = form.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its result has been read.
            form.Dispose()
            Return result
        End If

        Dim MsgBoxButtons As MessageBoxButtons = MessageBoxButtons.OK

        '表示するボタンの選択
        Select Case type
            Case ConfirmForm.BUTTON_TYPE.OK
                MsgBoxButtons = MessageBoxButtons.OK
            Case ConfirmForm.BUTTON_TYPE.OK_CANCEL
                MsgBoxButtons = MessageBoxButtons.OKCancel
            Case ConfirmForm.BUTTON_TYPE.YES_NO
                MsgBoxButtons = MessageBoxButtons.YesNo
        End Select

        Return MessageDialog.Show(msg, title, MsgBoxButtons)

    End Function


#Region "ショートカット選択番号とResourceID"

    ''' <summary>
    ''' SC_LOGIN and SC_OPERATION are negative. SC_MEASURE starts the numbered functions at 0,
    ''' SC_CLRPARALLEL is 13 and COUNT is 14.
    ''' </summary>
    Public Enum SC_FUNC
        SC_LOGIN = -2
        SC_OPERATION = -1
        SC_MEASURE
        SC_SCNCHANGE
        SC_NONSTOP
        SC_DATASAVE
        SC_SAVELOGIMG
        SC_IMAGEMODE
        SC_IMAGEZOOM
        SC_CLRMEASURE
        SC_CLRLOGIMAGE
        SC_SYSTEMINFO
        SC_REBOOT
        SC_MEASURE_C
        SC_CLRERROR
        SC_CLRPARALLEL
        COUNT
    End Enum

    ''' <summary>
    ''' Gives the enum member's own name as the resource ID, so 5 gives "SC_IMAGEMODE". COUNT (14)
    ''' and any unlisted number give "".
    ''' </summary>
    Public Shared Function GetShortcutID(ByVal no As Integer) As String
        Select Case no
            Case SC_FUNC.SC_OPERATION
                Return "SC_OPERATION"
            Case SC_FUNC.SC_MEASURE
                Return "SC_MEASURE"
            Case SC_FUNC.SC_SCNCHANGE
                Return "SC_SCNCHANGE"
            Case SC_FUNC.SC_NONSTOP
                Return "SC_NONSTOP"
            Case SC_FUNC.SC_DATASAVE
                Return "SC_DATASAVE"
            Case SC_FUNC.SC_SAVELOGIMG
                Return "SC_SAVELOGIMG"

            Case SC_FUNC.SC_IMAGEMODE
                Return "SC_IMAGEMODE"
            Case SC_FUNC.SC_IMAGEZOOM
                Return "SC_IMAGEZOOM"
            Case SC_FUNC.SC_CLRMEASURE
                Return "SC_CLRMEASURE"
            Case SC_FUNC.SC_CLRLOGIMAGE
                Return "SC_CLRLOGIMAGE"
            Case SC_FUNC.SC_SYSTEMINFO
                Return "SC_SYSTEMINFO"
            Case SC_FUNC.SC_REBOOT
                Return "SC_REBOOT"
            Case SC_FUNC.SC_MEASURE_C
                Return "SC_MEASURE_C"
            Case SC_FUNC.SC_CLRERROR
                Return "SC_CLRERROR"
            Case SC_FUNC.SC_CLRPARALLEL
                Return "SC_CLRPARALLEL"
            Case SC_FUNC.SC_LOGIN
                Return "SC_LOGIN"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The number of shortcut functions: the non-negative SC_FUNC entries.
    ''' </summary>
    Public Shared Function GetShortcutCount() As Integer
        ' Returns 14, covering entries 0 to 13.
        Return SC_FUNC.COUNT
    End Function

#End Region

#Region "SystemData 関連"

    ''' <summary>
    ''' Integer.Parse throws on an empty, non-numeric or out-of-range value, and def is returned in
    ''' that case. For example, "12" gives 12 and "" gives def.
    ''' </summary>
    Public Shared Function GetSystemDataInt(ByVal section As String, ByVal key As String, ByVal def As Integer) As Integer
        Dim value As String = ""
        Dim rc As Integer

        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, value)
        Try
            rc = Integer.Parse(value)
        Catch
            Return def
        End Try
        Return rc

    End Function

#End Region

#Region "ReleaseControl関"

    ''' <summary>
    ''' Windows CE always counts as one monitor; elsewhere the count comes from GetSystemMetrics
    ''' index 80.
    ''' </summary>
    Public Shared Function GetMonitorNum() As Integer

        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            Return 1
        End If
        Return GetSystemMetrics(80)

    End Function

    ''' <summary>
    ''' An out-of-range index gives an empty rectangle, and index 0 or any index on CE gives the
    ''' primary bounds. Every higher index gets the same rectangle: width is metric 78 minus the
    ''' primary width, height is metric 79, X is metric 76 (or the primary width when that is 0),
    ''' and Y is metric 77. With metric 78 = 3840, a primary width of 1920 and metric 76 = 0, the
    ''' result has X 1920 and width 1920.
    ''' </summary>
    Public Shared Function GetMonitorSize(ByVal N As Integer) As Rectangle

        If (N < 0) Or (GetMonitorNum() <= N) Then
            Return New Rectangle(0, 0, 0, 0)
        End If

        Dim rect As New Rectangle
        Dim rectP As Rectangle = Screen.PrimaryScreen.Bounds

        If Environment.OSVersion.Platform = PlatformID.WinCE Or (N = 0) Then
            Return rectP
        End If

        'プライマリーの相対座標
        rect.Width = GetSystemMetrics(78) - rectP.Width
        rect.Height = GetSystemMetrics(79)
        rect.X = GetSystemMetrics(76)
        If rect.X = 0 Then
            rect.X = rectP.Width
        End If
        rect.Y = GetSystemMetrics(77)
        Return rect

    End Function

#Region "Systemメモリー空き容量"

    ''' <summary>
    ''' Raises option event 509 with parameter 0. It goes through the native call with CoreRA number
    ''' 0 when IsRemoteOperation returns 0, and through FZ_PanDAForm otherwise.
    ''' </summary>
    Public Shared Sub CheckMemoryRemain()
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            RaiseOptionEvent2(0, 509, 0)
        Else
            FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(509, 0)
        End If
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Checks in this order: the USBDisk folder under the FZ root, then the drive root "E:\", then
    ''' the RAMDisk folder, which is returned without checking that it exists.
    ''' </summary>
    Public Shared Function GetDefaultPath() As String
        Dim rc As String = GetFolderPath(FOLDERNAME.USBDisk)
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(rc) Then
            Return rc
        End If
        Dim path As String = "E:\"
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(path) Then
            Return path
        End If
        Return GetFolderPath(FOLDERNAME.RAMDisk)
    End Function

#Region "PC判定"

    ''' <summary>
    ''' Cached result of isPC: 0 means not yet checked, 1 means PC and -1 means not a PC, so the OS
    ''' query runs only on the first call.
    ''' </summary>
    Private Shared _isPC As Integer

    ''' <summary>PC判定</summary>
    ''' <returns>True : PCである/False : PCでない</returns>
    ''' <remarks></remarks>
    Public Shared Function isPC() As Boolean
        If _isPC = 0 Then
            ' An OS kind of 0 from GetSystemInfo is taken to mean a PC.
            If (FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.OS) = 0) Then
                _isPC = 1
            Else
                _isPC = -1
            End If
        End If
        If _isPC = 1 Then Return True Else Return False
    End Function

#End Region

#Region "ToolMenu関連"

    ''' <summary>
    ''' Tool menu list in the CoreRA folder, with one entry per line in the format MakeAdinMenuItem
    ''' parses.
    ''' </summary>
    Private Const AddinFile As String = "ToolMenu.ini"

    ''' <summary>
    ''' Highest slot MakeIoMenu scans, giving 16 slots from 0 to 15. MenuEnabled compares the IM_
    ''' values with the slot number.
    ''' </summary>
    Private Const MAX_IOMODULENO As Integer = 15
    Private Const IM_PARALLEL As Integer = 0
    Private Const IM_RS232C As Integer = 1
    Private Const IM_ETHERNET As Integer = 2
    Private Const IM_ETHERCAT As Integer = 3

    ''' <summary>
    ''' Adds one item per line of ToolMenu.ini. A line that fails is skipped by the inner Catch so
    ''' later lines still load, and a missing or unreadable file is absorbed by the outer Catch,
    ''' leaving the menu unchanged.
    ''' </summary>
    Public Shared Sub MakeToolMenu(ByRef miTool As MenuItem)

        Dim cp As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & AddinFile

        Try
            Using sr As New System.IO.StreamReader(cp)
                Do While sr.Peek >= 0
                    Try
                        miTool.MenuItems.Add(MakeAdinMenuItem(sr.ReadLine()))
                    Catch

                    End Try
                Loop
            End Using

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one item per value of the InsertMenuItem section; the keys are ignored. A value such
    ''' as "miTools,2,Tool.exe,NoMeasureStop" puts the Tool.exe item at position 2 of the menu held
    ''' in field miTools. The split and parse sit outside the Try, so each value needs at least
    ''' three parts and an integer index.
    ''' </summary>
    Public Shared Sub InsertToolMenu(ByRef frm As Form, ByVal iniFile As String)
        Dim ccCount As Integer
        Dim filename As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & iniFile
        If Not System.IO.File.Exists(filename) Then
            Return
        End If
        Dim ccKeyList As New ArrayList
        Dim ccDataList As New ArrayList
        FZ_FormBase.FZ_FormBase.GetProfileData(filename, "InsertMenuItem", ccKeyList, ccDataList, ccCount)
        Dim p() As String
        Dim menu As String
        Dim ccmenu As MenuItem
        Dim index As Integer
        For i As Integer = 0 To ccCount - 1
            p = ccDataList(i).ToString().Split((","))
            ccmenu = CType(FindControlByFieldName(frm, p(0)), MenuItem)
            index = Integer.Parse(p(1))
            menu = p(2)
            ' Only a fourth part is joined back on, carrying the option that MakeAdinMenuItem
            ' reads after the comma; any further parts are dropped.
            If p.Length > 3 Then
                menu &= "," & p(3)
            End If
            Try
                ccmenu.MenuItems.Add(index, MakeAdinMenuItem(menu))
            Catch

            End Try
        Next

    End Sub

    ''' <summary>
    ''' For an entry such as "Tool.exe Mode1,NoMeasureStop", the text before the comma is the
    ''' program with its arguments, and NOMEASURESTOP after it (any case, trimmed) sets the flag.
    ''' Blank entries give Nothing.
    ''' </summary>
    Private Shared Function MakeAdinMenuItem(ByVal filename As String) As MenuItem

        If filename.Trim() = "" Then
            Return Nothing
        End If

        Dim p() As String

        p = filename.Split((",").ToCharArray())

        Dim bNoMeasureStop As Boolean = False

        filename = p(0)
        If p.Length > 1 Then
            If p(1).ToUpper().Trim() = "NOMEASURESTOP" Then
                bNoMeasureStop = True
            End If
        End If

        Dim filepath As String
        Dim programName As String
        Dim command As String
        Try
            ' ".EXE" is found without regard to case. For "Tool.exe Mode1" this gives the name
            ' "TOOL", the path "Tool.exe" and the command " Mode1". Without ".EXE", IndexOf
            ' returns -1, Substring throws and the entry is dropped.
            programName = filename.ToUpper().Substring(0, filename.ToUpper().IndexOf(".EXE"))
            filepath = filename.Substring(0, filename.ToUpper().IndexOf(".EXE") + 4)
            command = filename.Substring(filename.ToUpper().IndexOf(".EXE") + 4)

        Catch

            Return Nothing
        End Try

        Dim ptr As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(programName, 0)

        Dim str As String
        ' The key is the command plus "Title", trimmed, so " Mode1" gives "Mode1Title" and no
        ' command gives "Title". "#ERROR" means no such text, and the upper-case program name is
        ' used instead.
        str = FZ_FormBase.FZ_FormBase.GetText(ptr, (command & "Title").Trim())

        FZ_FormBase.FZ_FormBase.CloseTextData(ptr)

        If str = "#ERROR" Then
            str = programName
        End If

        ' A path that does not exist as given is taken as relative to the CoreRA folder; the
        ' joined path is not checked.
        If Not IO.File.Exists(filepath) Then
            filepath = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & filepath
        End If

        Return New MenuItemAddin(str, filepath, command, bNoMeasureStop)

    End Function

    ''' <summary>
    ''' Adds an item for each slot that has an identifier, and disposes and leaves out any item
    ''' whose text comes back as "#ERROR". The mode and CoreRA number are read again for each slot.
    ''' </summary>
    Public Shared Sub MakeIoMenu(ByRef miSysCom As MenuItem)
        Dim ioModuleIdent As String
        Dim ioModuleNo As Integer
        Dim op As FZ_FormBase.FZ_FormBase.OperatingMode
        Dim CoreraNo As Integer

        For ioModuleNo = 0 To FZ_SharedClass.MAX_IOMODULENO
            ioModuleIdent = FZ_FormBase.FZ_FormBase.GetIoModuleIdent(ioModuleNo)
            If Not ioModuleIdent.Equals("") Then
                Dim ioMenu As New IoMenuItem(ioModuleNo, ioModuleIdent)
                If ioMenu.Text = "#ERROR" Then
                    ioMenu.Dispose()
                    Continue For
                End If
                op = FZ_FormBase.FZ_FormBase.GetOperatingMode()
                CoreraNo = FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo()
                ioMenu.Enabled = MenuEnabled(ioModuleNo, ioModuleIdent, CoreraNo, op)
                miSysCom.MenuItems.Add(ioMenu)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Disabled only when the slot is neither IM_ETHERNET (2) nor IM_PARALLEL (0), the CoreRA
    ''' number is non-zero and the mode is Remote. For example, slot 1 with CoreRA 1 in Remote gives
    ''' False. Slot 3 with identifier "EtherNetIP" is always enabled.
    ''' </summary>
    Private Shared Function MenuEnabled(ByVal ioModuleNo As Integer, ByVal ioModuleIdent As String, ByVal CoreraNo As Integer, ByVal opmode As FZ_FormBase.FZ_FormBase.OperatingMode) As Boolean

        Dim rc As Integer = 1
        If ioModuleNo <> FZ_SharedClass.IM_ETHERNET And ioModuleNo <> FZ_SharedClass.IM_PARALLEL Then
            If CoreraNo <> 0 Then
                If opmode = FZ_FormBase.FZ_FormBase.OperatingMode.Remote Then
                    rc = 0
                End If
            End If
        End If
        Dim ret As Boolean = (rc <> 0)
        If ioModuleNo = FZ_SharedClass.IM_ETHERCAT And ioModuleIdent = "EtherNetIP" Then
            ret = True
        End If
        Return ret

    End Function

#End Region

#Region "Create Buttons From File"

    ''' <summary>
    ''' Reads the AddExtensionButton section of an ini named after the running executable in the
    ''' CoreRA folder, and adds nothing when that file is absent. Keys become button names and
    ''' values their settings.
    ''' </summary>
    Public Shared Sub AddExtensionButton(ByRef frm As Form)
        Dim count As Integer
        Dim filename As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & FZ_SharedClass.IDENT_FZMAIN & ".ini"
        If Not System.IO.File.Exists(filename) Then
            Return
        End If
        Dim keyList As New ArrayList
        Dim dataList As New ArrayList
        FZ_FormBase.FZ_FormBase.GetProfileData(filename, "AddExtensionButton", keyList, dataList, count)
        CreateExtensionButtons(frm, keyList, dataList, count)
    End Sub

    ''' <summary>
    ''' Each setting is a comma list: 0 text-data name (empty uses the executable's), 1 caption key,
    ''' 2-3 location, 4-5 size, 6 program and arguments, 7 host ImagePanel field, 8-9 OFF/ON images
    ''' relative to CoreRA (empty copies the reference), 10 optional mode. At least ten parts are
    ''' needed. A count of 0 adds nothing.
    ''' </summary>
    Private Shared Sub CreateExtensionButtons(ByRef frm As Form, ByVal buttonNames As ArrayList, ByVal settings As ArrayList, ByVal count As Integer)

        Dim Buttons(count - 1) As ImageButton

        Dim refButton As ImageButton

        ' The form must declare btnDataTrans, whose font, colour and images are the defaults for
        ' every new button.
        refButton = CType(FindControlByFieldName(frm, "btnDataTrans"), ImageButton)

        ' Layout is suspended during the additions and resumed with False, so no layout pass is
        ' forced at the end.
        frm.SuspendLayout()

        Dim sets() As String
        ' This temporary form only loads text data for the captions and is disposed once the loop
        ' ends.
        Using form As New FZ_PanDAForm.FZ_PanDAForm()
            For ctr As Integer = 0 To count - 1
                sets = settings(ctr).ToString().Split((","))

                If String.IsNullOrEmpty(sets(0)) Then
                    form.OpenTextData(FZ_SharedClass.IDENT_FZMAIN)
                Else
                    form.OpenTextData(sets(0))
                End If

                Buttons(ctr) = New ImageButton()       '2016.04.06
                Buttons(ctr).Name = CType(buttonNames(ctr), String)
                Buttons(ctr).Text = form.GetText(sets(1))
                Buttons(ctr).Location = New Point(Integer.Parse(sets(2)), Integer.Parse(sets(3)))
                Buttons(ctr).Size = New Size(Integer.Parse(sets(4)), Integer.Parse(sets(5)))
                Buttons(ctr).Tag = CreateTagText(sets(6))
                Buttons(ctr).Font = refButton.Font
                Buttons(ctr).ForeColor = refButton.ForeColor

                If String.IsNullOrEmpty(sets(8)) Then
                    ' The images are cloned so each button holds its own Image object rather than
                    ' sharing the reference button's.
                    Buttons(ctr).ImageEnabledOFF = CType(refButton.ImageEnabledOFF.Clone(), Image)
                Else
                    Dim image As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & sets(8)
                    Buttons(ctr).ImageEnabledOFF = New Bitmap(image)
                End If

                If String.IsNullOrEmpty(sets(9)) Then
                    Buttons(ctr).ImageEnabledON = CType(refButton.ImageEnabledON.Clone(), Image)
                Else
                    Dim image As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & sets(9)
                    Buttons(ctr).ImageEnabledON = New Bitmap(image)
                End If

                ' The mode goes after ";" in the Tag, as in "path,args;NoMeasureStop". An empty
                ' eleventh part becomes "MeasureStop"; with only ten parts no mode is added, and
                ' btn_Click then treats it as MeasureStop.
                If sets.Length > 10 Then
                    Dim withNoMeasureStop As String = "MeasureStop"
                    If Not String.IsNullOrEmpty(sets(10)) Then
                        withNoMeasureStop = sets(10)
                    End If

                    Buttons(ctr).Tag += ";" & withNoMeasureStop

                End If

                ' sets(7) must name an ImagePanel field or property declared on the form's own
                ' class.
                AddHandler Buttons(ctr).Click, AddressOf btn_Click
                CType(FindControlByFieldName(frm, sets(7)), ImagePanel).Controls.Add(Buttons(ctr))

            Next

        End Using

        frm.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Splits at spaces: the first word is joined to the CoreRA folder and the rest follows a
    ''' comma, rejoined with single spaces. "Tool.exe -a -b" gives the CoreRA path plus "Tool.exe,-a
    ''' -b", and with no arguments the result ends in a comma.
    ''' </summary>
    Private Shared Function CreateTagText(ByVal pramData As String) As String

        Dim p() As String = pramData.Split((" "))
        Dim filename As String
        Dim para As String

        filename = FZ_FormBase.FZ_FormBase.GetCoreRAPath() & p(0)
        para = String.Join(" ", p, 1, p.Length - 1)

        Return filename & "," & para

    End Function

#Region "ボタンClick時の動き"

    ''' <summary>
    ''' Reads the Tag that CreateExtensionButtons built: "path,args" comes before ";" and the mode
    ''' after it, defaulting to MeasureStop. MeasureStop stops measurement, runs the program and
    ''' starts measurement again, while NoMeasureStop only runs it. The mode is matched in any case,
    ''' and any other value runs nothing.
    ''' </summary>
    Public Shared Sub btn_Click(sender As Object, e As System.EventArgs)
        Dim p() As String
        Dim r() As String
        Dim filename, mode, key As String

        r = CStr(CType(sender, ImageButton).Tag).Split((";"))
        key = r(0)

        p = key.Split((","))
        filename = p(0)
        mode = "MeasureStop"
        If r.Length > 1 Then
            mode = r(1)
        End If

        If mode.ToLower() = "measurestop" Then
            FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
            FZ_FormBase.FZ_FormBase.Execute(filename, p(1))

            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        ElseIf mode.ToLower() = "nomeasurestop" Then
            FZ_FormBase.FZ_FormBase.Execute(filename, p(1))
        End If
    End Sub

#End Region

#Region "ToolMenu用 その他"

    ''' <summary>
    ''' Searches only members declared on the form's own class, public or not, taking a property
    ''' first and then a field, and returns Nothing when neither exists. VB WithEvents variables are
    ''' exposed as properties, so controls declared that way are found by the first lookup.
    ''' </summary>
    Private Shared Function FindControlByFieldName(ByVal frm As Form, ByVal name As String) As Object

        Dim p As Reflection.PropertyInfo
        Dim t As Type = frm.GetType()
        Dim f As Reflection.FieldInfo
        p = t.GetProperty(name, Reflection.BindingFlags.DeclaredOnly Or _
                                Reflection.BindingFlags.Instance Or _
                                Reflection.BindingFlags.Public Or _
                                Reflection.BindingFlags.NonPublic _
                                )
        If p IsNot Nothing = True Then
            Return p.GetValue(frm, Nothing)
        Else

            f = t.GetField(name, Reflection.BindingFlags.DeclaredOnly Or _
                                 Reflection.BindingFlags.Instance Or _
                                 Reflection.BindingFlags.Public Or _
                                 Reflection.BindingFlags.NonPublic _
                                 )

            If f Is Nothing = True Then
                Return Nothing
            End If

            Return f.GetValue(frm)
        End If

    End Function

#End Region

#End Region

#Region "PASSWORD"

    ''' <summary>
    ''' Separate bits, so several protected functions can be combined in passwordBit and tested with
    ''' And.
    ''' </summary>
    Public Enum PASSWORD_BIT
        SwitchAdjust = 1
        NonStopAdjust = 2
        ChangeLayout = 4
        ToolBox = 8
    End Enum

#End Region

#Region "Remote操作"

    ''' <summary>
    ''' The three remote-operation dialogs differ only in their text keys. The login and
    ''' return-error dialogs add the line number to the title and turn TopMost off; the disconnect
    ''' dialog leaves TopMost unchanged.
    ''' </summary>
    Shared Sub ShowRemoteLoginMessage(lineno As Integer, ByRef _owner As FZ_PanDAForm.FZ_PanDAForm)
        Using form As New ConfirmForm("", ConfirmForm.BUTTON_TYPE.OK, False)
            form.OpenTextData(IDENT_FZPANDASUPPORT)
            form.Text = form.GetText("RemoteOperation") & " Line " & lineno.ToString
            form.Message = form.GetText("RemoteLockLocal")
            form.Owner = _owner
            form.TopMost = False
            form.ShowDialog()
        End Using
    End Sub
    Shared Sub ShowRemoteDisconnectMessage(ByRef _owner As FZ_PanDAForm.FZ_PanDAForm)
        Using form As New ConfirmForm("", ConfirmForm.BUTTON_TYPE.OK, False)
            form.OpenTextData(IDENT_FZPANDASUPPORT)
            form.Text = form.GetText("RemoteOperation")
            form.Message = form.GetText("RemoteLockRemote")
            form.Owner = _owner
            form.ShowDialog()
        End Using
    End Sub
    Shared Sub ShowRemoteReturnErrMessage(lineno As Integer, ByRef _owner As FZ_PanDAForm.FZ_PanDAForm)
        Using form As New ConfirmForm("", ConfirmForm.BUTTON_TYPE.OK, False)
            form.OpenTextData(IDENT_FZPANDASUPPORT)
            form.Text = form.GetText("RemoteOperation") & " Line " & lineno.ToString
            form.Message = form.GetText("RemoteReturnError")
            form.Owner = _owner
            form.TopMost = False
            form.ShowDialog()
        End Using
    End Sub


#End Region

#Region "パスワード入力・パスワード状態"

    ''' <summary>
    ''' Returns True without a prompt when passwords are off or kind's bit is not set. Otherwise
    ''' measurement stop is locked and the dialog repeats until the entry matches (True) or is
    ''' cancelled (False); a wrong entry shows a message and clears the field. Both exits call
    ''' UnlockMeasureStop.
    ''' </summary>
    Public Shared Function PasswordEntry(ByVal kind As PASSWORD_BIT) As Boolean
        Dim param As New Password_SystemData
        param.Load()

        If Not param.passwordUsed Then
            Return True
        ElseIf (param.passwordBit And kind) = 0 Then
            Return True
        End If

        FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(-1)

        Using form As New FZ_PanDAForm.FZ_PanDAForm
            Using pword As Keyboard = New FZ_CustomControl.Keyboard
                form.OpenTextData(FZ_SharedClass.IDENT_FZPANDASUPPORT)
                pword.Text = form.GetText("PasswordEntry")
                pword.PasswordChar = "*"c
                pword.MaxLength = 16
                pword.MultiLine = False
                While pword.ShowDialog() = DialogResult.OK
                    If param.passwordString.Equals(pword.TextString) = True Then
                        FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
                        Return True
                    Else
                        FZ_SharedClass.ShowMsg(form.GetText("PasswordEntry"), form.GetText("PasswordIncorrect"), ConfirmForm.BUTTON_TYPE.OK)
                        pword.TextString = ""
                    End If
                End While

            End Using

        End Using
        FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
        Return False
    End Function

    ''' <summary>
    ''' Uses the same checks as the start of PasswordEntry without prompting: True only when
    ''' passwords are on and kind's bit is set.
    ''' </summary>
    Public Shared Function PasswordProtected(ByVal kind As PASSWORD_BIT) As Boolean
        Dim param As New Password_SystemData
        param.Load()
        If Not param.passwordUsed Then
            Return False
        ElseIf (param.passwordBit And kind) = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' True while either the old password switch is on or any protection bit is still set;
    ''' ConvertSecuritySetting clears both, after which this returns False.
    ''' </summary>
    Public Shared Function PasswordCompatibilityMode() As Boolean
        Dim ret As Boolean = False
        Dim param As New Password_SystemData
        param.Load()
        If param.passwordUsed OrElse param.passwordBit <> 0 Then
            ret = True
        End If
        Return ret
    End Function

#End Region

#Region "Security Setting Convert(3E10)"

    ''' <summary>
    ''' Account name and password given to user 0 when the old password settings are converted.
    ''' </summary>
    Private Const DEFAULT_USER0_NAME As String = "Administrator"
    Private Const DEFAULT_USER0_PASS As String = "Administrator"

    ''' <summary>
    ''' A conversion is due only when the old password switch is on and no FZ-Security.dat exists
    ''' yet in the FZ root.
    ''' </summary>
    Public Shared Function CheckSecurityConvert() As Boolean
        If Not PasswordCompatibilityMode() Then Return False
        Dim param As New Password_SystemData
        param.Load()
        If Not param.passwordUsed Then Return False
        If System.IO.File.Exists(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root) & "FZ-Security.dat") Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Grants access control for each screen the old bits protected; the tool box panel is set for
    ''' both ChangeLayout and ToolBox. The PasswordProtected checks must run before the fields are
    ''' cleared below, since each one reloads the saved data. Afterwards CheckSecurityConvert
    ''' returns False.
    ''' </summary>
    Public Shared Sub ConvertSecuritySetting()
        If PasswordProtected(PASSWORD_BIT.ChangeLayout) Then
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelControl", 1)
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelFlow", 1)
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelDetail", 1)
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelWindowNavi", 1)
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelToolBox", 1)
        End If
        If PasswordProtected(PASSWORD_BIT.NonStopAdjust) Then
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "NoneStopForm", 1)
        End If
        If PasswordProtected(PASSWORD_BIT.SwitchAdjust) Then
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\FZ_AdjustmentForm", 1)
        End If
        If PasswordProtected(PASSWORD_BIT.ToolBox) Then
            FZ_FormBase.FZ_FormBase.SetAccessControl(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, "\\Operation.PanelToolBox", 1)
        End If
        Dim param As New Password_SystemData
        param.Load()
        ' The stored old password becomes user 0's password, so it is read here before the fields
        ' are cleared.
        FZ_FormBase.FZ_FormBase.SetUserAccount(DEFAULT_USER0_NAME, DEFAULT_USER0_PASS, DEFAULT_USER0_NAME, (0), param.passwordString)
        param.passwordBit = 0
        param.passwordString = ""
        param.passwordUsed = False
        param.Save()
    End Sub

#End Region

End Class
