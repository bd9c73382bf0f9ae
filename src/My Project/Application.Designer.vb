Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FitCopy.Form1
            ' Under Mono a main form closed while Application.DoEvents runs does not end the message
            ' loop; ending the thread's loop here lets the program exit.
            AddHandler Me.MainForm.FormClosed, Sub(sender, e) Global.System.Windows.Forms.Application.ExitThread()
        End Sub
    End Class
End Namespace
