Partial Public Class TelvoMexHelper

    ' The pixel types that ScanImage takes: 0 black and white, 1 gray, 2 color.
    Public Enum PixelTypes
        BlackAndWhite = 0
        Gray = 1
        Color = 2
        TwentyFourBitColor = 2
    End Enum

End Class
