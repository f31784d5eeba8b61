''' <summary>How a unit datum can be accessed (UnitDataInfo.DataType), as the search types number it.</summary>
Public Enum ControlTypeEnum As Integer
    ''' <summary>Neither set nor got.</summary>
    STR = 0
    ''' <summary>Set only.</summary>
    OWRITE = 1
    ''' <summary>Got only.</summary>
    READ = 2
    ''' <summary>Set and got.</summary>
    WDOWN = 3
End Enum
