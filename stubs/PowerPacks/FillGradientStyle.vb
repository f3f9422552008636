' Stands in for the FillGradientStyle enumeration of Microsoft.VisualBasic.PowerPacks, which can't
' be had here: how an OvalShape blends FillColor into FillGradientColor (None: no blend; Central:
' FillGradientColor at the centre; BackwardDiagonal: from the upper right to the lower left).
Public Enum FillGradientStyle
    None
    Central
    BackwardDiagonal
End Enum
