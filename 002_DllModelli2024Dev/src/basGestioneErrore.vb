''' <summary>
''' Reports an error and returns "Y" or "N". The error number treated as the data server going
''' offline only shows a warning. Every other error goes to the external ZallaFen handler with the
''' program, release, source and description. An "N" answer from that handler is also stored as
''' ChiudiXErrore = SI in the application settings.
''' </summary>
Module basGestioneErrore
    Public Function GestioneERRORE(Numero As Integer, Descrizione As String, Dadove As String, Optional SenzaMessaggio As Boolean = False) As String

        ' Starting at "N" makes the offline case, and any exception inside the Try, return "N".
        Dim Risp As String = "N"

        Dim ControlloFILE As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\ZallaFen\Intrastat2024\"
        Try
            If Numero = -2147467259 Then
                MsgBox("Attenzione il server dati non è più in linea. Il programma verrà chiuso. (" & Dadove & " " & Descrizione & ").", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Errore di rete o disco")
                Risp = "N"
            Else

                Dim CGE As New ZallaFenGestioneErrore.clsZallaFenGestioneErrore
                ' The release is read from the Intrastat2024 settings and falls back to 1.0.0.
                Dim Risposta As String = CGE.GestioneErroreRest_Y_N("Programma: Intrastat 2024 " & vbCr &
                                                                    "Rel.: " & GetSetting("Intrastat2024", "Costanti", "Rel", "1.0.0") & vbCr &
                                                                    "GestioneErrore: " & Dadove & vbCr &
                                                                    "Errore: " & Numero & ", " & Descrizione & "")


                If Risposta = "N" Then
                    Risp = "N"
                    SaveSetting("Intrastat2024", "Run", "ChiudiXErrore", "SI")
                Else
                    Risp = "Y"
                End If

            End If
        Catch ex As Exception

            MsgBox("Errore imprevisto.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Controllo:")
        End Try

        GestioneERRORE = Risp
    End Function


End Module
