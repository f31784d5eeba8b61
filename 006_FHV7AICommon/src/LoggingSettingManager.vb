' Switches the logging system settings between a fixed image-logging setup and saved earlier
' values. LoggingStart and LoggingStop write settings through FZ_FormBase.SetSystemData.
' BackupLoggingSetting copies every key in LoggingKeys into a shared dictionary, and
' RestoreLoggingSetting writes those values back and empties it. Restore only brings back what
' Backup saved, so Backup must run before Start or Stop for the earlier values to return. Without
' a Backup, Restore writes nothing.
Imports System.Collections.Generic
Public Class LoggingSettingManager

    ''' <summary>
    ''' Pairs a system-data section with a key name. ToCompositeKey joins them with a dot, e.g.
    ''' Logging and imageLogging give "Logging.imageLogging", which RestoreLoggingSetting splits
    ''' apart again.
    ''' </summary>
    Private Class SettingKey
        Public Property [Section]() As String
            Get
                Return _Section
            End Get
            Set(ByVal value As String)
                _Section = Value
            End Set
        End Property
        Private _Section As String
        Public Property Key() As String
            Get
                Return _Key
            End Get
            Set(ByVal value As String)
                _Key = Value
            End Set
        End Property
        Private _Key As String

        Public Sub New(ByVal section As String, ByVal key As String)
            Me.Section = section
            Me.Key = key
        End Sub

        Public Shared Function ToCompositeKey(ByVal section As String, ByVal key As String) As String
            Return section & "." & key
        End Function
    End Class

    ''' <summary>
    ''' Every setting that Backup saves and Restore writes back. It covers all those LoggingStart
    ''' and LoggingStop change, plus further image, data and FTP entries.
    ''' </summary>
    Private Shared ReadOnly LoggingKeys As List(Of SettingKey) = New List(Of SettingKey)() From {
     New SettingKey("Logging", "imageLogging"),
     New SettingKey("Logging", "imageLoggingDirectory"),
     New SettingKey("Logging", "imageLoggingHeader"),
     New SettingKey("Logging", "imageLoggingJudge"),
     New SettingKey("Logging", "imageLoggingScene"),
     New SettingKey("Logging", "imageLoggingPriority"),
     New SettingKey("Logging", "imageLoggingFormat"),
     New SettingKey("Logging", "imageLoggingJpegQuality"),
     New SettingKey("Logging", "imageLoggingType"),
     New SettingKey("Logging", "dataLogging"),
     New SettingKey("Logging", "dataLoggingDirectory"),
     New SettingKey("FtpImageLogging", "enabled"),
     New SettingKey("FtpImageLogging", "serverIpAddress"),
     New SettingKey("FtpImageLogging", "userName"),
     New SettingKey("FtpImageLogging", "password"),
     New SettingKey("FtpImageLogging", "portNo"),
     New SettingKey("FtpImageLogging", "passiveMode"),
     New SettingKey("FtpImageLogging", "targetDirectory")
    }
    ''' <summary>
    ''' Shared by all callers and keyed by composite key. It holds values from Backup until Restore
    ''' clears it.
    ''' </summary>
    Private Shared stashedSettings As Dictionary(Of String, String) = New Dictionary(Of String, String)()

    ' --- Setting for enabling image logging
    Public Shared Sub LoggingStart(ByVal _logFolderPath As String)

        ' --- Disable Data Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "dataLogging", "0")

        ' --- Enable Image Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "2") ' 0=disabled; 1=Enabled when judged NG, 2=Enable all, 3=Enabled when judged OK

        ' --- Disable FTP Image Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("FtpImageLogging", "enabled", "0") ' 0=disabled; 1=Enabled 

        ' --- Set log folder path.
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingDirectory", _logFolderPath)

        ' The remaining image-logging options are forced to fixed values. Their earlier values
        ' return only through RestoreLoggingSetting.
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingHeader", "")
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingJudge", "0")
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingScene", "0")
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingPriority", "0")
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingFormat", "ifz")
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLoggingType", "single")

    End Sub

    ''' <summary>
    ''' Turns data, image and FTP image logging off, but leaves the directory and format values as
    ''' LoggingStart set them.
    ''' </summary>
    Public Shared Sub LoggingStop()

        ' --- Disable Data Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "dataLogging", "0")

        ' --- Disable Image Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("Logging", "imageLogging", "0") ' 0=disabled; 1=Enabled when judged NG, 2=Enable all, 3=Enabled when judged OK

        ' --- Disable FTP Image Logging
        FZ_FormBase.FZ_FormBase.SetSystemData("FtpImageLogging", "enabled", "0") ' 0=disabled; 1=Enabled 

    End Sub

    Public Shared Sub BackupLoggingSetting()
        For Each key In LoggingKeys
            Dim value As String = ""
            ' GetSystemData fills value, which is then stashed under the joined key.
            Call FZ_FormBase.FZ_FormBase.GetSystemData(key.Section, key.Key, value)

            Dim compositeKey = SettingKey.ToCompositeKey(key.Section, key.Key)

            ' An existing entry is never overwritten, so repeated backups before a restore keep
            ' the oldest values.
            If Not stashedSettings.ContainsKey(compositeKey) Then
                stashedSettings.Add(compositeKey, value)
            End If
        Next
    End Sub

    Public Shared Sub RestoreLoggingSetting()
        For Each compositeKeyAndvalue As KeyValuePair(Of String, String) In
            stashedSettings

            Dim pair As String() = compositeKeyAndvalue.Key.Split(New Char() {"."c})
            ' Only keys that split into exactly two parts are written back. Every listed section
            ' and key is free of dots.
            If pair.Length = 2 Then
                FZ_FormBase.FZ_FormBase.SetSystemData(pair(0), pair(1), compositeKeyAndvalue.Value)
            End If
        Next

        ' Emptying the stash lets the next Backup capture fresh values.
        stashedSettings.Clear()
    End Sub
End Class
