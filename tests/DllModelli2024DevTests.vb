Imports DllModelli2024Dev
Imports DevExpress.Pdf

Public Class DllModelli2024DevTests
    <Fact>
    Sub FormattaADestraAllineaADestraSenzaTroncare()
        ' Shorter text is padded with leading spaces up to the width, while text already longer
        ' than the width comes back whole rather than cut to 3 characters.
        Assert.Equal("   42", FormattaADestra("42", 5))
        Assert.Equal("123456", FormattaADestra("123456", 3))
    End Sub

    <Fact>
    Sub ApriDataBaseApreUnDataBaseSQLiteViaODBC()
        ' A fresh GUID-named file in the temp folder keeps runs from sharing or reusing a
        ' database.
        Dim File = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".db")
        ' The existence check below relies on opening through the SQLite3 ODBC driver creating the
        ' file, so that driver must be installed.
        ApriDataBase("Driver=SQLite3;Database=" & File)
        Assert.True(IO.File.Exists(File))
        ' An unknown driver name must make the open throw.
        Assert.ThrowsAny(Of Exception)(Sub() ApriDataBase("Driver=NessunDriver;Database=" & File))
    End Sub

    <Fact>
    Sub ConvertCoordinatesMisuraDalBordoSuperiore()
        Dim Pagina As New PdfPage With {.CropBox = New PdfRectangle With {.Left = 100, .Top = 800}}
        ' Both points lie 72 units from the crop box's left and top edges, one inside and one
        ' outside, and both are expected at (96, 96), so 72 units maps to 96 whichever side the
        ' point is on.
        Assert.Equal(New Drawing.PointF(96, 96), ConvertCoordinates(New Drawing.PointF(172, 728), Pagina))
        Assert.Equal(New Drawing.PointF(96, 96), ConvertCoordinates(New Drawing.PointF(28, 872), Pagina))
    End Sub

    <Fact>
    Sub GestioneERRORERestituisceLaRispostaDellUtente()
        ' Clearing ChiudiXErrore first keeps earlier runs from affecting the result, and after a
        ' No answer the setting is expected to read SI.
        SaveSetting("Intrastat2024", "Run", "ChiudiXErrore", "")
        Assert.Equal("N", Rispondendo(DialogResult.No, Function() GestioneERRORE(5, "Prova", "Test")))
        Assert.Equal("SI", GetSetting("Intrastat2024", "Run", "ChiudiXErrore"))
        ' A Yes answer still returns Y even though the setting now holds SI.
        Assert.Equal("Y", Rispondendo(DialogResult.Yes, Function() GestioneERRORE(5, "Prova", "Test")))
    End Sub

    <Fact>
    Sub GestioneERRORESenzaServerDatiChiudeSenzaChiedere()
        ' For HResult -2147467259 exactly one dialog is expected, with the title checked below,
        ' and the result is N although the dialog is answered OK rather than No.
        Assert.Equal("N", Rispondendo(DialogResult.OK, Function() GestioneERRORE(-2147467259, "Rete", "Test")))
        Assert.Equal({"Errore di rete o disco"}, Titoli)
    End Sub
End Class
