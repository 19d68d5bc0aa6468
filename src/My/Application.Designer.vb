Namespace My
    Partial Friend Class MyApplication
        ' The argument CalEditDistance opens the second window instead of the main one.
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("CalEditDistance") Then
                Me.MainForm = Global.Valdavio.frmCalEditDistance
            Else
                Me.MainForm = Global.Valdavio.frmValdavio
            End If
        End Sub
    End Class
End Namespace
