''' <summary>
''' Categories of measurement unit, numbered from 1 to 9.
''' </summary>
Friend Enum menmUnitType
    intWeight = 1
    intVolume = 2
    intArea = 3
    intDistance = 4
    intTemperature = 5
    intPressure = 6
    intTime = 7
    intSpeed = 8
    intOther = 9
End Enum
