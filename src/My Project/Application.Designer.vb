Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ''' <summary>The dynamic-reaction tester opens instead of the main window when the program is started with the argument "testers".</summary>
        Protected Overrides Sub OnCreateMainForm()
            If Me.CommandLineArgs.Contains("testers") Then
                Me.MainForm = Global.TalsaRia.My.MyProject.Forms.frmTesters
            Else
                Me.MainForm = Global.TalsaRia.My.MyProject.Forms.frmMain
            End If
        End Sub

    End Class

End Namespace
