''' <summary>
''' A unit data item's access (UnitDataInfo.DataType, from its setEnable/getEnable flags): the numbers
''' that the searches compare, 0 neither, 1 set only, 2 get only, 3 set and get.
''' </summary>
Public Enum ControlTypeEnum As Integer
    STR = 0
    OWRITE = 1
    READ = 2
    WDOWN = 3
End Enum
