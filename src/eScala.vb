' The values of PrintImmagine.Scala, as the plants' image drawing reads them: 1 keeps the
' image's proportions.

''' <summary>How an image or barcode is fitted into its PrintImmagine box.</summary>
Public Enum eScala As Integer
    ''' <summary>Stretched to exactly the box (ScaleAbsolute).</summary>
    Deforma = 0
    ''' <summary>Scaled to fit inside the box, proportions kept (ScaleToFit).</summary>
    Scala = 1
End Enum
