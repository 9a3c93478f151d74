''' <summary>
''' Element codes go into frame byte 5. encodeRT uses RT and encodeTPTA uses TA.
''' </summary>
Module MEC

    Public Const PI As Byte = 1S
    Public Const PS As Byte = 2S
    Public Const PIN As Byte = 6S
    Public Const DI As Byte = 4S
    Public Const TA As Byte = 3S
    Public Const MS As Byte = 5S
    Public Const PTY As Byte = 7S
    Public Const PTYN As Byte = 62S
    Public Const RT As Byte = 10S
    Public Const AF As Byte = 19S
    Public Const EONAF As Byte = 20S

End Module
