''' <summary>
''' Event data holding a type and a free-form string. EVENT_ERROR is the only type defined.
''' </summary>
Public Class CustomEventArgs
    Inherits System.EventArgs

    Public Enum CustomEventType
        EVENT_ERROR
    End Enum

    ''' <summary>
    ''' イベントの種類
    ''' </summary>
    ''' <remarks></remarks>
    Private _EventType As CustomEventType
    ''' <summary>
    ''' 追加データ
    ''' </summary>
    ''' <remarks></remarks>
    Private _EventData As String

    ''' <summary>
    ''' EVENTの種別を取り得する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EventType() As CustomEventType
        Get
            Return _EventType
        End Get
        Set(ByVal Value As CustomEventType)
            _EventType = Value
        End Set
    End Property

    ''' <summary>
    ''' EVENTの付属情報を取得する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EventData() As String
        Get
            Return _EventData
        End Get
        Set(ByVal Value As String)
            _EventData = Value
        End Set
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="EventType">EVENTの種別</param>
    ''' <param name="EventData">EVENTの付属情報を取得する</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal EventType As CustomEventType, ByVal EventData As String)

        ' Both values go through the properties and are stored as given. EventData may be Nothing.
        Me.EventType = EventType
        Me.EventData = EventData

    End Sub
End Class
