<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Dialoghi
    Public Titoli As New List(Of String)

    ' Runs the call, answering each message box that it opens with Risposta and keeping their titles in Titoli.
    Function Rispondendo(Risposta As DialogResult, Chiamata As Func(Of String)) As String
        Titoli.Clear()
        Using T As New Timer With {.Interval = 300}
            AddHandler T.Tick, Sub()
                                   For Each F In Application.OpenForms.Cast(Of Form).Where(Function(X) X.DialogResult = DialogResult.None).ToList()
                                       Titoli.Add(F.Text)
                                       F.DialogResult = Risposta
                                   Next
                               End Sub
            T.Start()
            Return Chiamata()
        End Using
    End Function
End Module
