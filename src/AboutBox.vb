''' <summary>
''' Help > About: the program's name, title and version, read from its assembly.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim info As New ApplicationServices.AssemblyInfo(GetType(AboutBox).Assembly)
        Me.Text = "About " & info.ProductName
        lbl_about.Text = info.ProductName & Environment.NewLine & info.Title & Environment.NewLine & _
            "Version " & info.Version.ToString
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub

End Class
