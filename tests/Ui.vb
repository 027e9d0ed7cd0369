Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Test helpers. Every test body runs on one STA thread, as the program's own forms do: the default
''' form instances (My.Forms) belong to the thread that asks for them.
''' </summary>
Friend Module Ui

    ''' <summary>The parameter fields that hide_parameters hides, by name.</summary>
    Friend ReadOnly ParameterFields As String() = {"txt_K10", "txt_K20", "txt_K30", "txt_K40", "txt_Km10", "txt_Km20", "txt_Km30", "txt_Km40",
        "txt_b1", "txt_b2", "txt_b3", "txt_b4", "txt_bm1", "txt_bm2", "txt_bm3", "txt_bm4"}

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly runner As Thread = StartRunner()

    Private Function StartRunner() As Thread
        Dim t As New Thread(Sub()
                                For Each body In work.GetConsumingEnumerable()
                                    body()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Friend Sub OnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Closes what the last test left open and shows the main form as the program does.</summary>
    Friend Function StartMain() As DALNOVO.MIROZO_Main
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        Dim main = DALNOVO.My.MyProject.Forms.MIROZO_Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Friend Function Bode() As DALNOVO.Bode
        Return DALNOVO.My.MyProject.Forms.Bode
    End Function

    Friend Function Nyquist() As DALNOVO.Results
        Return DALNOVO.My.MyProject.Forms.Results
    End Function

    Friend Function Curve(ByVal graph As ZedGraph.ZedGraphControl, ByVal label As String) As ZedGraph.CurveItem
        Return graph.GraphPane.CurveList(label)
    End Function

    Friend Function OpenPlots() As Integer
        Return Application.OpenForms.Cast(Of Form)().Count(Function(f) TypeOf f Is DALNOVO.Bode OrElse TypeOf f Is DALNOVO.Results)
    End Function

    ''' <summary>The parameter fields shown, each looked at with its own tab page selected.</summary>
    Friend Function VisibleFields(ByVal main As DALNOVO.MIROZO_Main) As String()
        Dim shown As New List(Of String)
        For Each page As TabPage In main.TC_param.TabPages
            main.TC_param.SelectedTab = page
            shown.AddRange(page.Controls.Cast(Of Control)().Where(Function(c) c.Visible AndAlso ParameterFields.Contains(c.Name)).Select(Function(c) c.Name))
        Next
        main.TC_param.SelectedIndex = 0
        Return shown.OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
    End Function

    Friend Sub Xdotool(ByVal ParamArray args() As String)
        Dim start As New ProcessStartInfo("xdotool", String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False}
        Process.Start(start).WaitForExit()
    End Sub

    ''' <summary>
    ''' Runs action while xdotool answers the dialogs it opens, one answer each in turn: the text
    ''' typed (none if empty), then Return; Nothing presses Escape. Returns the text of each
    ''' message box shown.
    ''' </summary>
    Friend Function Answering(ByVal action As Action, ByVal ParamArray answers() As String) As List(Of String)
        Dim messages As New List(Of String)
        Dim opened As Integer = 0
        Dim last As Form = Nothing
        Dim watch As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing OrElse dialog Is last Then Exit Sub
                                   last = dialog
                                   ' Mono's message box keeps its text in this field.
                                   Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If text IsNot Nothing Then messages.Add(CStr(text.GetValue(dialog)))
                                   Interlocked.Increment(opened)
                               End Sub
        watch.Start()
        Dim keys = Tasks.Task.Run(Sub()
                                      For i = 0 To answers.Length - 1
                                          Dim n = i
                                          SpinWait.SpinUntil(Function() Volatile.Read(opened) > n, 20000)
                                          Thread.Sleep(700)
                                          If answers(n) Is Nothing Then
                                              Xdotool("key", "Escape")
                                              Continue For
                                          End If
                                          If answers(n) <> "" Then Xdotool("type", "--delay", "10", answers(n))
                                          Xdotool("key", "Return")
                                      Next
                                  End Sub)
        Try
            action()
        Finally
            watch.Dispose()
            keys.Wait()
        End Try
        Return messages
    End Function

End Module
