Imports System.IO
Imports ZedGraph

''' <summary>
''' xunit builds a new instance of this class for each test and disposes it afterwards, so each test
''' gets its own temporary folder and loses it when it ends.
''' </summary>
Public Class FileTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in the folder name keeps files from one test out of another's way, and the folder is
    ''' made before any test body runs.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dalnovo-" & Guid.NewGuid().ToString("N"))).FullName

    ''' <summary>The text boxes in write_param_values' order, after the mechanism and before NumFreq's place.</summary>
    Private Shared Function Fields(ByVal main As DALNOVO.MIROZO_Main) As TextBox()
        ' There are 22 boxes here; with the mechanism index and N_numFreq added by Parameters,
        ' that makes the 24 lines a saved file holds.
        Return {main.TB_Volt, main.TB_minFreq, main.TB_maxFreq, main.TB_RSol, main.TB_Cdl, main.txt_K10, main.txt_b1, main.txt_K20, main.txt_b2,
                main.txt_K30, main.txt_b3, main.txt_K40, main.txt_b4, main.txt_Km10, main.txt_bm1, main.txt_Km20, main.txt_bm2,
                main.txt_Km30, main.txt_bm3, main.txt_Km40, main.txt_bm4, main.txt_Tau}
    End Function

    ''' <summary>The 24 values in write_param_values' order.</summary>
    Private Shared Function Parameters(ByVal main As DALNOVO.MIROZO_Main) As String()
        Dim texts = Fields(main).Select(Function(b) b.Text)
        ' The order is mechanism index, Volt, minFreq, maxFreq, then N_numFreq, then the other 19
        ' boxes. In the first test the lines start 5, 1.5, 2.5, 3.5, 42, 4.5.
        Return {main.CB_mechanisms.SelectedIndex.ToString()}.Concat(texts.Take(3)).Concat({main.N_numFreq.Value.ToString()}).Concat(texts.Skip(3)).ToArray()
    End Function

    <Fact>
    Public Sub SaveWritesEveryFieldAndOpenRestoresThem()
        OnUi(Sub()
                 Dim main = StartMain()
                 Dim file = Path.Combine(folder, "params.txt")
                 ' Thirty old lines are more than the 24 a save writes, so the equality below
                 ' fails if the save leaves lines over from the previous contents.
                 IO.File.WriteAllLines(file, Enumerable.Repeat("old", 30))
                 main.CB_mechanisms.SelectedIndex = 5
                 main.N_numFreq.Value = 42
                 Dim boxes = Fields(main)
                 For i = 0 To boxes.Length - 1
                     ' Each box gets a different value, "1.5" to "22.5", so a pair of fields
                     ' swapped by save or open changes the order and fails the comparison.
                     boxes(i).Text = (i + 1).ToString() & ".5"
                 Next
                 Dim expected = Parameters(main)

                 ' The path is typed into the save dialog; the bare Return is the answer to the
                 ' next dialog that opens.
                 Answering(Sub() main.SaveToolStripMenuItem1.PerformClick(), file, "")
                 Assert.Equal(expected, IO.File.ReadAllLines(file))

                 ' Every value is changed before Open, so matching afterwards shows the values
                 ' came back from the file.
                 main.CB_mechanisms.SelectedIndex = 0
                 main.N_numFreq.Value = 50
                 For Each box In boxes
                     box.Text = "0"
                 Next
                 Answering(Sub() main.OpenToolStripMenuItem1.PerformClick(), file)
                 Assert.Equal(expected, Parameters(main))
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithoutANameAndABadFileToOpenAreReported()
        OnUi(Sub()
                 Dim main = StartMain()
                 ' A cancelled dialog leaves the file saved last untouched.
                 Dim saved = Path.Combine(folder, "saved.txt")
                 File.WriteAllText(saved, "kept")
                 ' This is the name a save would fall back on, so the "kept" check shows the
                 ' cancelled save wrote nowhere.
                 DALNOVO.modglobals.savefilename = saved
                 ' Nothing presses Escape in the save dialog, and the empty answer presses Return
                 ' on the message box that follows.
                 Dim messages = Answering(Sub() main.SaveToolStripMenuItem1.PerformClick(), Nothing, "")
                 Assert.Equal({"Please use a valid file name"}, messages)
                 Assert.Equal("kept", File.ReadAllText(saved))

                 Dim bad = Path.Combine(folder, "bad.txt")
                 ' The file has only five lines, and the last one is not a number.
                 File.WriteAllLines(bad, {"0", "1", "1E-05", "1000", "many"})
                 messages = Answering(Sub() main.OpenToolStripMenuItem1.PerformClick(), bad, "")
                 Assert.StartsWith("Problem with input file", Assert.Single(messages))

                 ' A blank line in a data file is reported, and the lines before it are kept.
                 File.WriteAllLines(bad, {"f,ZRe,ZIm", "100,12,-3", "", "10,15,-5"})
                 ' The load button works only while this box is checked (see the last test).
                 main.CB_load_data.Checked = True
                 messages = Answering(Sub() main.Btn_load_data.PerformClick(), bad, "")
                 Assert.StartsWith("Problem with input file", Assert.Single(messages))
                 ' The header is not counted, so the 1 is the single row before the blank line.
                 Assert.Equal(1, DALNOVO.modglobals.Data_num_freq)
             End Sub)
    End Sub

    <Fact>
    Public Sub LoadedDataIsPlottedBesideTheSimulation()
        OnUi(Sub()
                 Dim main = StartMain()
                 ' A Run first trims the measured-data arrays to the data loaded so far.
                 main.btn_run.PerformClick()
                 Dim data = Path.Combine(folder, "data.csv")
                 ' More lines than the 100 frequencies a simulation can have.
                 Dim more = Enumerable.Range(1, 100).Select(Function(n) "0.5,30," & n)
                 File.WriteAllLines(data, {"f,ZRe,ZIm", "100,12,-3", "10,15,-5", "1,20,-4"}.Concat(more))
                 main.CB_load_data.Checked = True
                 Dim messages = Answering(Sub() main.Btn_load_data.PerformClick(), data, "")
                 Assert.Equal(data, main.txt_load_data.Text)
                 Assert.Contains("10,15,-5", main.RTB_Data.Text)
                 ' There are 3 rows plus 100 generated rows, and the header is not counted, which
                 ' gives 103.
                 Assert.Equal("Number of data points = 103", Assert.Single(messages).Trim())

                 main.btn_run.PerformClick()
                 ' Index 1 is the row "10,15,-5". The complex plane plots (ZRe, -ZIm) = (15, 5).
                 Dim complexPlane = Curve(Nyquist().ZGC_Nyquist, "Experimental").Points
                 Dim bodeZ = Curve(Bode().ZGC_Bode_Z, "Experimental").Points
                 Dim bodePhi = Curve(Bode().ZGC_Bode_phi, "Experimental").Points
                 ' All 103 points are plotted even though the first Run sized the arrays for less.
                 Assert.Equal(103, complexPlane.Count)
                 Assert.Equal(New PointPair(15, 5), complexPlane(1))
                 ' The Bode magnitude plots natural logs. ln 10 is paired with ln √(15²+5²) = ln
                 ' √250.
                 Assert.Equal(New PointPair(Math.Log(10), Math.Log(Math.Sqrt(15 ^ 2 + 5 ^ 2))), bodeZ(1))
                 ' The phase is atan(ZIm/ZRe) = atan(-5/15) and is not put through a log.
                 Assert.Equal(New PointPair(Math.Log(10), Math.Atan(-5 / 15)), bodePhi(1))
                 Assert.Equal(103, bodeZ.Count)
             End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete removes whatever files the test left behind.
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub WithoutYesNoDataIsLoadedOrPlotted()
        OnUi(Sub()
                 Dim main = StartMain()
                 main.CB_load_data.Checked = False
                 ' Unchecking the box disables the load button. Running afterwards then adds no
                 ' "Experimental" curve, and CurveList's label lookup gives Nothing for it.
                 Assert.False(main.Btn_load_data.Enabled)
                 main.btn_run.PerformClick()
                 For Each graph In {Nyquist().ZGC_Nyquist, Bode().ZGC_Bode_Z, Bode().ZGC_Bode_phi}
                     Assert.Null(Curve(graph, "Experimental"))
                 Next
             End Sub)
    End Sub

End Class
