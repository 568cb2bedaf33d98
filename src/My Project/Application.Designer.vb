Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Opens PZTPower as the program's main window.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Camera_On_and_Off.PZTPower
        End Sub

    End Class

End Namespace
