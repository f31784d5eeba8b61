''' <summary>
''' Every value is set explicitly, so adding a model does not renumber the others.
''' </summary>
Friend Enum CameraKind
    FZ_SQ010F = 14  '↓総合的に考えて、機種毎に結果数が異なる場合、これで数を区別しているので順番注意
    FZ_SQ050F = 15
    FZ_SQ100F = 16
    FZ_SQ100N = 17
End Enum
'00h      Invalid Setting; Setting ranges from 0 to 12 
'01h      Intelligent Control Type 8 
'02h      Intelligent Control Type 4 
'03h      Reserved 
'04h      Reserved 
'05h      Reserved 
'06h      Reserved 
'07h      Reserved 
'08h      Variable Control 
'09h      Reserved 
'10h      MG Wave 
'11h      Reserved 
'12h      Reserved 
'13h      Reserved 
'14h      Reserved 
'15h      Reserved 
'16h      TCC1 
'17h      TCC4 
'18h      Reserved 
'19h - 2Fh      Reserved 
'30h      Storobe Light 4 x 1 
'31h      Storobe Light 4 x 2

Friend Enum LightKind
    ''' <summary>
    ''' Values are written in hex and are not in ascending order. Moving members changes no value.
    ''' </summary>
    None = &H0
    Intel_8 = &H1
    Intel_4 = &H2
    MG_WAVE = &HA
    TCC1 = &H10
    TCC4 = &H11
    LTC20 = &H64    'FZSN-LTC20
    LTC50 = &H65    'FZSN-LTC50
    Storobe_4x1 = &H32
    Storobe_4x2 = &H33
    FZ_SQXXX = &HE
End Enum
