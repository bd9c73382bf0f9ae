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
            ' Under Mono the forms it owns get no FormClosed when it closes (the settings list saves its
            ' pane there), and a main form closed while Application.DoEvents runs does not end the
            ' message loop: close them, then end the thread's loop so that the program exits.
            AddHandler Me.MainForm.FormClosed,
                Sub(sender, e)
                    For Each owned In Me.MainForm.OwnedForms
                        owned.Close()
                    Next
                    Global.System.Windows.Forms.Application.ExitThread()
                End Sub
        End Sub
    End Class
End Namespace
