Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Ç≠ÇÊÇ≠égópÇ≥ÇÍÇÈév¨ÇÒÇºÇ´ÇÃÇ»Çˇì¡ÇŒÇ¬ÇÃä ÇÃÅAí¿çsÇ∞Ç‡ÇÕÇˆÇ∑Ç»ÇÎÇΩÇ‡ÇÁÇ¿Ç¡Çs¡¾åæ¡¸ÇªÇ¬Åj
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  ÇªÇ√Ç≠égópÇ≥ÇÍÇÈÉLÉÉÉbÉVÉÖÇ≥ÇÍÇΩ ResourceManager ÉCÉìÉXÉ^ÉìÉXÇï‘ÇµÇ‹Ç∑ÅB
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FZ_Analyzer.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Ç±ÇÃ ResourceManager ÇégópÇµÇƒÇ¢ÇÈÉXÉåÉbÉhÇÃÉJÉãÉ`ÉÉÅ[ÇÉIÅ[ÉoÅ[ÉâÉCÉhÇµÇ‹Ç∑ÅB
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
    End Module
End Namespace
