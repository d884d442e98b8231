''' <summary>
''' Holds a print timestamp, a shared ADODB connection and two helpers for text and PDF coordinates.
''' ApriDataBase puts a new connection in Base and opens it, so Base is only an open connection
''' after that call.
''' </summary>
Module basCostanti

    Public DataStampa As String = Now.ToString


    Public Base As New ADODB.Connection

    Public Sub ApriDataBase(Connessione As String)

        Base = New ADODB.Connection
        Base.ConnectionString = Connessione
        Base.Open()
    End Sub
    Public Function FormattaADestra(SS As String, L As Int16) As String
        Try


            If L > 0 Then
                If Len(SS) <> L Then

                    Dim i As Int16 = L - Len(SS)

                    If i > 0 Then

                        ' Pads on the left only, so "42" with L = 5 becomes "   42". Longer
                        ' strings, L of zero or less, and any input that raises an error come back
                        ' unchanged.
                        SS = Space(L - Len(SS)) + SS

                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        FormattaADestra = SS
    End Function
    Function ConvertCoordinates(ByVal src As Drawing.PointF, ByVal page As DevExpress.Pdf.PdfPage, Optional ByVal dpiX As Single = 96.0F, Optional ByVal dpiY As Single = 96.0F) As Drawing.PointF

        Dim box As DevExpress.Pdf.PdfRectangle = page.CropBox
        ' PDF units are 72 per inch, so X = 144 with a crop box left of 0 at 96 dpi gives 192
        ' pixels.
        Dim pointX As Single = ((src.X - CType(box.Left, Single)) / 72.0F) * dpiX
        ' PDF Y grows upward and screen pixels run down, so the distance is measured down from the crop box top.
        Dim pointY As Single = ((CType(box.Top, Single) - src.Y) / 72.0F) * dpiY
        If pointX < 0.0F Then
            pointX *= -1.0F
        End If
        If pointY < 0.0F Then
            pointY *= -1.0F
        End If
        ConvertCoordinates = New Drawing.PointF(pointX, pointY)
    End Function

End Module
