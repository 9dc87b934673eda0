''' <summary>
''' The function of a parameter. Keine is the default and means the parameter has no function.
''' </summary>
Public Enum SystemFunktionen
    Keine
    Pan
    Tilt
    Dimmer
    Rot
    Grün
    Blau
    Cyan
    Magenta
    Gelb
    Shutter
End Enum
