Namespace My

    'The designer part of My.Application: names the form that the program starts with.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BinaryConverter.BinaryConverter
        End Sub
    End Class
End Namespace
