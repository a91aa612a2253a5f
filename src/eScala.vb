' Written for this project: the values of PrintImmagine.Scala (missing from the first commit), as
' PelvonixBaseUtil.7.vb and EvdafenBaseUtil.7.vb read them: 1 keeps the image's proportions.

''' <summary>How an image or barcode is fitted into its PrintImmagine box.</summary>
Public Enum eScala As Integer
    ''' <summary>Stretched to exactly the box (ScaleAbsolute).</summary>
    Deforma = 0
    ''' <summary>Scaled to fit inside the box, proportions kept (ScaleToFit).</summary>
    Scala = 1
End Enum
