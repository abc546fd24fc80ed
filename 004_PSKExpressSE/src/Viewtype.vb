''' <summary>
''' What the spectrum area shows; tsbtnFFT cycles through the three in this order.
''' </summary>
Public Enum Viewtype
    BOTH = 0
    FFT = 1
    WATER = 2
End Enum
