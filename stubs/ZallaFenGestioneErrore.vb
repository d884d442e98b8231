' Stand-in for the maker's error-reporting component, whose remote service can't be had here:
' it shows the report and asks the user whether the program carries on.
Namespace ZallaFenGestioneErrore
    Public Class clsZallaFenGestioneErrore
        Public Function GestioneErroreRest_Y_N(Testo As String) As String
            Return If(MsgBox(Testo & vbCr & vbCr & "Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Errore") = MsgBoxResult.Yes, "Y", "N")
        End Function
    End Class
End Namespace
