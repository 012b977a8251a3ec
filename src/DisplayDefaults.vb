''' <summary>
''' Holds module-private menu coordinates, a starting mouse point and a breadcrumb background
''' colour.
''' </summary>
Public Module DisplayDefaults
    Dim bb_X1Lok_Menija As Integer
    Dim bb_Y1Lok_Menija As Integer
    Dim aa_PocetnaLokacijaMisa As System.Drawing.Point
    Dim aa_Breadcrumb_BackColor As System.Drawing.Color

End Module
