''' <summary>
''' Drives the simulation through the main form's buttons and checks the results in three places:
''' the comma-separated text in RTB_Data, the curves on the Bode and Results (Nyquist) forms, and
''' any message boxes caught by Answering. Each test starts from StartMain on the shared UI thread,
''' so the default form values and the plots from the previous test are gone. The theory runs once
''' for each row of Mechanisms. The facts cover a bad field value, copying to the clipboard,
''' clearing, and plot sizes that are carried from one Run to the next.
''' </summary>
Public Class RunTests

    ''' <summary>
    ''' Each row is: mechanism index, its visible fields in ordinal order (as VisibleFields sorts
    ''' them), ZRe at the lowest frequency, and Minus_ZIm on data row 41, all for the default
    ''' inputs.
    ''' </summary>
    Public Shared ReadOnly Mechanisms As New TheoryData(Of Integer, String(), Double, Double) From {
        {0, {"txt_K10", "txt_K20", "txt_b1", "txt_b2"}, 12.580663864561185, 0.52339999217754085},
        {1, {"txt_K10", "txt_K20", "txt_Km10", "txt_b1", "txt_b2", "txt_bm1"}, 12.580663799424553, 0.52345051281874344},
        {2, {"txt_K10", "txt_K20", "txt_Km10", "txt_b1", "txt_b2", "txt_bm1"}, -102239541.38102584, 12.178584654080534},
        {3, {"txt_K10", "txt_K20", "txt_b1", "txt_b2"}, 12.581402983754238, 0.52368695008739885},
        {4, {"txt_K10", "txt_K20", "txt_b1", "txt_b2"}, 9.9999999999995683, -1.1776681684966488E-17},
        {5, {"txt_K10", "txt_K20", "txt_K30", "txt_b1", "txt_b2", "txt_b3"}, 6112265683.29056, 12.17987101907}}

    Private Shared Sub AssertClose(ByVal expected As Double, ByVal actual As Double)
        ' The tolerance is relative, one part in a million of |expected|. For 12.58 it allows
        ' ±1.258E-5, and an expected 0 would have to match exactly.
        Assert.True(Math.Abs(actual - expected) <= 0.000001 * Math.Abs(expected), "expected " & expected & ", got " & actual)
    End Sub

    ''' <summary>
    ''' Select, then Run with the default values: the mechanism's fields show, the list has a row a
    ''' frequency, both plot windows open, and the impedance is the mechanism's (ZRe at the lowest
    ''' frequency, -ZIm at the 41st of 50).
    ''' </summary>
    <Theory>
    <MemberData(NameOf(Mechanisms))>
    Public Sub RunSimulatesTheSelectedMechanism(ByVal mechanism As Integer, ByVal fields As String(), ByVal lowZRe As Double, ByVal minusZIm40 As Double)
        OnUi(Sub()
                 Dim main = StartMain()
                 main.CB_mechanisms.SelectedIndex = mechanism
                 Assert.NotNull(main.PB_mechanism.Image)
                 Assert.Equal(fields, VisibleFields(main))

                 main.btn_run.PerformClick()
                 ' This processes pending window messages so the plot forms have been shown before
                 ' they are checked.
                 Application.DoEvents()

                 ' RemoveEmptyEntries drops the trailing blank line. The header plus the default
                 ' 50 frequencies gives 51 rows.
                 Dim rows = main.RTB_Data.Text.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                 Assert.Equal("Potential,Frequency,ZRe,Minus_ZIm,ZIm,ZAbs,ZPhi", rows(0))
                 Assert.Equal(51, rows.Length)
                 ' The columns are 0 Potential, 1 Frequency, 2 ZRe, 3 Minus_ZIm, 4 ZIm, 5 ZAbs, 6
                 ' ZPhi.
                 Dim first = rows(1).Split(","c).Select(Function(v) Double.Parse(v)).ToArray()
                 Dim last = rows(50).Split(","c).Select(Function(v) Double.Parse(v)).ToArray()
                 Assert.Equal(7, first.Length)
                 Assert.Equal(0.00001, first(1))
                 AssertClose(1470000.0, last(1))
                 AssertClose(lowZRe, first(2))
                 AssertClose(minusZIm40, Double.Parse(rows(41).Split(","c)(3)))
                 ' At the highest frequency the double layer shorts the reaction: ZRe tends to R-Solution.
                 Assert.InRange(last(2), 9.99, 10.01)
                 For Each row In {first, last}
                     ' ZAbs must equal √(ZRe²+ZIm²) and ZPhi must equal atan(ZIm/ZRe) in the first
                     ' and last rows.
                     AssertClose(Math.Sqrt(row(2) ^ 2 + row(4) ^ 2), row(5))
                     AssertClose(Math.Atan(row(4) / row(2)), row(6))
                 Next

                 Assert.True(Nyquist().Visible AndAlso Bode().Visible)
                 Assert.Equal(50, Curve(Nyquist().ZGC_Nyquist, "Simulated").Points.Count)
                 Assert.Equal(50, Curve(Bode().ZGC_Bode_Z, "Simulated").Points.Count)
                 Assert.Equal(50, Curve(Bode().ZGC_Bode_phi, "Simulated").Points.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub InvalidFieldIsNamedAndTheNextRunWorksOnceMended()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.TB_Volt.Text = "one"
                 ' The empty answer presses Return to dismiss the message box that names the bad
                 ' field.
                 Dim messages = Answering(Sub() main.btn_run.PerformClick(), "")
                 Assert.Contains("Volt", Assert.Single(messages))
                 Assert.Equal("", main.RTB_Data.Text)
                 ' The failed Run writes no rows and opens neither plot form.
                 Assert.Equal(0, OpenPlots())

                 main.TB_Volt.Text = "1"
                 main.btn_run.PerformClick()
                 Assert.StartsWith("Potential,Frequency", main.RTB_Data.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub CopyPutsTheResultsOnTheClipboard()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.btn_run.PerformClick()
                 ' Setting the clipboard first means stale clipboard text cannot make the check
                 ' pass.
                 Clipboard.SetText("before")
                 main.btn_copy.PerformClick()
                 Assert.Equal(main.RTB_Data.Text, Clipboard.GetText())
             End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListAndClosesThePlots()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.btn_run.PerformClick()
                 Dim oldBode = Bode()
                 main.btn_clear.PerformClick()
                 ' This lets the plot forms finish closing before they are counted.
                 Application.DoEvents()
                 Assert.Equal("", main.RTB_Data.Text)
                 Assert.Equal(0, OpenPlots())

                 main.btn_run.PerformClick()
                 Assert.Equal(2, OpenPlots())
                 ' Closing disposed the old forms, so My.Forms hands the next Run new instances.
                 Assert.NotSame(oldBode, Bode())
             End Sub)
    End Sub

    <Fact>
    Public Sub ResizedPlotsRefitAndTheNextOnesOpenAtThatSize()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.btn_run.PerformClick()
                 Bode().Size = New Drawing.Size(600, 700)
                 Nyquist().Size = New Drawing.Size(500, 400)
                 Application.DoEvents()
                 ' The plot forms fit their graphs to the client area less 20 pixels, for example
                 ' 600×700 for Bode.
                 Assert.Equal(Bode().ClientRectangle.Width - 20, Bode().ZGC_Bode_phi.Width)
                 Assert.Equal(Nyquist().ClientRectangle.Height - 20, Nyquist().ZGC_Nyquist.Height)

                 main.btn_run.PerformClick()
                 ' The new forms opened by the next Run take the sizes set before it.
                 Assert.Equal(New Drawing.Size(600, 700), Bode().Size)
                 Assert.Equal(New Drawing.Size(500, 400), Nyquist().Size)
             End Sub)
    End Sub

End Class
