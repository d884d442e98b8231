' Stand-in for the PDF page and rectangle types of the DevExpress PDF library: the coordinates that are read.
Namespace DevExpress.Pdf
    Public Class PdfRectangle
        Public Property Left As Double
        Public Property Top As Double
    End Class

    Public Class PdfPage
        Public Property CropBox As PdfRectangle
    End Class
End Namespace
