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

Module Dialogs
    ''' <summary>
    ''' Answers the modal dialogs as a user would: types fileName into a file dialog and presses
    ''' Save, and presses OK on a message box. Dispose the timer when done.
    ''' </summary>
    Function AnswerDialogs(owner As Form, fileName As String) As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick,
            Sub()
                Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o IsNot owner)
                If d Is Nothing Then Return
                Dim name As ComboBox = d.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If name IsNot Nothing Then name.Text = fileName
                d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" Or b.Text = "OK").PerformClick()
            End Sub
        t.Start()
        Return t
    End Function
End Module
