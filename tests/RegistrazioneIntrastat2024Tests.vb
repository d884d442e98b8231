Imports RegistrazioneIntrastat2024.ServizioAttivazioniIntra2024

Public Class RegistrazioneIntrastat2024Tests
    <Fact>
    Sub VerificaLicenzaCompletedPortaIlRisultatoOLErrore()
        Dim Letto As String = Nothing
        ' The handler copies e.Result, which is expected to give the first element of the results
        ' array when no error is set.
        Dim Gestore As VerificaLicenzaCompletedEventHandler = Sub(s, e) Letto = e.Result
        Gestore(Me, New VerificaLicenzaCompletedEventArgs({"OK"}, Nothing, False, Nothing))
        Assert.Equal("OK", Letto)
        ' With an error passed in, reading Result inside the handler is expected to throw
        ' TargetInvocationException instead of returning the value.
        Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Gestore(Me, New VerificaLicenzaCompletedEventArgs({"OK"}, New TimeoutException(), False, Nothing)))
    End Sub
End Class
