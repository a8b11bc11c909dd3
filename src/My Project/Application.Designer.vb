Namespace My

    ''' <summary>
    ''' Starts on Syousai. The program runs on after Syousai closes, since the save and back buttons
    ''' show StillCap2 and then close it.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SyaData.Syousai
        End Sub
    End Class

End Namespace
