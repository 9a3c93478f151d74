''' <summary>
''' Byte codes written at index 5 of frames built in UECP; encodeRT uses RT (10) and encodeTPTA uses
''' TA (3).
''' </summary>
Module MEC

    Public Const PI As Byte = 1
    Public Const PS As Byte = 2
    Public Const PIN As Byte = 6
    Public Const DI As Byte = 4
    Public Const TA As Byte = 3
    Public Const MS As Byte = 5
    Public Const PTY As Byte = 7
    Public Const PTYN As Byte = 62
    Public Const RT As Byte = 10
    Public Const AF As Byte = 19
    Public Const EONAF As Byte = 20

End Module
