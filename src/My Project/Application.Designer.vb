Namespace My

    Partial Friend Class MyApplication

        ' Makes MainFrm the form that starts and ends the program.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Senet_Ur.MainFrm
        End Sub
    End Class
End Namespace
