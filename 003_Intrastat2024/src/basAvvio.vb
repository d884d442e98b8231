''' <summary>
''' Sends unhandled UI-thread exceptions to GestioneERRORE, then runs an empty main form titled
''' Intrastat 2024.
''' </summary>
Module basAvvio
    Sub Main()
        AddHandler Application.ThreadException, Sub(s, e) GestioneERRORE(e.Exception.HResult, e.Exception.Message, e.Exception.Source)
        Application.Run(New Form With {.Text = "Intrastat 2024"})
    End Sub
End Module
