' Default dark theme with fixed colors and with fonts chosen by the framework's language setting.
' GetLanguageInfo loads FZ-SharedData.dll, calls its exported GetLanguageIdent to get a language
' code, and maps that code to a font family. The constructor stores the result for the font
' properties. MultiLanguagesFont repeats the lookup on each call without needing an instance.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class ThemeDefault
    Inherits ThemeBase

    <System.Runtime.InteropServices.DllImport("kernel32.dll",
        EntryPoint:="LoadLibrary", SetLastError:=True)>
    Private Shared Function LoadLibrary(lpFileName As String) As IntPtr
    End Function

    <System.Runtime.InteropServices.DllImport("kernel32.dll",
        EntryPoint:="GetProcAddress", SetLastError:=True)>
    Private Shared Function GetProcAddress(hModule As IntPtr, lpProcName As String) As IntPtr
    End Function

    <System.Runtime.InteropServices.DllImport("kernel32.dll",
        EntryPoint:="FreeLibrary", SetLastError:=True)>
    Private Shared Function FreeLibrary(hModule As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' StdCall delegate matching the exported function, which takes no arguments and returns a
    ''' pointer to a Unicode string.
    ''' </summary>
    <System.Runtime.InteropServices.UnmanagedFunctionPointerAttribute(
        System.Runtime.InteropServices.CallingConvention.StdCall)>
    Private Delegate Function GetLanguageIdentDelegate() As IntPtr

    ''' <summary>
    ''' These defaults hold until the constructor's lookup overwrites them.
    ''' </summary>
    Private fontName As String = "Meiryo UI"
    Private offsetFontSize As Integer = 0

    Public Sub New()
        GetLanguageInfo(fontName, offsetFontSize)
    End Sub

    ''' <summary>
    ''' FZ-Frameworkの全言語対応関数を叩く
    ''' </summary>
    Private Shared Sub GetLanguageInfo(ByRef fontName As String, ByRef offsetFontSize As Integer)

        'フレームワークのdllをロード
        Dim hModule As IntPtr = LoadLibrary("FZ-SharedData.dll")
        ' If the DLL cannot be loaded, the Meiryo UI default is kept and no language lookup
        ' happens.
        If hModule = IntPtr.Zero Then
            fontName = "Meiryo UI"
            offsetFontSize = 0
            Return
        End If

        'GetLanguageIdent関数のアドレスを取得
        Dim procAddress As IntPtr = GetProcAddress(hModule, "GetLanguageIdent")
        If procAddress = IntPtr.Zero Then
            fontName = "Meiryo UI"
            offsetFontSize = 0
            ' The module is released on this early exit as well, so each successful LoadLibrary is
            ' paired with one FreeLibrary.
            FreeLibrary(hModule)
            Return
        End If

        'アドレスをデリゲートに変換
        Dim getLanguageIdent As GetLanguageIdentDelegate =
            System.Runtime.InteropServices.Marshal.GetDelegateForFunctionPointer(procAddress, GetType(GetLanguageIdentDelegate))

        '言語ID取得
        Dim idPtr As IntPtr = getLanguageIdent()
        ' The string is copied into managed memory before FreeLibrary, while the module that
        ' returned the pointer is still loaded.
        Dim idStr As String = System.Runtime.InteropServices.Marshal.
            PtrToStringUni(idPtr)
        FreeLibrary(hModule)

        ' Codes map to fonts as follows: jpn to Meiryo UI, chs to NSimSun, cht to MingLiu, kor to
        ' GulimChe, and any other code to Arial, including a null pointer read as Nothing. Every
        ' branch sets the size offset to 0.
        Select Case idStr
            Case "jpn"
                fontName = "Meiryo UI"
                offsetFontSize = 0
            Case "chs"
                fontName = "NSimSun"
                offsetFontSize = 0
            Case "cht"
                fontName = "MingLiu"
                offsetFontSize = 0
            Case "kor"
                fontName = "GulimChe"
                offsetFontSize = 0
            Case Else
                fontName = "Arial"
                offsetFontSize = 0
        End Select

    End Sub


    Public Overrides ReadOnly Property BackColor As Color
        Get
            Return Color.FromArgb(32, 32, 32)
        End Get
    End Property

    Public Overrides ReadOnly Property PanelColor As Color
        Get
            Return Color.FromArgb(64, 64, 64)
        End Get
    End Property

    Public Overrides ReadOnly Property LabelTextColor As Color
        Get
            Return Color.White
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonColor As Color
        Get
            Return Color.LightGray
        End Get
    End Property

    Public Overrides ReadOnly Property SelectedColor As Color
        Get
            Return Color.Orange
        End Get
    End Property

    Public Overrides ReadOnly Property ButtonTextColor As Color
        Get
            Return Color.Black
        End Get
    End Property

    Public Overrides ReadOnly Property TitleFont As Font
        Get
            ' Each font property returns a new Font on every read, sized in points: 23 for the
            ' title, 15 for headings and 11 for body text, each plus the offset.
            Return New Font(fontName, 23 + offsetFontSize, FontStyle.Regular)
        End Get
    End Property

    Public Overrides ReadOnly Property HeadingFont As Font
        Get
            Return New Font(fontName, 15 + offsetFontSize, FontStyle.Regular)
        End Get
    End Property

    Public Overrides ReadOnly Property BodyFont As Font
        Get
            Return New Font(fontName, 11 + offsetFontSize, FontStyle.Regular)
        End Get
    End Property

    ''' <summary>
    ''' インスタンスを回避しFontを取得したい場合に使用
    ''' </summary>
    Public Shared Function MultiLanguagesFont(emSize As Single, style As FontStyle) As Font

        Dim fontName As String = ""
        Dim offsetFontSize As Integer = 0
        ' This performs the full DLL load and lookup on every call, and the caller owns the
        ' returned Font.
        GetLanguageInfo(fontName, offsetFontSize)

        Return New Font(fontName, emSize + offsetFontSize, style)

    End Function

End Class
