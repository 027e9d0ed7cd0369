Imports System.IO
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The assembly attribute above makes all tests run one after another; they share the UI thread,
''' the default forms, PATH and the X display.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormOpensWithMechanismOneAtItsDesignedSize()
        OnUi(Sub()
                 Dim main = StartMain()
                 ' Each listed control must lie wholly inside the client area at the form's
                 ' starting size.
                 For Each shown As Control In {main.TC_param, main.RTB_Data, main.btn_clear, main.Btn_load_data}
                     Assert.True(main.ClientRectangle.Contains(shown.Bounds), shown.Name & " lies outside the window")
                 Next
                 Assert.Equal(0, main.CB_mechanisms.SelectedIndex)
                 Assert.NotNull(main.PB_mechanism.Image)
                 Assert.Equal({"txt_K10", "txt_K20", "txt_b1", "txt_b2"}, VisibleFields(main))
                 Assert.True(main.btn_run.Visible)
                 Assert.Equal("1E-05", main.TB_minFreq.Text)
                 Assert.Equal(50D, main.N_numFreq.Value)
                 Assert.Equal("2.78E-08", main.txt_K10.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsNameAndVersion()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.AboutMIROZOToolStripMenuItem2.PerformClick()
                 Application.DoEvents()
                 ' The About form is the My.Forms default instance, so this is the form the menu
                 ' item showed.
                 Dim about = DALNOVO.My.MyProject.Forms.AboutBox
                 Assert.True(about.Visible)
                 Assert.Contains("MIROZO", about.lbl_about.Text)
                 Assert.Contains("Version 1.0.0.0", about.lbl_about.Text)
             End Sub)
    End Sub

    ''' <summary>Help > Help hands the guide to xdg-open (a stand-in first on PATH) where Mono cannot open a document.</summary>
    <Fact>
    Public Sub HelpOpensTheGuideAndTheProgramGoesOn()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dalnovo-xdg-" & Guid.NewGuid().ToString("N")))
        Dim opened = Path.Combine(folder.FullName, "opened")
        Dim script = Path.Combine(folder.FullName, "xdg-open")
        ' The script writes its arguments to a .part file and then renames it. That way SpinUntil
        ' below sees "opened" only once it is fully written.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf '%s' ""$@"" > '" & opened & ".part' && mv '" & opened & ".part' '" & opened & "'" & vbLf)
        Run("chmod", "+x " & script)
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first in PATH makes this script the xdg-open that is found.
        Environment.SetEnvironmentVariable("PATH", folder.FullName & ":" & searchPath)
        Try
            OnUi(Sub()
                     Dim main = StartMain()
                     main.HelpToolStripMenuItem2.PerformClick()
                     Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(opened), 10000), "xdg-open was not called")
                     Dim guide = Path.Combine(Application.StartupPath, "resources", "mirozo.pdf")
                     Assert.Equal(guide, File.ReadAllText(opened))
                     Assert.True(File.Exists(guide))
                     ' The main form must still be open and listed after Help, so the program
                     ' carries on.
                     Assert.True(main.Visible AndAlso Application.OpenForms.Cast(Of Form)().Contains(main))
                 End Sub)
        Finally
            ' This runs even when an assertion fails, so later tests get the usual PATH back.
            Environment.SetEnvironmentVariable("PATH", searchPath)
            folder.Delete(True)
        End Try
    End Sub

    ''' <summary>The program itself: File > Exit ends it, and the window comes back where it was moved.</summary>
    <Fact>
    Public Sub ExitSavesTheWindowLocationForTheNextStart()
        ' No form of this test process stays open while the separate program's window is looked up
        ' by its name.
        OnUi(Sub() StartMain().Close())
        ' Both starts get XDG_DATA_HOME pointed at this new folder, so they share it and see no
        ' earlier settings.
        Dim settings = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dalnovo-settings-" & Guid.NewGuid().ToString("N")))
        Dim window = StartProgram(settings.FullName)
        ' The pauses give the window move and the File menu (Alt+F, then X for Exit) time to take
        ' effect.
        Xdotool("windowmove", window.Item2, "123", "77")
        Threading.Thread.Sleep(500)
        Xdotool("key", "alt+f")
        Threading.Thread.Sleep(500)
        Xdotool("key", "x")
        Assert.True(window.Item1.WaitForExit(20000), "File > Exit did not end the program")
        Assert.Equal(0, window.Item1.ExitCode)

        window = StartProgram(settings.FullName)
        Dim geometry = Run("xdotool", "getwindowgeometry " & window.Item2)
        ' The second program is killed before the assertion so it does not outlive a failure. The
        ' \b in the pattern stops "123,770" from matching.
        window.Item1.Kill()
        settings.Delete(True)
        Assert.Matches("Position: 123,77\b", geometry)
    End Sub

    Private Shared Function StartProgram(ByVal settingsFolder As String) As Tuple(Of Process, String)
        ' The program runs under mono from the tests' own output folder.
        Dim start As New ProcessStartInfo("mono", Path.Combine(Application.StartupPath, "DALNOVO.exe")) With {.UseShellExecute = False}
        start.EnvironmentVariables("XDG_DATA_HOME") = settingsFolder
        Dim program = Process.Start(start)
        ' --sync blocks until a window whose name matches appears and prints its id. The sleep
        ' after it lets the window settle.
        Dim window = Run("xdotool", "search --sync --name ""^Reaction Mechanism""").Trim()
        Threading.Thread.Sleep(1500)
        Return Tuple.Create(program, window)
    End Function

    Private Shared Function Run(ByVal file As String, ByVal args As String) As String
        Dim start As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(start)
            ' Standard output is read to the end before WaitForExit, so a full output pipe cannot
            ' stall the child process.
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

End Class
