Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Startup hook that chooses the application's main form.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            ' Global qualifier avoids resolving the name inside namespace My.
            Me.MainForm = Global.Timer_Counter.form
        End Sub
    End Class
End Namespace
