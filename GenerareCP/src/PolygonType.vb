''' <summary>
''' Four polygon categories with explicit values 0 to 3, so their integer codes stay fixed even if
''' members are reordered.
''' </summary>
Public Enum PolygonType
    Teren = 0
    Cladire = 1
    Lucrare_tehnica = 2
    Expertiza_judiciara = 3
End Enum
