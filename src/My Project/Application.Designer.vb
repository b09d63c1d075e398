Namespace My

    ''' <summary>
    ''' The start of the program: the compiler's My.Application runs the form set here.
    ''' </summary>
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.stylesort.Form1
        End Sub
    End Class
End Namespace
