Namespace My

    ''' <summary>
    ''' The start: MIROZO_Main is the main form, and the settings (window locations) are saved
    ''' when the program exits.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DALNOVO.MIROZO_Main
        End Sub

        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            MySettings.Default.Save()
        End Sub

    End Class

End Namespace
