Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The program starts on MainMenu.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ps_lite.MainMenu
        End Sub
    End Class
End Namespace
