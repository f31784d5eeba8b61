' Declares native converters from FZ-ImageConvert.dll that turn a Bayer, gray, RGB24 or YUV422
' source region (x1,y1)-(x2,y2) into compressed BMP bytes, and forwards image counting and
' thumbnail creation to FZ_FormBase. Each converter is paired with a ...Size entry that takes the
' same inputs but no destination buffer. IFZ_Format lists the image layout codes.
Imports System.Runtime.InteropServices

Public Class ImageProc
  Private Const IFZ_FRAME As Integer = 0
  Private Const IFZ_FIELD As Integer = 1

  ''' <summary>
  ''' Byte arrays are blittable, so the marshaller pins them and passes a pointer to the first
  ''' element; the default calling convention applies.
  ''' </summary>
  <DllImport("FZ-ImageConvert.dll", EntryPoint:="BayerToCompressBMPSize")>
  Private Shared Function BayerToCompressBMPSize(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal arrayType As Integer, ByVal maskSize As Integer, ByVal [step] As Integer) As Integer
  End Function

  ''' <summary>
  ''' The native code writes into destBitmap in place, so the caller allocates it; the array is
  ''' pinned rather than copied, which makes those writes visible afterwards.
  ''' </summary>
  <DllImport("FZ-ImageConvert.dll", EntryPoint:="BayerToCompressBMP")>
  Private Shared Function BayerToCompressBMP(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal arrayType As Integer, ByVal maskSize As Integer, ByVal [step] As Integer, ByVal destBitmap() As Byte) As Integer
  End Function

  ''' <summary>
  ''' Takes the same arguments as BayerToCompressBMP under a second entry point.
  ''' </summary>
  <DllImport("FZ-ImageConvert.dll", EntryPoint:="BayerToCompressBMP2")>
  Private Shared Function BayerToCompressBMP2(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal arrayType As Integer, ByVal maskSize As Integer, ByVal [step] As Integer, ByVal destBitmap() As Byte) As Integer
  End Function

  ''' <summary>
  ''' Gray conversion takes frameRate where the Bayer forms take arrayType and maskSize.
  ''' </summary>
  <DllImport("FZ-ImageConvert.dll", EntryPoint:="GrayToCompressBMPSize")>
  Private Shared Function GrayToCompressBMPSize(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal frameRate As Integer, ByVal [step] As Integer) As Integer
  End Function

  <DllImport("FZ-ImageConvert.dll", EntryPoint:="GrayToCompressBMP")>
  Private Shared Function GrayToCompressBMP(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal frameRate As Integer, ByVal [step] As Integer, ByVal destBitmap() As Byte) As Integer
  End Function

  ''' <summary>
  ''' The RGB24 and YUV422 forms take only the region and step.
  ''' </summary>
  <DllImport("FZ-ImageConvert.dll", EntryPoint:="RGB24ToCompressBMPSize")>
  Private Shared Function RGB24ToCompressBMPSize(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal [step] As Integer) As Integer
  End Function

  <DllImport("FZ-ImageConvert.dll", EntryPoint:="RGB24ToCompressBMP")>
  Private Shared Function RGB24ToCompressBMP(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal [step] As Integer, ByVal destBitmap() As Byte) As Integer
  End Function

  <DllImport("FZ-ImageConvert.dll", EntryPoint:="YUV422ToCompressBMPSize")>
  Private Shared Function YUV422ToCompressBMPSize(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal [step] As Integer) As Integer
  End Function

  <DllImport("FZ-ImageConvert.dll", EntryPoint:="YUV422ToCompressBMP")>
  Private Shared Function YUV422ToCompressBMP(ByVal srcImage() As Byte, ByVal sizeX As Integer, ByVal sizeY As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal [step] As Integer, ByVal destBitmap() As Byte) As Integer
  End Function

  Public Shared Function GetImageCount(ByVal FileName As String) As Integer
    Return FZ_FormBase.FZ_FormBase.GetImageCount(FileName)
  End Function

  ''' <summary>
  ''' Returns the Bitmap that GetBitmapImage makes at the given size for page pageNo; Bitmap is
  ''' IDisposable, so the caller disposes it.
  ''' </summary>
  Public Shared Function ThumbNailImage(ByVal FileName As String, ByVal pageNo As Integer, ByVal width As Integer, ByVal height As Integer) As System.Drawing.Bitmap
    Return FZ_FormBase.FZ_FormBase.GetBitmapImage(FileName, pageNo, width, height)
  End Function

  ''' <summary>
  ''' Codes group by layout: -1 for no image, 0 to 3 for Bayer orders, 10 and 11 for monochrome
  ''' frame and field, and 100 upward for pixel formats by channel layout and bit depth.
  ''' </summary>
  Public Enum IFZ_Format As Integer
    IFZ_NOIMAGE = -1
    IFZ_BAYER_RGGB = 0
    IFZ_BAYER_GRBG = 1
    IFZ_BAYER_BGGR = 2
    IFZ_BAYER_GBRG = 3
    IFZ_MONOCHRO_FRAME = 10
    IFZ_MONOCHRO_FIELD = 11
    ''' <summary>
    ''' From 100 on, the Bayer orders repeat in the same RGGB, GRBG, BGGR, GBRG sequence as 0 to 3
    ''' for RAW8, MONO16, SIGNEDMONO16 and RAW16.
    ''' </summary>
    IFZ_MONO8 = 100
    IFZ_RAW8_RGGB = 101
    IFZ_RAW8_GRBG = 102
    IFZ_RAW8_BGGR = 103
    IFZ_RAW8_GBRG = 104
    IFZ_YUV411MONO = 105
    IFZ_YUV411COLOR = 106
    IFZ_YUV422MONO = 107
    IFZ_YUV422COLOR = 108
    IFZ_YUV444MONO = 109
    IFZ_YUV444COLOR = 110
    IFZ_RGB8 = 111
    IFZ_MONO16 = 112
    IFZ_MONO16_RGGB = 113
    IFZ_MONO16_GRBG = 114
    IFZ_MONO16_BGGR = 115
    IFZ_MONO16_GBRG = 116
    IFZ_RGB16 = 117
    IFZ_SIGNEDMONO16 = 118
    IFZ_SIGNEDMONO16_RGGB = 119
    IFZ_SIGNEDMONO16_GRBG = 120
    IFZ_SIGNEDMONO16_BGGR = 121
    IFZ_SIGNEDMONO16_GBRG = 122
    IFZ_SIGNEDRGB16 = 123
    IFZ_RAW16_RGGB = 124
    IFZ_RAW16_GRBG = 125
    IFZ_RAW16_BGGR = 126
    IFZ_RAW16_GBRG = 127
  End Enum
End Class
