''' <summary>
''' Declares the DATA_TYPE enum, whose members default to values 0 (UNIT) through 4 (NONE).
''' </summary>
Public Module Definitions
  Enum DATA_TYPE
    UNIT
    CONDENSER
    DRY
    BRINE
    NONE
  End Enum

End Module
