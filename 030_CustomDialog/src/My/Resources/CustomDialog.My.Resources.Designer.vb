Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CustomDialog.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property DialogKind_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DialogKind_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型 (Bitmap) のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Panel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Panel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
