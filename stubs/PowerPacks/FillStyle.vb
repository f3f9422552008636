' Stands in for the FillStyle enumeration of Microsoft.VisualBasic.PowerPacks, which can't be had
' here: whether an OvalShape is filled (Solid) or left see-through (Transparent).
Public Enum FillStyle
    Transparent
    Solid
End Enum
