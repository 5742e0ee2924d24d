Namespace My

    Partial Friend Class MyApplication

        'Form1 is the main form: the application runs until it closes.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.XW310_Demo_VB.Form1
        End Sub
    End Class
End Namespace
