' Central error handler. Error number -2147467259 shows a "data server offline" warning and
' returns "N". Any other error goes to an external error-handling object, whose Y/N reply either
' ends the program or returns "Y" to the caller.
Imports System
Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports ADODB
Imports ZallaFenGestioneErrore

Module basGestioneErrore
    Public Function GestioneERRORE(Numero As Integer, Descrizione As String, Dadove As String, Optional SenzaMessaggio As Boolean = False) As String

        Dim Cronologia As String
        Dim RispostaCr As String

        ' This default "N" is what the caller receives if the Try block fails before storing a
        ' reply.
        GestioneERRORE = "N"

        Cronologia = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\ZallaFen\Intrastat2024\"

        Try

            If Numero = -2147467259 Then
                MsgBox("Attenzione il server dati non è più in linea. Il programma verrà chiuso. (" & Dadove & " " & Descrizione & ").", MsgBoxStyle.Exclamation, "Errore di rete o disco")
                GestioneERRORE = "N"
            Else
                Dim cGestioneEr As clsZallaFenGestioneErrore = New clsZallaFenGestioneErrore
                ' The report joins the program name, the release read from saved settings
                ' (defaulting to "1.0.0"), the origin, and the number and description, separated
                ' by carriage returns.
                RispostaCr = cGestioneEr.GestioneErroreRest_Y_N("Programma: Intrastat 2024 " & vbCr &
                                                                "Rel.: " & GetSetting("Intrastat2024", "Costanti", "Rel", "1.0.0") & vbCr &
                                                                "GestioneErrore: " & Dadove & vbCr &
                                                                "Errore: " & Numero & ", " & Descrizione & "")


                ' An "N" reply ends the whole process, so this "N" never reaches a caller.
                If RispostaCr = "N" Then
                    GestioneERRORE = "N"
                    End
                Else
                    GestioneERRORE = "Y"
                End If

            End If

        Catch ex As Exception
            ' Any exception keeps the default "N" as the result after this generic alert.
            MsgBox("Errore imprevisto.", vbCritical, "Controllo:")
        End Try

    End Function

End Module
