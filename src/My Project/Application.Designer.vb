Namespace My
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CerebralPowerTraining___正しい色を選ぶ.Form1
        End Sub
    End Class
End Namespace
