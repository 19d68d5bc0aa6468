' The forms share one display and the modules' counters, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Pump
    ''' <summary>
    ''' Lets the forms handle their events, as the program's message loop would, until done holds
    ''' or 60 seconds pass.
    ''' </summary>
    Sub WaitFor(done As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(60)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module
