Namespace My
    ''' <summary>
    ''' The start: Form1 is the main window, and settings are saved at shutdown.
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Scheduler.Form1
        End Sub
    End Class
End Namespace
